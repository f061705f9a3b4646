' Builds a letter-size PDF report for a project with iTextSharp, and runs the form that collects
' the report's images, comments, principal image and contractor logo. Button11 leads to
' manejadorGuardaReport and _EscribePDF. _EscribePDF opens the document and passes it through a
' fixed chain of add functions, each returning the document for the next. Project data comes from
' the project given to inicializar, report images and comments from datosReporte, and units and
' the logo path from Config. The form handlers keep the image spinner, preview, comment box and
' principal checkbox in step with datosReporte, using Config.controles_deshabilitados so the
' checkbox handler ignores changes made by code.
Imports System.ComponentModel

Public Class ReportGenerator
    ''' <summary>
    ''' Only inicializar sets this, and the data-driven PDF steps read it, so inicializar must run
    ''' before a report is written. If it is still Nothing, the first project access in _EscribePDF
    ''' throws.
    ''' </summary>
    Dim project As Projecto
    ''' <summary>
    ''' Starts False, and _EscribePDF sets it True when enough speakers are active. Nothing in this
    ''' class sets it back to False, so it stays True for later reports written from the same form.
    ''' </summary>
    Private modoNuevaPagina As Boolean = False
    ''' <summary>
    ''' Threshold for modoNuevaPagina. The number of speakers that are on and sit on a layer that is
    ''' on is compared against it with &gt;=, so 16 active speakers set the flag and 15 leave it as
    ''' it was.
    ''' </summary>
    Private numeroDeCajasParaModoNuevaPagina As Integer = 16

    ''' <summary>
    ''' Copies the project's descriptive fields into the form's text boxes and keeps the project for
    ''' the PDF steps, then sets up the image spinner and reloads the contractor logo saved in
    ''' Config. The PDF steps read project.datos directly, not these boxes.
    ''' </summary>
    Public Sub inicializar(ByVal project_ As Projecto)
        project = project_
        jName.Text = project.datos.projectName
        jn.Text = project.datos.projectNumber
        jClient.Text = project.datos.projectClient
        jAddress.Text = project.datos.projectAddress

        jCreatedBy.Text = project.datos.projectCreatedBy
        jDate.Text = project.datos.projectDate
        jComments.Text = project.datos.projectComments

        ' With zero images the spinner stays at 0; otherwise it starts on image 1. Assigning the
        ' value can raise ValueChanged, whose handler refreshes the preview for that number.
        If datosReporte.numeroDeImagenes = 0 Then
            jNumeroDeImagen.Value = 0
        Else
            jNumeroDeImagen.Value = 1
        End If


        ' An empty path means no logo was chosen. If a saved path's file still exists, the image
        ' is loaded, handed to datosReporte and shown as a thumbnail. The New Bitmap(100, 100) is
        ' replaced at once by the loaded image.
        If Not Config.pathDeContractorLogo.Equals("") Then
            Dim filepath = Config.pathDeContractorLogo
            If System.IO.File.Exists(filepath) Then
                Dim temporalBitmap As New Bitmap(100, 100)
                temporalBitmap = Image.FromFile(filepath)
                datosReporte.recibeLogoContractor(temporalBitmap)
                muestraContractorLogo()
            Else
                ' If the saved file is gone, the path is cleared in Config and the logo state in
                ' datosReporte is reset, so muestraContractorLogo and addLogoContractor treat the
                ' logo as absent.
                Config.pathDeContractorLogo = ""
                datosReporte.existeLogoContractor = False
                datosReporte.logoContractor = Nothing
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes the whole report to path. It first counts the active speakers, then calls the section
    ''' steps in page order, handing the same document from each step to the next, and finally
    ''' closes the document and the file stream.
    ''' </summary>
    Private Sub _EscribePDF(ByVal path As String)
        Dim document As New iTextSharp.text.Document()
        document.SetPageSize(iTextSharp.text.PageSize.LETTER)
        ' FileMode.Create replaces any existing file at path or creates a new one. The stream is
        ' handed to PdfWriter and closed explicitly after the document.
        Dim archivo As New System.IO.FileStream(path, System.IO.FileMode.Create)
        Dim Writer As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(document, archivo)
        document.Open()
        Dim numero_de_speakers_on = 0

        ' A speaker counts only when both it and its layer are on. The And operator evaluates both
        ' sides, so the layer lookup also runs for switched-off speakers, and getLayer must return
        ' a valid layer index for every speaker up to numeroDeSpeakers.
        For index = 1 To project.numeroDeSpeakers
            If project.speaker(index).isOn() And project.layer(project.speaker(index).getLayer()).isOn Then
                numero_de_speakers_on = numero_de_speakers_on + 1
            End If
        Next

        ' With 20 active speakers, 20 >= 16 sets modoNuevaPagina to True; with 15 it keeps
        ' whatever value it already had.
        If numero_de_speakers_on >= numeroDeCajasParaModoNuevaPagina Then modoNuevaPagina = True

        ' The steps run in page order, and several rely on where the step before left the page.
        ' addTitulo2, addImagenInteligibilidad, addTextoIxdezo4_curvasPonderacao,
        ' addTitulo_LimiteDeTolerancia, addTextoIxdezo8, addResumen, addTextoIxdezo9,
        ' addTextoIxdezo10 and addTextoIxdezo11 each start a new page. addInfoLineArrays and
        ' addTablaLocations start one only when they write something. Every other step continues
        ' on the current page, and its opening blank lines assume an image that the step before
        ' placed at a fixed position. Moving a step therefore moves its text onto that image or
        ' away from it.
        document = addTitulo(document)
        document = addImagenesTitulo(document)
        document = addProjectDataIXDEZO(document)
        document = addTextoIxdezo1(document)
        document = addTitulo2(document)
        document = addTextoIxdezo2(document)
        document = addImagenInteligibilidad(document)
        document = addTextoIxdezo3_factores(document)
        document = addTextoIxdezo4_curvasPonderacao(document)
        document = addTextoIxdezo5_aNormaIEC(document)
        ' Each step returns the document it received, so leaving this result unassigned keeps
        ' document pointing at the same object and changes nothing.
        addTitulo_LimiteDeTolerancia(document)
        document = addTextoIxdezo6_aSeguirSeraPresentada(document)
        document = addTextoIxdezo7_datosTecnicosDoProjeto(document)
        document = addInfoLineArrays(document)
        document = addTablaLocations(document)
        document = addTextoIxdezo8_OSistemaAquiDescrito(document)
        document = addResumen(document)
        document = addImagenes(document)
        document = addTextoIxdezo9_informacionGerais(document)
        document = addTextoIxdezo10_estrutura(document)
        document = addTextoIxdezo11_fixacaoDoSistema(document)
        document = addTextoIxdezo12_seguranca(document)

        ' Closing the document writes the end of the PDF. A file left without this step is
        ' incomplete. The served iTextSharp leaves the file itself open, so it is closed here.
        document.Close()
        archivo.Close()
    End Sub

    ''' <summary>
    ''' Title-page images: the two fixed logos across the top, then the principal image in the
    ''' middle if one is marked. Both are placed at absolute positions, so they do not move the
    ''' title text and project table that follow.
    ''' </summary>
    Private Function addImagenesTitulo(ByVal document As iTextSharp.text.Document)

        document = addLogoDirect(document)
        document = addImagenPrincipal(document)
        Return document
    End Function
    ''' <summary>
    ''' Draws the image the user marked as principal on the title page. A principal number of 0
    ''' means none is marked (set by unchecking jCheckPrincipal), and the page then keeps only the
    ''' logos and text. This image is encoded as PNG, while the other report images use BMP.
    ''' </summary>
    Private Function addImagenPrincipal(ByVal document As iTextSharp.text.Document)
        If datosReporte.numeroDeImagenPrincipal = 0 Then Return document
        Dim imagen = datosReporte.imagen(datosReporte.numeroDeImagenPrincipal)
        Dim gif As iTextSharp.text.Image = imagenParaPdf(imagen, System.Drawing.Imaging.ImageFormat.Png)
        gif.SetAbsolutePosition(100, 350)
        Dim wi = 400
        ' Keeps the aspect ratio at a width of 400 points. An image whose Width is 800 and Height
        ' 600 gets he = 600 * 400 / 800 = 300. With the position as its lower-left corner, it
        ' covers x 100 to 500 and y 350 to 650.
        Dim he As Integer = gif.Height * 400 / gif.Width
        gif.ScaleAbsolute(wi, he) 'this wil stretch the imgae to new width and height
        document.Add(gif)
        Return document
    End Function

    ''' <summary>
    ''' Places a built-in resource logo fitted into a box at most 200 points wide and 100 high,
    ''' centred on the point (300, 150) in the lower part of the page. It is encoded as PNG.
    ''' </summary>
    Private Function addLogoJalmeto(ByVal document As iTextSharp.text.Document)
        Dim temporalBitmap = My.Resources.logobmp

        Dim gif As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Png)

        Dim alturaOriginal = temporalBitmap.Height
        Dim alturaFinal As Double = 100.0
        Dim anchuraOriginal = temporalBitmap.Width
        Dim anchuraFinal As Double = 0.0
        Dim anchuraFinalDeReferencia As Double = 200

        ' Fit rule: first scale to height 100, and if that makes the image wider than 200, shrink
        ' both to width 200. A 300 by 100 bitmap is 300 wide at height 100, which exceeds 200, so
        ' height = 200 / 300 * 100 ≈ 66.7 and width = 200. A 100 by 100 bitmap stays 100 by 100.
        anchuraFinal = alturaFinal / alturaOriginal * anchuraOriginal
        If anchuraFinal > anchuraFinalDeReferencia Then
            Dim alturaFinalDeReferencia = anchuraFinalDeReferencia / anchuraFinal * alturaFinal
            anchuraFinal = anchuraFinalDeReferencia
            alturaFinal = alturaFinalDeReferencia
        End If

        ' Subtracting half the final size centres the image on (300, 150). For 200 by 66.7 the
        ' lower-left corner lands at (200, 116.7).
        Dim xInsertPoint = 300 - anchuraFinal / 2
        Dim yInsertPoint = 150 - alturaFinal / 2
        gif.SetAbsolutePosition(xInsertPoint, yInsertPoint)
        gif.ScaleAbsolute(anchuraFinal, alturaFinal) 'this wil stretch the imgae to new width and height

        document.Add(gif)
        Return document
    End Function
    ''' <summary>
    ''' Adds a page holding one resource image, 400 points wide at (100, 600). The parameter is
    ''' untyped, so NewPage and Add are late-bound calls resolved at run time rather than checked
    ''' against iTextSharp.text.Document.
    ''' </summary>
    Private Function addImagenesYTextosExtra(ByVal document)
        document.NewPage()


        Dim temporalBitmap = My.Resources.texto2_100
        Dim imagenExtra As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)
        imagenExtra.SetAbsolutePosition(100, 600)
        Dim wi = 400
        Dim he As Integer = imagenExtra.Height() * 400 / imagenExtra.Width
        imagenExtra.ScaleAbsolute(wi, he) 'this wil stretch the imgae to new width and height
        document.Add(imagenExtra)

        Return document
    End Function

    ''' <summary>
    ''' Starts a new page with a heading and explanation, then draws the intelligibility chart at
    ''' (100, 450), 400 points wide. The next text step continues on this page and relies on the
    ''' chart's position. The parameter is untyped, so the calls on it are late-bound.
    ''' </summary>
    Private Function addImagenInteligibilidad(ByVal document)
        document.NewPage()

        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim text As String
        Dim textParagraph As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_LEFT

        ' text starts as Nothing. VB string concatenation treats Nothing as an empty string, so
        ' the first += yields just the newline.
        text += System.Environment.NewLine
        text += "Gráfico de índice de inteligibilidade" & vbNewLine
        text += System.Environment.NewLine
        text += "A inteligibilidade trata-se de um dos parâmetros mais importantes em um sistema de reforço sonoro onde temos índices variáveis entre 0.0 e 1 sendo estes índices correspondentes a compreensão da palavra falada, e segundo normas internacionais de institutos como AES, IEC e outros, estes índices não poderão estar inferiores a 0,47. Nesse caso não obtivemos um índice para avaliar a média que varia de acordo com o gráfico abaixo." & vbNewLine
        text += System.Environment.NewLine

        textParagraph = New iTextSharp.text.Paragraph(text, font)
        textParagraph.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        pa.Add(textParagraph)

        document.Add(nl())
        document.Add(pa)

        Dim temporalBitmap = My.Resources.ixdezo_imagenInteligibilidad
        Dim imagenExtra As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)
        ' A chart 800 wide and 400 high scales to 400 by 200 and spans y 450 to 650 here.
        imagenExtra.SetAbsolutePosition(100, 450)
        Dim wi = 400
        Dim he As Integer = imagenExtra.Height() * 400 / imagenExtra.Width
        imagenExtra.ScaleAbsolute(wi, he) 'this wil stretch the imgae to new width and height
        document.Add(imagenExtra)

        Return document
    End Function


    ''' <summary>
    ''' Puts two resource logos on the title page at the same height, one centred on x 120 and one
    ''' on x 500, both centred on y 710 near the top of the 792-point letter page. Each is fitted
    ''' into a 100 by 100 box by the same rule as addLogoJalmeto.
    ''' </summary>
    Private Function addLogoDirect(ByVal document As iTextSharp.text.Document)
        Dim temporalBitmapOne = My.Resources.Ixdezo_logoParaReporte

        Dim gifOne As iTextSharp.text.Image = imagenParaPdf(temporalBitmapOne, System.Drawing.Imaging.ImageFormat.Bmp)

        Dim alturaOriginalOne = temporalBitmapOne.Height
        Dim alturaFinalOne As Double = 100
        Dim anchuraOriginalOne = temporalBitmapOne.Width
        Dim anchuraFinalOne As Double = 0
        Dim anchuraFinalDeReferenciaOne As Double = 100

        ' Worked fit for a 400 by 200 logo: its width at height 100 is 100 / 200 * 400 = 200,
        ' above the cap of 100. The height becomes 100 / 200 * 100 = 50 and the width 100, so the
        ' corner is (120 - 50, 710 - 25) = (70, 685).
        anchuraFinalOne = alturaFinalOne / alturaOriginalOne * anchuraOriginalOne
        If anchuraFinalOne > anchuraFinalDeReferenciaOne Then
            Dim alturaFinalDeReferenciaOne = anchuraFinalDeReferenciaOne / anchuraFinalOne * alturaFinalOne
            anchuraFinalOne = anchuraFinalDeReferenciaOne
            alturaFinalOne = alturaFinalDeReferenciaOne
        End If

        Dim xInsertPointOne = 120 - anchuraFinalOne / 2
        Dim yInsertPointOne = 710 - alturaFinalOne / 2
        gifOne.SetAbsolutePosition(xInsertPointOne, yInsertPointOne)
        gifOne.ScaleAbsolute(anchuraFinalOne, alturaFinalOne) 'this wil stretch the imgae to new width and height
        document.Add(gifOne)


        ' The second logo is fitted the same way but centred on x 500, so the two logos share the
        ' top band on either side of the page centre.
        Dim temporalBitmap = My.Resources.ixdezo_GALRINIA_logoParaReporte
        Dim gif As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)


        Dim alturaOriginal = temporalBitmap.Height
        Dim alturaFinal As Double = 100
        Dim anchuraOriginal = temporalBitmap.Width
        Dim anchuraFinal As Double = 0
        Dim anchuraFinalDeReferencia As Double = 100

        anchuraFinal = alturaFinal / alturaOriginal * anchuraOriginal
        If anchuraFinal > anchuraFinalDeReferencia Then
            Dim alturaFinalDeReferencia = anchuraFinalDeReferencia / anchuraFinal * alturaFinal
            anchuraFinal = anchuraFinalDeReferencia
            alturaFinal = alturaFinalDeReferencia
        End If

        Dim xInsertPoint = 500 - anchuraFinal / 2
        Dim yInsertPoint = 710 - alturaFinal / 2
        gif.SetAbsolutePosition(xInsertPoint, yInsertPoint)
        gif.ScaleAbsolute(anchuraFinal, alturaFinal) 'this wil stretch the imgae to new width and height
        document.Add(gif)

        Return document
    End Function


    ''' <summary>
    ''' Draws the contractor logo stored in datosReporte at the spot used by the right-hand logo of
    ''' addLogoDirect, centred on (500, 710) in a 100 by 100 box. When no logo is recorded it
    ''' returns the document untouched.
    ''' </summary>
    Private Function addLogoContractor(ByVal document As iTextSharp.text.Document)
        If Not datosReporte.existeLogoContractor Then Return document

        ' A new Bitmap is drawn from the stored logo before encoding. The size calculation below
        ' reads the stored logo's own Width and Height, which the new bitmap shares.
        Dim temporalBitmap As New Bitmap(datosReporte.logoContractor)
        Dim gif As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)


        Dim alturaOriginal = datosReporte.logoContractor.Height
        Dim alturaFinal As Double = 100
        Dim anchuraOriginal = datosReporte.logoContractor.Width
        Dim anchuraFinal As Double = 0
        Dim anchuraFinalDeReferencia As Double = 100

        anchuraFinal = alturaFinal / alturaOriginal * anchuraOriginal
        If anchuraFinal > anchuraFinalDeReferencia Then
            Dim alturaFinalDeReferencia = anchuraFinalDeReferencia / anchuraFinal * alturaFinal
            anchuraFinal = anchuraFinalDeReferencia
            alturaFinal = alturaFinalDeReferencia
        End If

        Dim xInsertPoint = 500 - anchuraFinal / 2
        Dim yInsertPoint = 710 - alturaFinal / 2
        gif.SetAbsolutePosition(xInsertPoint, yInsertPoint)
        gif.ScaleAbsolute(anchuraFinal, alturaFinal) 'this wil stretch the imgae to new width and height
        document.Add(gif)
        Return document
    End Function

    ''' <summary>
    ''' Builds a 20-point bold title paragraph. It adds the title on a new page only when at least
    ''' one speaker that is on, on a layer that is on, uses one of the nine model names tested
    ''' below. Without such a speaker it writes nothing and starts no page.
    ''' </summary>
    Private Function addSpecialPowerRatingInfo(ByVal document As iTextSharp.text.Document)

        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 20, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_RIGHT

        Dim pTitulo As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph("Special Power Rating info", font)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
        pa.Add(pTitulo)
        pa.Add(nl())


        Dim hay_algun_SH96HO_or_J1_or_SH62_or_J6 = False
        Dim hay_algun_SH96HO = False
        Dim hay_algun_J1 = False
        Dim hay_algun_J2 = False
        Dim hay_algun_J3 = False
        Dim hay_algun_J4 = False
        Dim hay_algun_J5Caleb = False
        Dim hay_algun_J6 = False
        Dim hay_algun_SM80F = False
        Dim hay_algun_SH62 = False

        ' Each matching name sets its own flag and the combined flag, and only the combined flag
        ' decides whether the title page is written. Names are compared with Equals, so case and
        ' spacing must match exactly: a name with different capitalisation is not counted.
        For index = 1 To project.numeroDeSpeakers
            If project.speaker(index).isOn() And project.layer(project.speaker(index).getLayer()).isOn Then
                If project.speaker(index).modelo.getName().Equals("SH96HO") Then
                    hay_algun_SH96HO = True
                    hay_algun_SH96HO_or_J1_or_SH62_or_J6 = True
                End If
                If project.speaker(index).modelo.getName().Equals("J1") Then
                    hay_algun_J1 = True
                    hay_algun_SH96HO_or_J1_or_SH62_or_J6 = True
                End If

                If project.speaker(index).modelo.getName().Equals("J2") Then
                    hay_algun_J2 = True
                    hay_algun_SH96HO_or_J1_or_SH62_or_J6 = True
                End If

                If project.speaker(index).modelo.getName().Equals("J3") Then
                    hay_algun_J3 = True
                    hay_algun_SH96HO_or_J1_or_SH62_or_J6 = True
                End If

                If project.speaker(index).modelo.getName().Equals("J4") Then
                    hay_algun_J4 = True
                    hay_algun_SH96HO_or_J1_or_SH62_or_J6 = True
                End If

                If project.speaker(index).modelo.getName().Equals("J5 Caleb") Then
                    hay_algun_J5Caleb = True
                    hay_algun_SH96HO_or_J1_or_SH62_or_J6 = True
                End If
                If project.speaker(index).modelo.getName().Equals("SH62") Then
                    hay_algun_SH62 = True
                    hay_algun_SH96HO_or_J1_or_SH62_or_J6 = True
                End If

                If project.speaker(index).modelo.getName().Equals("J6") Then
                    hay_algun_J6 = True
                    hay_algun_SH96HO_or_J1_or_SH62_or_J6 = True
                End If

                If project.speaker(index).modelo.getName().Equals("SM80F") Then
                    hay_algun_SM80F = True
                    hay_algun_SH96HO_or_J1_or_SH62_or_J6 = True
                End If
            End If
        Next

        If hay_algun_SH96HO_or_J1_or_SH62_or_J6 Then
            document.NewPage()
            document.Add(pa)
        End If

        Return document
    End Function

    ''' <summary>
    ''' Three-column table. Its six cells fill two rows: the model label starts the first row and an
    ''' empty cell starts the second, so the two section ratings line up under one another. A blank
    ''' nl paragraph follows to separate it from the next element.
    ''' </summary>
    Private Function add_SH96HO_SpecialPowerRatingInfo(ByVal document As iTextSharp.text.Document)


        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
        Dim tablaSpecialPowerRating As New iTextSharp.text.pdf.PdfPTable(3)
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("SH96 HO", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("LF Section", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("2800 Watts 8 Ohms", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("HF Section", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("500 Watts 8 Ohms", font))

        document.Add(tablaSpecialPowerRating)
        document.Add(nl())

        Return document
    End Function

    ''' <summary>
    ''' Same two-row layout as the previous table, with its own label and ratings. It adds to the
    ''' current page and does not start a new one.
    ''' </summary>
    Private Function add_SH62_SpecialPowerRatingInfo(ByVal document As iTextSharp.text.Document)


        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
        Dim tablaSpecialPowerRating As New iTextSharp.text.pdf.PdfPTable(3)
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("SH62 HO", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("LF Section", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("8000 Watts 4 Ohms", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("HF Section", font))
        tablaSpecialPowerRating.AddCell(New iTextSharp.text.Paragraph("3200 Watts 8 Ohms", font))

        document.Add(tablaSpecialPowerRating)
        document.Add(nl())
        Return document
    End Function


    ''' <summary>
    ''' Project summary with English labels, in one column of seven rows, each joining a label with
    ''' a field of project.datos. Two blank lines above and one below set it apart. A field that is
    ''' Nothing concatenates as an empty string, leaving just the label.
    ''' </summary>
    Private Function addProjectData(ByVal document As iTextSharp.text.Document)

        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph

        Dim tablaProjectData As New iTextSharp.text.pdf.PdfPTable(1)
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Project Name : " & project.datos.projectName, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Project Nº : " & project.datos.projectNumber, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Client : " & project.datos.projectClient, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Address : " & project.datos.projectAddress, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Created by : " & project.datos.projectCreatedBy, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Date : " & project.datos.projectDate, font))

        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Comments : " & project.datos.projectComments, font))
        document.Add(nl())
        document.Add(nl())
        document.Add(tablaProjectData)
        document.Add(nl())

        Return document
    End Function

    ''' <summary>
    ''' Project summary with Portuguese labels, used on the title page by _EscribePDF. Unlike
    ''' addProjectData it adds no blank line after the table, so the next step's own leading blank
    ''' line is the only gap.
    ''' </summary>
    Private Function addProjectDataIXDEZO(ByVal document As iTextSharp.text.Document)

        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph

        Dim tablaProjectData As New iTextSharp.text.pdf.PdfPTable(1)
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Nome do Projeto : " & project.datos.projectName, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("N° do Projeto: " & project.datos.projectNumber, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Cliente : " & project.datos.projectClient, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Endereço : " & project.datos.projectAddress, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Criado por : " & project.datos.projectCreatedBy, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Data : " & project.datos.projectDate, font))
        tablaProjectData.AddCell(New iTextSharp.text.Paragraph("Comentários : " & project.datos.projectComments, font))
        document.Add(nl())
        document.Add(nl())
        document.Add(tablaProjectData)

        Return document
    End Function


    ''' <summary>
    ''' Asks for a target file and writes the report on OK; Cancel writes nothing. The window title
    ''' becomes "Wait..." because _EscribePDF runs on the UI thread until the file is closed.
    ''' </summary>
    Private Sub manejadorGuardaReport()
        Dim GuardaPDF As New SaveFileDialog
        GuardaPDF.Filter = "PDF file |*.pdf"
        GuardaPDF.Title = "Save a report"
        GuardaPDF.FileName = ""
        GuardaPDF.RestoreDirectory = True

        ' FileName is the full path chosen in the dialog. Any existing file there is replaced by
        ' the FileMode.Create stream in _EscribePDF.
        If GuardaPDF.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Text = "Wait..."
            _EscribePDF((GuardaPDF.FileName))
        End If
    End Sub

    ''' <summary>
    ''' Blank-line helper: a paragraph holding a single space, so each one added takes up a line.
    ''' Every call returns a new paragraph. The sections use runs of them to push text below images
    ''' placed at fixed positions.
    ''' </summary>
    Private Function nl()
        Return New iTextSharp.text.Paragraph(" ")

    End Function


    ''' <summary>
    ''' Title-page heading. One blank line in the document and two inside the paragraph push the
    ''' 20-point bold title down from the top margin. The outer paragraph is right-aligned, but the
    ''' title carries its own centre alignment, which applies to its text.
    ''' </summary>
    Private Function addTitulo(ByVal document As iTextSharp.text.Document)

        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 20, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_RIGHT

        pa.Add(nl())
        pa.Add(nl())
        Dim pTitulo As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph("PROJETO DE SONORIZAÇÃO", font)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
        pa.Add(pTitulo)


        document.Add(nl())
        document.Add(pa)

        Return document
    End Function


    ''' <summary>
    ''' Starts the second page with a centred 20-point heading. The next step's body text continues
    ''' below it on the same page.
    ''' </summary>
    Private Function addTitulo2(ByVal document As iTextSharp.text.Document)
        document.NewPage()
        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 20, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_RIGHT

        Dim pTitulo As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph("DADOS DO PROJETO", font)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
        pa.Add(pTitulo)


        document.Add(pa)

        Return document
    End Function

    ''' <summary>
    ''' Adds the long 10-point bold introductory text on the title page, right after the project
    ''' table. The text is one string with blank lines between its blocks, and iTextSharp carries it
    ''' onto the following page if it does not fit.
    ''' </summary>
    Private Function addTextoIxdezo1(ByVal document As iTextSharp.text.Document)
        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim paOne As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        paOne.Alignment = iTextSharp.text.Element.ALIGN_LEFT

        Dim text As String

        text = "A Ixdezo disponibiliza toda estrutura técnica da empresa para atender seu projeto, trabalharemos em conjunto com um parceiro local na sua região para melhor atender suas necessidades, este serviço é gratuito e funciona da seguinte forma.O Departamento de Projetos e Desenvolvimento (DPD) é uma divisão dedicada à aplicação de nossos produtos. Temos um conceito próprio de trabalho que inclui a integração de outros setores complementares no seu projeto. Contribuímos visando à funcionalidade integral do projeto, para isto, dispomos de corpo técnico especializado, o processamento das informações é realizado em softwares desenvolvidos exclusivamente pela IXDEZO. Dominamos técnicas de soluções inteligentes, dispomos de processadores e gerenciadores de áudio que são de fabricação própria que podem ser controlados fisicamente, por controle remoto, via Rede e WiFi."

        text &= vbNewLine & vbNewLine

        text &= "A vocação do DPD é compatibilizar investimento certo ao resultado esperado com a qualidade e confiabilidade que só a Ixdezo oferece."

        text &= vbNewLine & vbNewLine

        text &= "1-	Quanto a sua solicitação, iremos fazer um projeto específico, no entanto, certifique-se de estar enviando todas as informações para realizarmos detalhadamente um projeto que lhe atenda com precisão, segue questionário:"

        text &= vbNewLine & vbNewLine

        text &= "Nome da instituição (obra):" & vbNewLine
        text &= "Endereço completo:" & vbNewLine
        text &= "Fone de contato:" & vbNewLine
        text &= "Nome do responsável administrativo:" & vbNewLine
        text &= "Nome do responsável técnico:" & vbNewLine
        text &= "Endereço de website e Facebook:" & vbNewLine

        text &= vbNewLine & vbNewLine
        text &= "•	Encaminhar a planta em formato DWG (Auto CAD)." & vbNewLine
        text &= "•	Fotos do local a ser sonorizado, de eventos que já tenham sido realizados no local." & vbNewLine
        text &= "•	Quanto às fotos, precisamos que sejam capturadas da seguinte forma:" & vbNewLine
        text &= vbNewLine
        text &= "a)	Foto da vista geral, da entrada principal (frente e fundo)" & vbNewLine
        text &= "b)	Foto da área dos bancos" & vbNewLine
        text &= "c)	Foto do altar/palco, mezanino, local onde ficam os músicos, controle de som, etc" & vbNewLine
        text &= "d)	Fotos de detalhes da infraestrutura que o local dispõe para suspensão e montagem do sistema " & vbNewLine

        text &= vbNewLine
        text &= "2-	Quanto à infraestrutura:" & vbNewLine

        text &= vbNewLine
        text &= "a)	É necessário aterramento para o sistema de áudio e vídeo." & vbNewLine
        text &= "b)	Disjuntores específicos para o sistema, controle setorizado (usar disjuntores curva C)" & ControlChars.NewLine
        text &= "c)	Cabeamento de energia separado de tudo que não é do áudio (ex. iluminação do ambiente)." & vbNewLine
        text &= "d)	Quanto ao quadro de distribuição de energia (geral do prédio), sempre instalar um quadro independente para o áudio, serve para evitar ruído e interferências externas ao sistema de sonorização." & vbNewLine
        text &= "e)	No caso de instalação particular, sugerimos uma equipe de técnicos treinados e habituados com instalação de sistemas de sonorização, indispensável que tenham NR10 e NR35." & vbNewLine
        text &= "f)	A utilização de equipamentos de segurança (EPI) é obrigatória." & vbNewLine
        text &= "g)	A responsabilidade de revisar a parte estrutural é sempre do técnico instalador, principalmente em alertar o cliente final quanto a fatores de risco e de segurança, pois a responsabilidade recai sobre o dono do imóvel."


        Dim textParagraph = New iTextSharp.text.Paragraph(text, font)
        textParagraph.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        paOne.Add(textParagraph)

        document.Add(nl())
        document.Add(paOne)

        Return document
    End Function

    ''' <summary>
    ''' Body text for the second page, under the heading from addTitulo2. One string is added as a
    ''' single left-aligned paragraph after one blank line. The next step starts its own page, so
    ''' the length of this text does not shift anything that follows.
    ''' </summary>
    Private Function addTextoIxdezo2(ByVal document As iTextSharp.text.Document)
        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim paOne As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        paOne.Alignment = iTextSharp.text.Element.ALIGN_LEFT

        Dim text As String

        text = "É com grande satisfação que fizemos um estudo técnico para o desenvolvimento do Projeto de Sonorização. Nós da IXDEZO AUDIO agradecemos a oportunidade de estarmos apresentando nossa proposta e solução." & vbNewLine
        text &= "Nossa empresa possui combinação única da tecnologia de design e de computação para este projeto. O design advém da experiência em projetos e do treinamento constante de nosso staff. O projeto aqui descrito é feito pelo próprio Departamento de Projetos da IXDEZO ÁUDIO. A computação advém de uma família única de softwares - Acoustic Modeling Software-, capaz de apurado modelamento e documentação do desempenho da totalidade dos sistemas de som em qualquer meio ambiente a que nos propomos solucionar. O benefício principal deste estudo é que sua qualificação nos permite refinar um sistema antes da instalação." & vbNewLine & vbNewLine

        text &= "Afirmamos que o sistema aqui proposto dispõe de todos os atributos desejados para sua finalidade, seja no tipo de material usado, nível de pressão sonora almejada e índice de inteligibilidade." & vbNewLine & vbNewLine

        text &= "O sistema fornece cobertura para cada parte da audiência e sonoridade apropriada para o desempenho das exigências do sistema, livre de distúrbios e distorções no som, dispõe ainda da mais alta inteligibilidade possível de fala -Clear Vocal-. Este nível de desempenho é demonstrado através de material contido neste memorial, inteiramente compreensível e de fácil entendimento." & vbNewLine & vbNewLine

        text &= "A escolha do conjunto apropriado de alto-falantes e disposição dos mesmos foi concebida através de um modelo computadorizado do sistema. A família de programas nos permite refinar o sistema e proporcionar além de cobertura, nível de pressão sonora, fatores de inteligibilidade, controle na propagação e directividade das ondas sonoras aplicando técnicas compatíveis com as necessidades do projeto, e principalmente, aperfeiçoar o sistema de acordo com as normas de segurança, meio ambiente, e de proteção à saúde das pessoas. O referido desempenho está apresentado nas seções seguintes. " & vbNewLine & vbNewLine

        text &= "Preliminares do Sistema"
        text &= Environment.NewLine
        text &= "- A eficiência do estudo é proporcional as informações preenchidas no questionário." & vbNewLine
        text &= "- Respeitar se á os requisitos básicos de 10dB SPL acima do ruído de fundo" & vbNewLine
        text &= "- Distribuição homogênea do som na aplicação de voz e ou programa musical" & vbNewLine
        text &= "- Documentos de referências: Medidas aferidas por equipe qualificada em campo, orientação técnica verbal, reunião no local na presença do responsável pelo projeto com a assessoria de um consultor credenciado Ixdezo." & vbNewLine
        text &= "- O resultado do estudo estará comprometido caso o questionário esteja incompleto" & vbNewLine

        text &= System.Environment.NewLine


        Dim textParagraph = New iTextSharp.text.Paragraph(text, font)
        textParagraph.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        paOne.Add(textParagraph)

        document.Add(nl())
        document.Add(paOne)

        Return document
    End Function


    ''' <summary>
    ''' Continues on the intelligibility chart's page. The nine blank lines at the top of the
    ''' paragraph move the heading below that chart, and the behaviour chart is then drawn lower on
    ''' the page at (50, 120), 500 points wide. Fewer blank lines would put the text onto the chart
    ''' above, and longer text would run into the chart below.
    ''' </summary>
    Private Function addTextoIxdezo3_factores(ByVal document As iTextSharp.text.Document)
        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim text As String
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_LEFT


        pa.Add(nl())
        pa.Add(nl())
        pa.Add(nl())
        pa.Add(nl())
        pa.Add(nl())
        pa.Add(nl())
        pa.Add(nl())
        pa.Add(nl())
        pa.Add(nl())

        text &= "Fatores de observação da resposta do sistema:"
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine


        text &= "A escolha do modelo de sistema para a sonorização do projeto está diretamente ligada a um estudo do comportamento do sistema auditivo. A norma técnica que iremos aplicar é com base na referência nominal do campo de frequência e níveis de SPL do programa musical aplicado no projeto, o ambiente que nos foi apresentado é definido e especificado como sendo para programação de música ao vivo, emprego da voz exigindo alto nível de inteligibilidade. Nossa experiência aponta necessidades especificas objetivando a maior clareza na região que designamos fundamental para a inteligibilidade da voz humana na faixa de 300Hz a 3Khz."

        text &= System.Environment.NewLine


        pTextActual = New iTextSharp.text.Paragraph(text, font)
        pTextActual.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        pa.Add(pTextActual)



        document.Add(nl())
        document.Add(pa)


        Dim temporalBitmap = My.Resources.ixdezo_imagenComportamento
        Dim imagenExtra As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)
        ' x 50 with width 500 spans 50 to 550 of the 612-point page width. The height follows the
        ' resource's aspect ratio: 1000 by 400 gives 200, covering y 120 to 320.
        imagenExtra.SetAbsolutePosition(50, 120)
        Dim wi = 500
        Dim he As Integer = imagenExtra.Height() * 500 / imagenExtra.Width
        imagenExtra.ScaleAbsolute(wi, he) 'this wil stretch the imgae to new width and height
        document.Add(imagenExtra)

        Return document
    End Function

    ''' <summary>
    ''' Opens a new page with the weighting-curves heading and text, then draws the curve image at
    ''' (100, 500), 400 points wide. The next step continues on this page below that image.
    ''' </summary>
    Private Function addTextoIxdezo4_curvasPonderacao(ByVal document As iTextSharp.text.Document)
        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim text As String
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        document.NewPage()

        pa.Alignment = iTextSharp.text.Element.ALIGN_LEFT



        text &= "Curvas de ponderação"
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        text &= "Em psicoacustica é o nível de sensação de som com base nas curvas isofonicas que foram representadas no diagrama de Fletcher e Munson."
        text &= System.Environment.NewLine

        pTextActual = New iTextSharp.text.Paragraph(text, font)
        pTextActual.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        pa.Add(pTextActual)

        document.Add(nl())
        document.Add(pa)

        Dim temporalBitmap = My.Resources.ixdezo_ponderacao2
        Dim imagenExtra As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)
        imagenExtra.SetAbsolutePosition(100, 500)
        Dim wi = 400
        Dim he As Integer = imagenExtra.Height() * 400 / imagenExtra.Width
        imagenExtra.ScaleAbsolute(wi, he) 'this wil stretch the imgae to new width and height

        document.Add(imagenExtra)
        Return document
    End Function

    ''' <summary>
    ''' Continues on the curves page. The nine blank lines carry the text below the curve image at y
    ''' 500, then the tolerance table image goes at (50, 320), 500 points wide. These blank lines
    ''' are added straight to the document, whereas the step before last puts its blank lines inside
    ''' its paragraph.
    ''' </summary>
    Private Function addTextoIxdezo5_aNormaIEC(ByVal document As iTextSharp.text.Document)
        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim text As String
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_LEFT


        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())



        text &= "A norma IEC 61672: 2003 definem a regulamentação para a fabricação e desempenho de instrumentos de medição de ruído. Esta norma especifica as tolerâncias para as curvas de ponderação A, C e Z."
        text &= System.Environment.NewLine

        pTextActual = New iTextSharp.text.Paragraph(text, font)
        pTextActual.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        pa.Add(pTextActual)
        document.Add(nl())

        document.Add(pa)
        Dim temporalBitmap = My.Resources.ixdezo_tablaPonderacao
        Dim imagenExtra As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)
        imagenExtra.SetAbsolutePosition(50, 320)
        Dim wi = 500
        Dim he As Integer = imagenExtra.Height() * 500 / imagenExtra.Width
        imagenExtra.ScaleAbsolute(wi, he) 'this wil stretch the imgae to new width and height
        document.Add(imagenExtra)


        Return document
    End Function

    ''' <summary>
    ''' Starts a new page with a centred 20-point heading for the noise tolerance section. The next
    ''' step's text and table image follow on this page.
    ''' </summary>
    Private Function addTitulo_LimiteDeTolerancia(ByVal document As iTextSharp.text.Document)
        document.NewPage()
        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 20, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_RIGHT

        Dim pTitulo As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph("Limite de Tolerância para Ruído Contínuo ou Intermitente", font)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
        pa.Add(pTitulo)

        document.Add(pa)

        Return document
    End Function
    ''' <summary>
    ''' Adds the regulation excerpt under the heading, then the noise-exposure table image at (50,
    ''' 330), 500 points wide. The following step continues on this page, and its twelve blank lines
    ''' assume this image's position.
    ''' </summary>
    Private Function addTextoIxdezo6_aSeguirSeraPresentada(ByVal document As iTextSharp.text.Document)

        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)

        Dim text As String
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_LEFT


        text &= "A seguir será apresentada a transcrição na íntegra do Anexo 1 da NR15, redação dada pela Portaria no 3.214, de 08/06/78."
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        text &= "Entende-se por Ruído Contínuo ou intermitente, para os fins de aplicação de Limites de Tolerância, o ruído que não seja ruído de impacto."
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        text &= "Os níveis de ruído contínuo ou intermitente devem ser medidos em decibéis (dB) com instrumento de nível de pressão sonora operando no circuito de compensação -A- e circuito de resposta lenta (SLOW). As leituras devem ser feitas próximas aos ouvintes."
        text &= System.Environment.NewLine
        pTextActual = New iTextSharp.text.Paragraph(text, font)
        pTextActual.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        pa.Add(pTextActual)
        document.Add(nl())
        document.Add(pa)

        Dim temporalBitmap = My.Resources.ixdezo_tablaRuidoTiempo
        Dim imagenExtra As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)
        imagenExtra.SetAbsolutePosition(50, 330)
        Dim wi = 500
        Dim he As Integer = imagenExtra.Height() * 500 / imagenExtra.Width
        imagenExtra.ScaleAbsolute(wi, he) 'this wil stretch the image to new width and height
        document.Add(imagenExtra)

        Return document
    End Function


    ''' <summary>
    ''' Continues on the tolerance page. Twelve blank lines carry the text below the table image
    ''' from the previous step, then the technical notes are added as one paragraph. The next page
    ''' is opened by addInfoLineArrays when it has line arrays to list; otherwise addTablaLocations
    ''' opens it, or failing that the closing description step, which always starts a page.
    ''' </summary>
    Private Function addTextoIxdezo7_datosTecnicosDoProjeto(ByVal document As iTextSharp.text.Document)

        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)

        Dim text As String
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())

        text &= "-Dados técnicos do projeto:"
        text &= System.Environment.NewLine
        text &= "O projeto foi desenvolvido considerando as condições acústicas existentes nos dados enviados pelo cliente. Por falta de dados não conseguimos índices para avaliar o nível de inteligibilidade, índice este para referência de um estudo mais apurado do conjunto arquitetônico e para as atividades as quais se destina."
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        text &= "-Simulação da planta com visualização do campo direto:"
        text &= System.Environment.NewLine
        text &= "Nesta simulação que permite prever antecipadamente a dispersão do campo sônico. A cobertura direta média no eixo da cobertura da caixa é homogêneo em todo o ambiente com o sistema da IXDEZO ÁUDIO com um índice de desvio padrão: St. Dv. 1,3dB.  DIRECT FIELD SPL (dB) Cross Power Sum dB SPL 1- 4 kHz"
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        text &= "-Tabela geral de dados para posicionamento dos Sonofletores:"
        text &= System.Environment.NewLine
        text &= "Todos os dados mencionados deverão ser seguidos quanto à posição (X), ponto de fixação, posição lateral (Y) e angulação (ângulo de Giro), assim como as normas de segurança de instalação que acompanham o manual dos produtos aqui especificados. Os dados de fixação serão enviados em anexo a este projeto e deverão ser consultados durante a montagem do sistema. "
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine


        text &= "* Caso o cliente não autorize a instalação no local exato especificado, ele deve ser imediatamente informado que quaisquer alterações no posicionamento das caixas irão incidir diretamente no resultado da eficiência e inteligibilidade do sistema de sonorização."

        pTextActual = New iTextSharp.text.Paragraph(text, font)
        pTextActual.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        pa.Add(pTextActual)


        document.Add(pa)
        Return document
    End Function

    ''' <summary>
    ''' Closing description on its own page. NewPage comes after the setup lines but before any
    ''' content, so the text starts at the top of the new page.
    ''' </summary>
    Private Function addTextoIxdezo8_OSistemaAquiDescrito(ByVal document As iTextSharp.text.Document)

        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)

        Dim text As String
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_LEFT

        document.NewPage()


        text &= "O sistema aqui descrito está apto a reproduzir mídias e apresentações ao vivo como Cultos religiosos, palestras, cerimônias, canto, execução de peças musicais multi-instrumentistas dos mais diversos estilos, no entanto, desde que respeitando o nível máximo de SPL suportado pelo sistema conforme orientações citadas acima no eixo da cobertura do sistema."

        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        text &= "O funcionamento do sistema depende diretamente do funcionamento de outros periféricos adicionais a esta relação de materiais como mesa de som, microfones etc."

        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        text &= "As caixas da linha EVO LINE, OLB, caixa de subwoofer, linha OPB e os processadores da linha ODP fazem parte do sistema e garantem o perfeito funcionamento do sistema, ampliando a garantia do produto quando adquiridos juntos. "
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        text &= "As caixas IXDEZO têm garantia conforme legislação vigente no país. Projeto desenvolvido e acompanhados pelo DPD da Ixdezo e executado na íntegra por um parceiro comercial que tenha credenciamento passa a ter garantia estendida para até 3 anos. Processador Digital IXDEZO ODP260 faz parte do sistema."

        pTextActual = New iTextSharp.text.Paragraph(text, font)
        pTextActual.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        pa.Add(pTextActual)
        document.Add(pa)

        Return document

    End Function

    ''' <summary>
    ''' General information page: a centred 16-point title, then a 10-point bold list added as one
    ''' left-aligned paragraph, each item on its own line through Environment.NewLine.
    ''' </summary>
    Private Function addTextoIxdezo9_informacionGerais(ByVal document As iTextSharp.text.Document)

        document.NewPage()

        Dim fontTitulo As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)

        Dim text As String
        Dim pTitulo As iTextSharp.text.Paragraph
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_CENTER

        text = "INFORMAÇÕES GERAIS"
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        pTitulo = New iTextSharp.text.Paragraph(text, fontTitulo)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER


        pa.Add(pTitulo)


        document.Add(pa)

        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)


        Dim paOne As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        paOne.Alignment = iTextSharp.text.Element.ALIGN_LEFT

        text = "- PA Principal, sistema EVO LINE / VERTICAL ARRAY / SUBWOOFER:"
        text &= System.Environment.NewLine
        text &= "- Sistema exclusivo de alimentação (Desde a chegada do poste/gerador)"
        text &= System.Environment.NewLine
        text &= "- Sistema de aterramento conforme ABNT."
        text &= System.Environment.NewLine
        text &= "- Usar eletrocalha perfurada C para distribuição do AC e Sinal do sistema (indispensável)"
        text &= System.Environment.NewLine
        text &= "- PA, Delay, Altar, Vídeo, transmissão para internet interligados no mesmo sistema de AC."
        text &= System.Environment.NewLine
        text &= "- As fases devem coincidir tanto no Altar \ transmissão\ como na house mix e PA."
        text &= System.Environment.NewLine
        text &= "- Cabo de AC de 10mm para alimentação do sistema."
        text &= System.Environment.NewLine
        text &= "- Disjuntor Curva C bifásica (ligação 220V)"
        text &= System.Environment.NewLine
        text &= "- Passagem do cabo de sinal e AC separados da linha de iluminação e ou qualquer outra."
        text &= System.Environment.NewLine
        text &= "- 1 Via de sinal balanceado para cada cluster do PA"
        text &= System.Environment.NewLine


        Dim textParagraph = New iTextSharp.text.Paragraph(text, font)
        textParagraph.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        paOne.Add(textParagraph)
        document.Add(paOne)

        Return document
    End Function

    ''' <summary>
    ''' Fixing page: title, one text paragraph, then the fixing image at (50, 400), 500 points wide.
    ''' The safety step that follows writes onto this same page below the image.
    ''' </summary>
    Private Function addTextoIxdezo11_fixacaoDoSistema(ByVal document As iTextSharp.text.Document)

        document.NewPage()
        Dim fontTitulo As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)

        Dim text As String
        Dim pTitulo As iTextSharp.text.Paragraph
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_CENTER

        text = "FIXAÇÃO DO SISTEMA"
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        pTitulo = New iTextSharp.text.Paragraph(text, fontTitulo)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER


        pa.Add(pTitulo)


        document.Add(pa)


        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)


        Dim paOne As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        paOne.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        text = "O bumper de sustentação do sistema EVO LINE será fixado na estrutura da cobertura da Igreja, os cabos de aço, manilhas e cintas serão instalados e fixados nas tesouras de sustentação (estrutura), a fixação do bumper deve ser feita por dois pontos laterais conforme informações do manual. Disponibilizamos em nosso website um manual básico de elevação de sistemas de sonorização, ele serve como orientação para os instaladores, mas não deve ser a única fonte de consulta. http://www.audiovendor.example/upload/download/manual.pdf"
        text &= System.Environment.NewLine

        Dim textParagraph = New iTextSharp.text.Paragraph(text, font)
        textParagraph.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        paOne.Add(textParagraph)


        document.Add(paOne)


        Dim temporalBitmap = My.Resources.fixacaos
        Dim imagenExtra As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)
        imagenExtra.SetAbsolutePosition(50, 400)
        Dim wi = 500
        Dim he As Integer = imagenExtra.Height() * 500 / imagenExtra.Width
        imagenExtra.ScaleAbsolute(wi, he) 'this wil stretch the imgae to new width and height
        document.Add(imagenExtra)

        Return document
    End Function

    ''' <summary>
    ''' Adds the safety title and text on the fixing page, below its image. It is the last step
    ''' before _EscribePDF closes the document.
    ''' </summary>
    Private Function addTextoIxdezo12_seguranca(ByVal document As iTextSharp.text.Document)

        ' No new page starts here. The thirteen blank lines carry the safety title below the image
        ' that addTextoIxdezo11 placed at (50, 400).
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())
        document.Add(nl())

        Dim fontTitulo As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)

        Dim text As String
        Dim pTitulo As iTextSharp.text.Paragraph
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_CENTER

        text = "SEGURANÇA"
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        pTitulo = New iTextSharp.text.Paragraph(text, fontTitulo)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER


        pa.Add(pTitulo)


        document.Add(pa)


        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)


        Dim paOne As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        paOne.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        text = "A IXDEZO está isenta de qualquer acidente oriundo da instalação de qualquer sistema. Disponibilizamos em nosso website um manual básico de elevação de sistemas de sonorização, ele serve como orientação para os instaladores, mas não deve ser a única. http://www.audiovendor.example/upload/download/manual.pdf As normas de segurança estão descritas no manual do produto, assim como suas características técnicas e normas de aplicação do produto. Temos um canal de suporte na fábrica que pode orientar os instaladores em suas dúvidas. O contato pode ser feito pelo e-mail dpd@audiovendor.example ou assistenciatecnica@audiovendor.example"
        text &= System.Environment.NewLine

        Dim textParagraph = New iTextSharp.text.Paragraph(text, font)
        textParagraph.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        paOne.Add(textParagraph)


        document.Add(paOne)

        Return document
    End Function

    ''' <summary>
    ''' Support-structure page: title and text at the top, then the structure image at (100, 360),
    ''' 400 points wide. The next step starts a new page, so nothing else depends on where this
    ''' image sits.
    ''' </summary>
    Private Function addTextoIxdezo10_estrutura(ByVal document As iTextSharp.text.Document)

        document.NewPage()
        Dim fontTitulo As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)

        Dim text As String
        Dim pTitulo As iTextSharp.text.Paragraph
        Dim pTextActual As iTextSharp.text.Paragraph
        Dim pa As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        pa.Alignment = iTextSharp.text.Element.ALIGN_CENTER

        text = "ESTRUTURA PARA SUSTENTAÇÃO DO SISTEMA"
        text &= System.Environment.NewLine
        text &= System.Environment.NewLine

        pTitulo = New iTextSharp.text.Paragraph(text, fontTitulo)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER


        pa.Add(pTitulo)


        document.Add(pa)


        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)


        Dim paOne As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        paOne.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        text = "Na montagem, deve-se respeitar o posicionamento correto do cluster de PA conforme dados da simulação, assim como posição de fixação do bumper, dos ângulos das caixas, do ângulo de cobertura do sistema, e ainda, que seja fixado na estrutura do telhado da igreja se necessário as tesouras de sustentação. Deverão ser desenvolvidos reforços na estrutura de modo a garantir que a carga do sistema (ver tabela de peso junto às especificações de cada cluster) nas tesouras de sustentação do telhado* não cause danos no decorrer do tempo e comprometa a estrutura do telhado.*Importante consultar o engenheiro calculista e/ou engenheiro responsável pelo telhado, para a emissão de ART para instalação do sistema."
        text &= System.Environment.NewLine

        Dim textParagraph = New iTextSharp.text.Paragraph(text, font)
        textParagraph.Alignment = iTextSharp.text.Element.ALIGN_LEFT
        paOne.Add(textParagraph)


        document.Add(paOne)


        Dim temporalBitmap = My.Resources.ixdezo_colocarVigas
        Dim imagenExtra As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)
        imagenExtra.SetAbsolutePosition(100, 360)
        Dim wi = 400
        Dim he As Integer = imagenExtra.Height() * 400 / imagenExtra.Width
        imagenExtra.ScaleAbsolute(wi, he) 'this wil stretch the image to new width and height
        document.Add(imagenExtra)

        Return document
    End Function
    ''' <summary>
    ''' Product list page. It counts units per catalog model from three sources: free-standing
    ''' speakers that are on, whose layer is on and that are not cluster models; subwoofers of line
    ''' arrays that are on; and boxes of line arrays that are on. It then writes a four-column table
    ''' with one row per model with a nonzero count, followed by bumper rows.
    ''' </summary>
    Private Function addResumen(ByVal document As iTextSharp.text.Document)

        Dim pListadoDePartes As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph


        Dim fontTitulo As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        document.NewPage()

        Dim pTitulo As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph("LISTA DE PRODUTOS PARA O SISTEMA", fontTitulo)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
        pListadoDePartes.Add(pTitulo)
        pListadoDePartes.Add(nl())


        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)


        Dim tablaListadoSpeakers As New iTextSharp.text.pdf.PdfPTable(4)

        Dim textoPeso As String
        Dim potencia_watts As Double

        Dim numeroDeModelos = Models.numero_de_modelos_speaker
        ' In VB, array(n) declares indices 0 to n, so the counts for catalog models 1 to
        ' numeroDeModelos fit and slot 0 stays at zero. The elements start at zero.
        Dim array(numeroDeModelos) As Integer


        Dim cantidad_total_de_speakers = 0
        Dim peso = 0

        tablaListadoSpeakers.AddCell(New iTextSharp.text.Paragraph("Produto", font))
        tablaListadoSpeakers.AddCell(New iTextSharp.text.Paragraph("Qtde.", font))
        tablaListadoSpeakers.AddCell(New iTextSharp.text.Paragraph("Consumo unit", font))
        tablaListadoSpeakers.AddCell(New iTextSharp.text.Paragraph("Consumo total", font))

        Dim suma_total_speakers_line = 0

        ' Each speaker's model name is compared with every catalog model, and each catalog entry
        ' with that name adds one to its own count. Speakers whose model's getTipoCluster is not
        ' CLUSTER_NO are not counted in this loop.
        For index_speaker = 1 To project.numeroDeSpeakers
            If project.speaker(index_speaker).isOn() And project.layer(project.speaker(index_speaker).getLayer()).isOn Then
                For index_modelo = 1 To numeroDeModelos
                    If project.speaker(index_speaker).modelo.getName() = Models.speakerModel(index_modelo).getName() Then
                        If project.speaker(index_speaker).modelo.getTipoCluster() = Model.CLUSTER_NO Then
                            array(index_modelo) = array(index_modelo) + 1
                            cantidad_total_de_speakers = cantidad_total_de_speakers + 1
                        End If
                    End If
                Next
            End If
        Next

        ' Subwoofers hanging from a line array are counted whenever the line array itself is on.
        ' Unlike free-standing speakers, no layer check applies to them.
        For index_line = 1 To project.numeroDeLineArrays
            If project.lineArray(index_line).isOn() Then
                For index_subs = 1 To project.lineArray(index_line).numeroDeSubs
                    For index_modelo = 1 To numeroDeModelos
                        If project.lineArray(index_line).subbajo(index_subs).modelo.getName() = Models.speakerModel(index_modelo).getName() Then
                            array(index_modelo) = array(index_modelo) + 1
                            cantidad_total_de_speakers = cantidad_total_de_speakers + 1
                        End If
                    Next
                Next
            End If
        Next


        ' Boxes of each line array that is on are counted the same way. Example: one free speaker
        ' of model A, plus a line array of 4 boxes of model B with 2 subs of model C, gives counts
        ' A=1, B=4, C=2 and cantidad_total_de_speakers = 7.
        For index_line = 1 To project.numeroDeLineArrays
            If project.lineArray(index_line).isOn() Then
                For index_box = 1 To project.lineArray(index_line).numeroDeCajas
                    For index_modelo = 1 To numeroDeModelos
                        If project.lineArray(index_line).caja(index_box).modelo.getName() = Models.speakerModel(index_modelo).getName() Then
                            array(index_modelo) = array(index_modelo) + 1
                            cantidad_total_de_speakers = cantidad_total_de_speakers + 1
                        End If
                    Next
                Next
            End If
        Next


        textoPeso = ""
        textoPeso = " kg"

        ' Every listed row adds exactly four cells, matching the four header cells, so the table
        ' stays aligned. A model with count 0 gets no row.
        For index_modelo = 1 To numeroDeModelos
            If array(index_modelo) <> 0 Then

                tablaListadoSpeakers.AddCell(New iTextSharp.text.Paragraph(Models.speakerModel(index_modelo).getName(), font))

                potencia_watts = Math.Round(Models.speakerModel(index_modelo).getPowerRating())
                ' Unit power column: the rating is rounded to whole watts. A rounded value of 0
                ' shows "*"; otherwise the second assignment replaces the lowercase form, giving
                ' "150 W" for a rating of 149.6.
                If potencia_watts = 0 Then
                    textoPeso = "*"
                Else
                    textoPeso = potencia_watts & " w"
                End If
                If potencia_watts <> 0 Then textoPeso = potencia_watts & " W"

                tablaListadoSpeakers.AddCell(New iTextSharp.text.Paragraph(array(index_modelo), font))
                tablaListadoSpeakers.AddCell(New iTextSharp.text.Paragraph(textoPeso, font))


                ' Weight per model is rounded before multiplying: 3 units of a 12.4 kg model add 3
                ' * 12 = 36 to suma_total_speakers_line, not 37.2. peso is inferred as Integer
                ' from its initial value of 0.
                peso = Math.Round(Models.speakerModel(index_modelo).getPesoKg())
                suma_total_speakers_line = suma_total_speakers_line + array(index_modelo) * peso

                ' The total power column uses the unrounded rating. 3 units rated 150.5 W show
                ' "150 W" per unit, because Math.Round rounds halves to even, and 451.5 in total,
                ' written in the current culture's number format.
                Dim potencia_rating As Double = array(index_modelo) * Models.speakerModel(index_modelo).getPowerRating()
                tablaListadoSpeakers.AddCell(New iTextSharp.text.Paragraph("" & potencia_rating & "W", font))
            End If
        Next

        Dim tablaTotales As New iTextSharp.text.pdf.PdfPTable(2)
        tablaTotales.AddCell(New iTextSharp.text.Paragraph("Total number of speakers", font))
        tablaTotales.AddCell(New iTextSharp.text.Paragraph("Total Weight", font))
        tablaTotales.AddCell(New iTextSharp.text.Paragraph(cantidad_total_de_speakers, font))
        tablaTotales.AddCell(New iTextSharp.text.Paragraph(suma_total_speakers_line & textoPeso, font))


        ' Counts bumpers from the model of the first box of each line array that is on, one bumper
        ' per line array. Two of the three tested names add to the first counter and the third
        ' adds to the second. A line array whose first box matches none of them adds no bumper.
        Dim contadorBumpersOBL60R = 0
        Dim contadorBumpersOBL80R = 0
        For index As Integer = 1 To project.numeroDeLineArrays

            If project.lineArray(index).isOn() Then
                If project.lineArray(index).caja(1).modelo.getName() = "OLA2060" Then
                    contadorBumpersOBL60R = contadorBumpersOBL60R + 1
                End If
                If project.lineArray(index).caja(1).modelo.getName() = "OLA2600" Then
                    contadorBumpersOBL60R = contadorBumpersOBL60R + 1
                End If
                If project.lineArray(index).caja(1).modelo.getName() = "OLA2800" Then
                    contadorBumpersOBL80R = contadorBumpersOBL80R + 1
                End If
            End If
        Next

        ' Bumper rows also add four cells (name, count and two empty cells) to keep the
        ' four-column layout.
        If contadorBumpersOBL60R > 0 Then
            tablaListadoSpeakers.AddCell("Bumper OBL60R")
            tablaListadoSpeakers.AddCell("" & contadorBumpersOBL60R)
            tablaListadoSpeakers.AddCell("")
            tablaListadoSpeakers.AddCell("")
        End If

        If contadorBumpersOBL80R > 0 Then
            tablaListadoSpeakers.AddCell("Bumper OBL80R")
            tablaListadoSpeakers.AddCell("" & contadorBumpersOBL80R)
            tablaListadoSpeakers.AddCell("")
            tablaListadoSpeakers.AddCell("")
        End If

        ' The title paragraph is added before the table, so the page opened by NewPage above
        ' starts with the title. A blank line ends the section.
        document.Add(pListadoDePartes)
        document.Add(tablaListadoSpeakers)
        document.Add(nl())
        Return document
    End Function

    ''' <summary>
    ''' Line-array page: one two-column table per line array, giving its name, first box model and
    ''' bumper, box count, bumper weight, bumper pin and inclinations, with one extra row per box.
    ''' The 16-point bold font made for the title is reused for the table cells.
    ''' </summary>
    Private Function addInfoLineArrays(ByVal document As iTextSharp.text.Document)
        ' The page is skipped when there are no line arrays, or when there is exactly one and it
        ' is off. Otherwise the loop below lists every line array, including those that are off.
        If project.numeroDeLineArrays = 0 OrElse (project.numeroDeLineArrays = 1 AndAlso Not project.lineArray(1).isOn()) Then Return document
        Dim font As iTextSharp.text.Font

        Dim pTitulos As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        document.NewPage()
        Dim pTitulo As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph("Line arrays", font)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
        pTitulos.Add(pTitulo)
        pTitulos.Add(nl())

        document.Add(pTitulos)

        For index As Integer = 1 To project.numeroDeLineArrays

            ' A line array with n boxes yields 8 + n rows: eight fixed label/value pairs and one
            ' inclination row per box, so 12 rows for 4 boxes. Each table is followed by a blank
            ' line.
            Dim tabla As New iTextSharp.text.pdf.PdfPTable(2)
            tabla.AddCell(New iTextSharp.text.Paragraph("Line array nº", font))
            tabla.AddCell(New iTextSharp.text.Paragraph("" & index, font))

            tabla.AddCell(New iTextSharp.text.Paragraph("Name :", font))
            tabla.AddCell(New iTextSharp.text.Paragraph(project.lineArray(index).nombre, font))

            tabla.AddCell(New iTextSharp.text.Paragraph("Model :", font))
            tabla.AddCell(New iTextSharp.text.Paragraph(project.lineArray(index).caja(1).modelo.getName(), font))

            tabla.AddCell(New iTextSharp.text.Paragraph("Bumper :", font))
            tabla.AddCell(New iTextSharp.text.Paragraph(project.lineArray(index).caja(1).modelo.nombreDeBumper, font))

            tabla.AddCell(New iTextSharp.text.Paragraph("Boxes count :", font))
            tabla.AddCell(New iTextSharp.text.Paragraph(project.lineArray(index).numeroDeCajas, font))


            tabla.AddCell(New iTextSharp.text.Paragraph("Total weight :", font))
            tabla.AddCell(New iTextSharp.text.Paragraph(project.lineArray(index).getPesoTotalBumper(), font))

            tabla.AddCell(New iTextSharp.text.Paragraph("Bumper pin :", font))
            tabla.AddCell(New iTextSharp.text.Paragraph(project.lineArray(index).puntoDeBumperSeleccionado, font))

            tabla.AddCell(New iTextSharp.text.Paragraph("Total inclination :", font))
            tabla.AddCell(New iTextSharp.text.Paragraph(project.lineArray(index).inclinacionBumper & " º", font))

            For indexBox = 1 To project.lineArray(index).numeroDeCajas
                tabla.AddCell(New iTextSharp.text.Paragraph("Inclination Box nº " & indexBox & " :", font))
                tabla.AddCell(New iTextSharp.text.Paragraph(project.lineArray(index).caja(indexBox).forma.inclinacionDeCajaLineArray & " º", font))
            Next

            document.Add(tabla)
            document.Add(nl())
        Next


        Return document
    End Function


    ''' <summary>
    ''' Positioning table page: one row for each speaker that is on with its layer on, giving its
    ''' index, its position converted to the display unit, its model and three rotations.
    ''' </summary>
    Private Function addTablaLocations(ByVal document As iTextSharp.text.Document)

        Dim hay_algun_spk_o_line_on = False

        ' The presence check looks only at each speaker's own switch, not its layer. When every
        ' switched-on speaker sits on a switched-off layer, the page still appears, holding just
        ' the title and header row.
        For index = 1 To project.numeroDeSpeakers
            If project.speaker(index).isOn() Then
                hay_algun_spk_o_line_on = True
            End If
        Next
        If hay_algun_spk_o_line_on = False Then Return document


        Dim cella As iTextSharp.text.pdf.PdfPCell
        document.NewPage()
        Dim pTitulos As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        Dim fontTitulos As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim pTitulo As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph("TABELA DE POSICIONAMENTO", fontTitulos)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
        pTitulos.Add(pTitulo)
        pTitulos.Add(nl())
        ' Nine columns: the cells below span 1+1+1+1+2+1+1+1 = 9, with the model cell taking two,
        ' so the header and each data row fill exactly one table row.
        Dim tabla As New iTextSharp.text.pdf.PdfPTable(9)

        Dim fontHeaders As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)

        Dim headerSpk_nº As String
        Dim headerX As String
        Dim headerY As String
        Dim headerZ As String
        Dim headerModel As String
        Dim headerHoriz As String
        Dim headerIncl As String
        Dim headerSpin As String


        headerSpk_nº = "Spk Nº"
        headerX = ""
        ' A unidad_de_medida of exactly 1.0 labels the coordinates in metres, and any other value
        ' labels them in feet. The values below are divided by the same factor, so label and
        ' numbers follow one setting.
        If Config.unidad_de_medida = 1.0 Then
            headerX = "X(m)"
        Else
            headerX = "X(ft)"
        End If


        headerY = ""
        If Config.unidad_de_medida = 1.0 Then
            headerY = "Y(m)"
        Else
            headerY = "Y(ft)"
        End If

        headerZ = ""
        If Config.unidad_de_medida = 1.0 Then
            headerZ = "Z(m)"
        Else
            headerZ = "Z(ft)"
        End If

        headerModel = "Model"
        headerHoriz = "Horiz"
        headerIncl = "Incl"
        headerSpin = "Spin"


        ' One PdfPCell is reused. Its Phrase and Colspan are reset before each AddCell, and the
        ' centre alignment set here stays on the cell for every later use.
        cella = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Phrase(headerSpk_nº, fontHeaders))
        cella.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER
        cella.Colspan = 1
        tabla.AddCell(cella)

        cella.Phrase = New iTextSharp.text.Phrase(headerX, fontHeaders)
        cella.Colspan = 1
        tabla.AddCell(cella)

        cella.Phrase = New iTextSharp.text.Phrase(headerY, fontHeaders)
        cella.Colspan = 1
        tabla.AddCell(cella)

        cella.Phrase = New iTextSharp.text.Phrase(headerZ, fontHeaders)
        cella.Colspan = 1
        tabla.AddCell(cella)

        cella.Phrase = New iTextSharp.text.Phrase(headerModel, fontHeaders)
        cella.Colspan = 2
        tabla.AddCell(cella)


        cella.Phrase = New iTextSharp.text.Phrase(headerHoriz, fontHeaders)
        cella.Colspan = 1
        tabla.AddCell(cella)

        cella.Phrase = New iTextSharp.text.Phrase(headerIncl, fontHeaders)
        cella.Colspan = 1
        tabla.AddCell(cella)

        cella.Phrase = New iTextSharp.text.Phrase(headerSpin, fontHeaders)
        cella.Colspan = 1
        tabla.AddCell(cella)




        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)

        Dim spk_nº As String
        Dim ubicacionX As String
        Dim ubicacionY As String
        Dim ubicacionZ As String
        Dim modelo As String
        Dim rotacion_z As String
        Dim rotacion_y As String
        Dim rotacion_x As String

        cella.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER

        ' Header and data rows follow the same column order and spans, which keeps each value
        ' under its heading.
        For index = 1 To project.numeroDeSpeakers
            If project.speaker(index).isOn() And project.layer(project.speaker(index).getLayer()).isOn Then

                ' spk_nº is the speaker's index in project.speaker, not a running row number, so
                ' skipped speakers leave gaps such as rows 1, 2, 5.
                spk_nº = index
                ' Divides by the unit factor and rounds to one decimal place: 2.37 with factor 1.0
                ' gives Math.Round(23.7) / 10 = 2.4. Math.Round rounds halves to even, so 0.25
                ' gives 2.5 → 2 → 0.2. The value is stored in a String, so it uses the current
                ' culture's decimal separator.
                ubicacionX = (Math.Round(project.speaker(index).forma.getUbicacionX / Config.unidad_de_medida * 10) / 10)
                ubicacionY = (Math.Round(project.speaker(index).forma.getUbicacionY / Config.unidad_de_medida * 10) / 10)
                ubicacionZ = (Math.Round(project.speaker(index).forma.getUbicacionZ / Config.unidad_de_medida * 10) / 10)
                modelo = project.speaker(index).getModel.getName()
                ' The z, y and x rotations fill the Horiz, Incl and Spin columns in that order.
                rotacion_z = project.speaker(index).forma.getRotacion_z()
                rotacion_y = project.speaker(index).forma.getRotacion_y()
                rotacion_x = project.speaker(index).forma.getRotacion_x()


                cella.Phrase = New iTextSharp.text.Phrase(spk_nº, font)
                cella.Colspan = 1
                tabla.AddCell(cella)

                cella.Phrase = New iTextSharp.text.Phrase(ubicacionX, font)
                cella.Colspan = 1
                tabla.AddCell(cella)

                cella.Phrase = New iTextSharp.text.Phrase(ubicacionY, font)
                cella.Colspan = 1
                tabla.AddCell(cella)

                cella.Phrase = New iTextSharp.text.Phrase(ubicacionZ, font)
                cella.Colspan = 1
                tabla.AddCell(cella)

                cella.Phrase = New iTextSharp.text.Phrase(modelo, font)
                cella.Colspan = 2
                tabla.AddCell(cella)

                cella.Phrase = New iTextSharp.text.Phrase(rotacion_z, font)
                cella.Colspan = 1
                tabla.AddCell(cella)

                cella.Phrase = New iTextSharp.text.Phrase(rotacion_y, font)
                cella.Colspan = 1
                tabla.AddCell(cella)

                cella.Phrase = New iTextSharp.text.Phrase(rotacion_x, font)
                cella.Colspan = 1
                tabla.AddCell(cella)
            End If
        Next
        ' The title and table are added only after every row is built, straight after the NewPage
        ' above.
        document.Add(pTitulos)
        document.Add(tabla)
        Return document
    End Function

    ''' <summary>
    ''' Simulation images section: images from datosReporte are laid out two per page, and each page
    ''' starts with the same title. The first image goes at y 540 and the second at y 205, each 400
    ''' points wide with its comment centred below. With no images the section adds nothing, not
    ''' even a page.
    ''' </summary>
    Private Function addImagenes(ByVal document As iTextSharp.text.Document)

        Dim fontTitulos As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 16, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
        Dim font As iTextSharp.text.Font = New iTextSharp.text.Font(iTextSharp.text.Font.HELVETICA, 10, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)

        Dim pTitulos As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph
        Dim pTitulo As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph("SIMULAÇÃO 3D DA COBERTURA DO SISTEMA", fontTitulos)
        pTitulo.Alignment = iTextSharp.text.Element.ALIGN_CENTER


        pTitulos.Add(pTitulo)
        pTitulos.Add(nl())

        Dim pComentario As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph("", font)
        pComentario.Alignment = iTextSharp.text.Element.ALIGN_CENTER


        Dim temporalBitmap As New Bitmap(100, 100)
        Dim gif As iTextSharp.text.Image = imagenParaPdf(temporalBitmap, System.Drawing.Imaging.ImageFormat.Bmp)


        Dim imagenesTotales = datosReporte.numeroDeImagenes

        ' Assigning imagen inside the loop advances the For counter, so each pass uses up two
        ' images. With 3 images, the first pass draws 1 and 2 and leaves imagen at 2; Next makes
        ' it 3; the second pass draws only image 3 on its own page.
        For imagen = 1 To imagenesTotales

            Dim imagenActual = imagen
            document.NewPage()
            document.Add(pTitulos)

            gif = imagenParaPdf(datosReporte.imagen(imagenActual), System.Drawing.Imaging.ImageFormat.Bmp)
            gif.SetAbsolutePosition(100, 540)

            Dim wi = 400
            Dim he As Integer = gif.Height * 400 / gif.Width
            gif.ScaleAbsolute(wi, he) 'this wil stretch the imgae to new width and height

            document.Add(gif)
            pComentario = New iTextSharp.text.Paragraph(datosReporte.comentario(imagenActual), font)
            pComentario.Alignment = iTextSharp.text.Element.ALIGN_CENTER

            ' Ten blank lines place the first comment under the image at y 540. The second image
            ' uses eighteen so that its comment falls under the image at y 205.
            For index = 1 To 10
                document.Add(nl())
            Next

            document.Add(pComentario)

            ' The second slot is used only when another image remains, so an odd total leaves the
            ' lower half of the last page empty.
            If imagen < datosReporte.numeroDeImagenes Then

                imagenActual = imagen + 1
                imagen = imagenActual
                gif = imagenParaPdf(datosReporte.imagen(imagenActual), System.Drawing.Imaging.ImageFormat.Bmp)
                gif.SetAbsolutePosition(100, 205)


                wi = 400
                he = gif.Height * 400 / gif.Width
                gif.ScaleAbsolute(wi, he) 'this wil stretch the image to new width and height

                document.Add(gif)
                pComentario = New iTextSharp.text.Paragraph(datosReporte.comentario(imagenActual), font)
                pComentario.Alignment = iTextSharp.text.Element.ALIGN_CENTER
                For index = 1 To 18
                    document.Add(nl())
                Next

                document.Add(pComentario)


            End If

        Next


        Return document
    End Function


    ''' <summary>
    ''' Saves the report and then closes the form. The form closes whether or not a file was chosen
    ''' in the dialog.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        manejadorGuardaReport()
        Me.Close()
    End Sub

    Private Sub GuardaPDF_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GuardaPDF.FileOk

    End Sub


    ''' <summary>
    ''' Saves the comment on every key release to the image the spinner shows, so comments need no
    ''' separate save. With no images the box is cleared, since there is nowhere to store the text.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jComentario.KeyUp
        If datosReporte.numeroDeImagenes > 0 Then
            Dim numeroDeImagen As Integer = jNumeroDeImagen.Value
            datosReporte.recibeComentario(numeroDeImagen, jComentario.Text)
        Else
            jComentario.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' After refreshing, if there are no images the spinner is forced back to 0.
    ''' </summary>
    Private Sub jNumeroDeImagen_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jNumeroDeImagen.ValueChanged
        actualizaImagesForReport()
        If datosReporte.numeroDeImagenes = 0 Then jNumeroDeImagen.Value = 0
    End Sub

    ''' <summary>
    ''' Shows the image and comment for the spinner's number and ticks the principal checkbox when
    ''' that image is the principal one. An out-of-range number is clamped: 0 goes to 1, and
    ''' anything above the count goes to the count. Assigning the spinner value can re-enter through
    ''' ValueChanged, which then shows the clamped image. With no images it returns before touching
    ''' any control.
    ''' </summary>
    Public Sub actualizaImagesForReport()
        If datosReporte.numeroDeImagenes = 0 Then Return
        Dim numeroDeImagen As Integer
        jCheckPrincipal.Enabled = True
        numeroDeImagen = jNumeroDeImagen.Value
        If numeroDeImagen > 0 And numeroDeImagen <= datosReporte.numeroDeImagenes Then
            PictureBox1.Image = datosReporte.imagen(numeroDeImagen)
            jComentario.Text = datosReporte.comentario(numeroDeImagen)
            ' controles_deshabilitados is raised around the Checked change made by code, so
            ' jCheckPrincipal_CheckedChanged returns early and does not rewrite
            ' numeroDeImagenPrincipal while only the display is being updated.
            Config.controles_deshabilitados = True
            If numeroDeImagen = datosReporte.numeroDeImagenPrincipal Then
                jCheckPrincipal.Checked = True
            Else
                jCheckPrincipal.Checked = False
            End If
            Config.controles_deshabilitados = False
        Else
            If numeroDeImagen = 0 Then
                jNumeroDeImagen.Value = 1
            ElseIf numeroDeImagen > datosReporte.numeroDeImagenes Then
                jNumeroDeImagen.Value = datosReporte.numeroDeImagenes
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles user changes to the checkbox. Checking it makes the shown image the principal one;
    ''' unchecking sets the principal number to 0, which addImagenPrincipal reads as no principal
    ''' image. Checking another image replaces the number, so only one image is principal at a time.
    ''' </summary>
    Private Sub jCheckPrincipal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCheckPrincipal.CheckedChanged
        If Config.controles_deshabilitados Then Return
        If jCheckPrincipal.Checked Then
            Dim numeroDeImagen As Integer
            numeroDeImagen = jNumeroDeImagen.Value
            datosReporte.numeroDeImagenPrincipal = numeroDeImagen
        Else
            datosReporte.numeroDeImagenPrincipal = 0
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a logo file and stores the loaded image in datosReporte. It then saves
    ''' the path in Config and persists the preferences, so inicializar can reload the logo next
    ''' time, and shows the thumbnail.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim fileDialog As New OpenFileDialog()
        fileDialog.RestoreDirectory = True
        fileDialog.Filter = "Contractor logoImage Files (*.bmp, *.jpg, *.gif, *.png)|*.bmp;*.jpg;*.gif;*.png"
        fileDialog.FilterIndex = 0
        fileDialog.Title = "Contractor logo"
        fileDialog.RestoreDirectory = True
        fileDialog.FileName = ""
        If fileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim path = fileDialog.FileName
            Dim temporalBitmap As New Bitmap(100, 100)
            temporalBitmap = Image.FromFile(fileDialog.FileName)
            Dim thumb As New Bitmap(temporalBitmap, New Size(64, 64))
            datosReporte.recibeLogoContractor(temporalBitmap)
            Config.setContractorLogoPath(path)
            Config.guardarPreferencias()
            muestraContractorLogo()
        End If

    End Sub

    ''' <summary>
    ''' Shows a scaled copy of the contractor logo in jContractorLogo, fitted to a height of 200
    ''' unless that makes it wider than 300. Despite its name, alturafinal holds the width, and
    ''' alturaFinalDeReferencia ends up as the height. An empty path in Config skips the display.
    ''' </summary>
    Sub muestraContractorLogo()
        If Not Config.pathDeContractorLogo.Equals("") Then
            Dim temporalBitmap As New Bitmap(100, 100)
            temporalBitmap = datosReporte.logoContractor
            Dim valueW = temporalBitmap.Width
            Dim valueH = temporalBitmap.Height
            Dim h As Double = valueH
            Dim alturaFinalDeReferencia As Double = 200
            Dim anchuraFinal As Double = valueW
            Dim alturafinal As Double = 0
            Dim anchuraFinalDeReferencia As Double = 300

            ' Worked case: a 600 by 200 logo is 200 / 200 * 600 = 600 wide at height 200, above
            ' 300. The height becomes 300 / 600 * 200 = 100 and the width 300, giving a 300 by 100
            ' thumbnail. A 200 by 200 logo stays 200 by 200.
            alturafinal = alturaFinalDeReferencia / h * anchuraFinal
            If alturafinal > anchuraFinalDeReferencia Then
                Dim final As Double
                final = anchuraFinalDeReferencia / alturafinal * alturaFinalDeReferencia
                alturafinal = anchuraFinalDeReferencia
                alturaFinalDeReferencia = final
            End If
            Dim nuevoAncho = CInt(alturafinal)
            Dim nuevoAlto = CInt(alturaFinalDeReferencia)
            Dim thumb As New Bitmap(datosReporte.logoContractor, New Size(nuevoAncho, nuevoAlto))
            jContractorLogo.Image = thumb

        End If
    End Sub

    Private Sub ReportGenerator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Removes the contractor logo: clears and persists the path, drops the image in datosReporte
    ''' and empties the picture box. muestraContractorLogo returns at once here because the path is
    ''' now empty.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Config.setContractorLogoPath("")
        Config.guardarPreferencias()
        Dim temporalBitmap As Bitmap = Nothing
        datosReporte.logoContractor = temporalBitmap
        muestraContractorLogo()
        jContractorLogo.Image = Nothing
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        borrarImagenActual()
    End Sub
    ''' <summary>
    ''' Deletes the image the spinner shows and refreshes. The refresh returns early when no images
    ''' remain, so in that case the preview and comment are cleared here.
    ''' </summary>
    Private Sub borrarImagenActual()
        Dim numeroDeImagen As Integer
        numeroDeImagen = jNumeroDeImagen.Value
        datosReporte.borraImagen(numeroDeImagen)
        actualizaImagesForReport()
        If datosReporte.numeroDeImagenes = 0 Then
            PictureBox1.Image = Nothing
            jComentario.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The served iTextSharp takes images as encoded bytes, so the picture is encoded first.
    ''' </summary>
    Private Function imagenParaPdf(imagen As System.Drawing.Image, formato As System.Drawing.Imaging.ImageFormat) As iTextSharp.text.Image
        Using ms As New System.IO.MemoryStream
            ' Encoding into the given format produces the byte array that Image.GetInstance reads.
            ' ToArray copies the bytes out before Using disposes the stream.
            imagen.Save(ms, formato)
            Return iTextSharp.text.Image.GetInstance(ms.ToArray())
        End Using
    End Function

End Class
