' Developer tools for the speaker models in the shared project and the Models collection. The
' handlers write face geometry, radiating vertices, directivity patterns and per-band reduction
' values either into text boxes or, in plain text, into files chosen through save dialogs. A few
' handlers repaint PictureBox1 with one-pixel vertical lines taken from the Colores_de_spl colour
' tables. CreadorPatronIdeal builds a synthetic pattern from two text box values in a scratch
' Model and then copies it into Models.speakerModel(1). Pattern arrays are indexed as (band 1 to
' 31, vertical 0 to 36, horizontal 0 to 72), and every exporter walks them in that order.
Imports System.IO

Partial Public Class UTILITARIO
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Button5 opens this dialog, but the file is only written in guardaPolares_FileOk. That
    ''' handler runs only when the user confirms a file name.
    ''' </summary>
    Friend WithEvents guardaPolares As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' CreadorPatronIdeal reads TextBox5 to TextBox8 with Val. TextBox5 sets the slope of vertical
    ''' row 0, and TextBox6 sets the slope of row 18.
    ''' </summary>
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Button10 writes the info_ boxes at the end of its file, in the order their names number them
    ''' (1 to 7).
    ''' </summary>
    Friend WithEvents info_7_meas_date As System.Windows.Forms.TextBox
    Friend WithEvents info_6_measurement_by As System.Windows.Forms.TextBox
    Friend WithEvents info_1_clfautor As System.Windows.Forms.TextBox
    Friend WithEvents info_4_website As System.Windows.Forms.TextBox
    Friend WithEvents info_5_manufacturer As System.Windows.Forms.TextBox
    Friend WithEvents info_3_model_name As System.Windows.Forms.TextBox
    Friend WithEvents info_2_model_description As System.Windows.Forms.TextBox
    ''' <summary>
    ''' exportaCaja1PolarPrueba1 writes TextBox9 as the header line and TextBox10 as the footer.
    ''' </summary>
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Writes the faces and vertices of speaker models 1 to 3 as assignment statements in a
    ''' bracket-indexed syntax. A face with 4 vertices gives one count line and 12 coordinate lines.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This initial value is replaced in the first pass of the model loop.
        Dim formaActual As Wireframe = direct.project.speaker(1).modelo.forma
        Dim salto As String = Chr(13) + Chr(10)
        ' cadena starts as Nothing, which VB concatenation treats as an empty string, so the first
        ' &= works.
        Dim cadena As String
        For modelo = 1 To 3
            formaActual = speakerModel(modelo).forma
            cadena &= "//   " & speakerModel(modelo).getName & salto & salto
            'funcion patrón - wireframe
            cadena &= "forma.numero_de_caras = " & formaActual.numero_de_caras & ";" & salto
            cadena += salto
            ' Faces and vertices are 1-based, so a model with numero_de_caras = 0 contributes only
            ' its name line and the blank lines.
            For numero_de_cara = 1 To formaActual.numero_de_caras
                cadena &= "forma.cara[" & numero_de_cara & "].numero_de_vertices = " & formaActual.cara(numero_de_cara).numero_de_vertices & ";" & salto
                For vertice = 1 To formaActual.cara(numero_de_cara).numero_de_vertices
                    cadena &= "forma.cara[" & numero_de_cara & "].vertice[" & vertice & "].x = " & formaActual.cara(numero_de_cara).vertice(vertice).x & ";" & salto
                    cadena &= "forma.cara[" & numero_de_cara & "].vertice[" & vertice & "].y = " & formaActual.cara(numero_de_cara).vertice(vertice).y & ";" & salto
                    cadena &= "forma.cara[" & numero_de_cara & "].vertice[" & vertice & "].z = " & formaActual.cara(numero_de_cara).vertice(vertice).z & ";" & salto
                    cadena += salto
                Next vertice
            Next numero_de_cara
            ' Seven blank lines separate one model's block from the next.
            cadena += salto + salto + salto + salto + salto + salto + salto
        Next modelo

        Dim escribeSalvaCaja As New SaveFileDialog
        ' If the dialog is cancelled, the text built above is discarded and nothing is written.
        If escribeSalvaCaja.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' OpenFile returns the stream for the chosen file. The writer wraps it, and Close releases
        ' both.
        Dim escribe As New StreamWriter(escribeSalvaCaja.OpenFile())
        escribe.Write(cadena)
        escribe.Close()
        escribe.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the radiating vertex of every model from 1 to numero_de_modelos_speaker, as three
    ''' assignment lines each, and shows the result in TextBox2.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim cadena As String
        Dim salto As String = Chr(13) + Chr(10)
        For modelo = 1 To numero_de_modelos_speaker
            cadena &= "//" & speakerModel(modelo).getName() & salto
            cadena &= "Models.speakerModel[" & modelo & "].forma.vertice_radiante.x =" & speakerModel(modelo).forma.vertice_radiante.x & ";" & salto
            cadena &= "Models.speakerModel[" & modelo & "].forma.vertice_radiante.y =" & speakerModel(modelo).forma.vertice_radiante.y & ";" & salto
            cadena &= "Models.speakerModel[" & modelo & "].forma.vertice_radiante.z =" & speakerModel(modelo).forma.vertice_radiante.z & ";" & salto
            cadena += salto + salto
        Next
        TextBox2.Text = cadena
    End Sub

    ''' <summary>
    ''' Dumps model 38's pattern with the first index from 1 to 30 and the second index fixed at 0
    ''' and then at 18. That gives 30 × 73 = 2190 lines per block, 4380 lines in TextBox3.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim cadena As String
        For angulosVerticales = 1 To 30
            For angulosHorizontales = 0 To 72
                cadena &= "caleb.patron(" & angulosVerticales & ", 0, " & angulosHorizontales & ") =" & Models.speakerModel(38).patron(angulosVerticales, 0, angulosHorizontales) & vbCrLf
            Next
        Next
        For angulosVerticales = 1 To 30
            For angulosHorizontales = 0 To 72
                cadena &= "caleb.patron(" & angulosVerticales & ", 18, " & angulosHorizontales & ") =" & Models.speakerModel(38).patron(angulosVerticales, 18, angulosHorizontales) & vbCrLf
            Next
        Next

        TextBox3.Text = cadena

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        guardaPolares.Filter = "exporta reductor |*.txt"
        guardaPolares.Title = "exporta reductor"
        ' Clearing FileName stops the dialog from proposing the previous export's name.
        guardaPolares.FileName = ""
        guardaPolares.RestoreDirectory = True
        guardaPolares.ShowDialog()
    End Sub

    ''' <summary>
    ''' File layout, one value per line: the 31 band reduction values of speaker 1, then 31 × 37 ×
    ''' 73 = 83,731 pattern values, with band outermost and horizontal innermost. A reader must
    ''' consume them in exactly this order.
    ''' </summary>
    Private Sub guardaPolares_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles guardaPolares.FileOk
        Dim escribe As New StreamWriter(guardaPolares.FileName)
        For i = 1 To 31
            escribe.Write(direct.project.speaker(1).modelo.reduccion_frecuencia(i) & vbCrLf)
        Next
        For frecuencias = 1 To 31
            For angulos_verticales = 0 To 36
                For angulos_horizontales = 0 To 72
                    escribe.Write(direct.project.speaker(1).modelo.patron(frecuencias, angulos_verticales, angulos_horizontales) & vbCrLf)
                Next
            Next
        Next

        escribe.Close()
    End Sub

    ''' <summary>
    ''' Draws one vertical line per colour at x = i for every colour up to numeroDeColorMaximo.
    ''' Indices beyond the picture width land outside the bitmap.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim dibujoLinea As Bitmap 'objeto donde se dibuja
        Dim dibujante As Graphics ' objeto que dibuja
        dibujoLinea = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        dibujante = Graphics.FromImage(dibujoLinea)
        dibujante.Clear(Color.Gray)
        Dim boli As Pen = New Pen(Color.Red, 1)
        Dim numeroMaximo As Integer = NumericUpDown1.Value

        For i = 1 To Colores_de_spl.numeroDeColorMaximo
            boli.Color = Colores_de_spl.color_spl(i)
            dibujante.DrawLine(boli, i, 0, i, PictureBox1.Height)
        Next
        boli.Dispose()
        dibujante.Dispose()

        ' The new image is assigned before the old one is disposed, so the PictureBox never paints
        ' a disposed bitmap.
        Dim imagenAnterior As Image = PictureBox1.Image
        PictureBox1.Image = dibujoLinea
        If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
    End Sub

    ''' <summary>
    ''' Draws only the first colours, up to the NumericUpDown1 value.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Dim dibujoLinea As Bitmap 'objeto donde se dibuja
        Dim dibujante As Graphics ' objeto que dibuja
        dibujoLinea = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        dibujante = Graphics.FromImage(dibujoLinea)
        dibujante.Clear(Color.Gray)
        Dim boli As Pen = New Pen(Color.Red, 1)
        Dim numeroMaximo As Integer = NumericUpDown1.Value

        For i = 1 To numeroMaximo
            If i < Colores_de_spl.numeroDeColorMaximo Then
                boli.Color = Colores_de_spl.color_spl(i)
                dibujante.DrawLine(boli, i, 0, i, PictureBox1.Height)
            End If

        Next
        boli.Dispose()
        dibujante.Dispose()

        Dim imagenAnterior As Image = PictureBox1.Image
        PictureBox1.Image = dibujoLinea
        If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
    End Sub

    ''' <summary>
    ''' Same drawing as Button6, but the colour count comes from numeroDeColorMaximo2 while the
    ''' colours still come from color_spl.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Dim dibujoLinea As Bitmap 'objeto donde se dibuja
        Dim dibujante As Graphics ' objeto que dibuja
        dibujoLinea = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        dibujante = Graphics.FromImage(dibujoLinea)
        dibujante.Clear(Color.Gray)
        Dim boli As Pen = New Pen(Color.Red, 1)
        Dim numeroMaximo As Integer = NumericUpDown1.Value

        For i = 1 To Colores_de_spl.numeroDeColorMaximo2
            boli.Color = Colores_de_spl.color_spl(i)
            dibujante.DrawLine(boli, i, 0, i, PictureBox1.Height)
        Next
        boli.Dispose()
        dibujante.Dispose()

        Dim imagenAnterior As Image = PictureBox1.Image
        PictureBox1.Image = dibujoLinea
        If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same count as NumericUpDown2_ValueChanged but reads color_spl2, so the two tables
    ''' can be compared over the same range.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim dibujoLinea As Bitmap 'objeto donde se dibuja
        Dim dibujante As Graphics ' objeto que dibuja
        dibujoLinea = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        dibujante = Graphics.FromImage(dibujoLinea)
        dibujante.Clear(Color.Gray)
        Dim boli As Pen = New Pen(Color.Red, 1)
        Dim numeroMaximo As Integer = NumericUpDown1.Value

        For i = 1 To Colores_de_spl.numeroDeColorMaximo2
            boli.Color = Colores_de_spl.color_spl2(i)
            dibujante.DrawLine(boli, i, 0, i, PictureBox1.Height)
        Next
        boli.Dispose()
        dibujante.Dispose()

        Dim imagenAnterior As Image = PictureBox1.Image
        PictureBox1.Image = dibujoLinea
        If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        CreadorPatronIdeal("hola")
    End Sub

    ''' <summary>
    ''' Builds a synthetic pattern in stages. It fills vertical row 0 and row 18 with linear slopes
    ''' over horizontal 0 to 36, blends rows 1 to 17 between them, mirrors rows 0 to 18 onto rows 18
    ''' to 36, and mirrors horizontal 0 to 36 onto 36 to 72. Every band gets the same values.
    ''' </summary>
    Sub CreadorPatronIdeal(ByVal path As String)
        'para iniciar el patron debemos crear un modelo **
        'y poner en la caja n1 un patron ideal, donde **
        'el modelo a partir de la informacion de su forma**
        '(cabeza, garganta, masa etc), mas los parametros**
        'utilitzo en este utilitario acabaran en una caja**
        'con un patron ideal

        'leo los datos de los textBox
        Dim caja_propiedades As Double
        Dim garganta_propiedades As Double
        Dim cabeza_propiedades As Double
        Dim masa_propiedades As Double

        ' Val parses the leading number of the text, so empty or non-numeric text yields 0.
        caja_propiedades = Val(TextBox5.Text)
        garganta_propiedades = Val(TextBox6.Text)
        masa_propiedades = Val(TextBox7.Text)
        cabeza_propiedades = Val(TextBox8.Text)

        ' cajaTemp is scratch storage. Models.speakerModel(1) is only written at the end, so
        ' either early Exit Sub leaves it unchanged.
        Dim cajaTemp As New Model("example") 'creo **
        '****************************************************
        '**pero que la radiación vertical va en fucnoin décimal de seno.
        Dim asimud As Double
        Dim factor As Double
        ' Example: 30 in TextBox5 gives Round(6) = 6, so the step is -6 / 6 = -1 and column 36
        ' ends at -36. Math.Round sends halves to even, so 12.5 / 5 = 2.5 becomes 2. Any value
        ' from -2.5 to 2.5, or an empty box, rounds to 0 and gives no step, so the pattern is
        ' left as it is.
        asimud = Math.Round(caja_propiedades / 5) ' por qué no funciona bien seno   
        If asimud = 0 Then MsgBox("Values from -2.5 to 2.5 give no pattern.") : Exit Sub
        asimud = -6 / asimud
        '*****************************************************
        'calculo la radiacion alante atras por franjas
        Dim factorDecayBack As Double
        '**** recto 0 grados hacia atras
        For frecuencias = 1 To 31
            For angulosHorizontales = 0 To 36
                ' Only horizontal indices 0 to 36 are set here. Indices 37 to 72 are filled by the
                ' horizontal mirror further down.
                cajaTemp.patron(frecuencias, 0, angulosHorizontales) = asimud * angulosHorizontales
            Next
        Next
        '**** trasera 180 grados hacia atras
        factorDecayBack = Math.Round(garganta_propiedades / 5) ' por qué no funciona bien seno   
        ' When this exit is taken, row 0 has already been filled, but only in cajaTemp.
        If factorDecayBack = 0 Then MsgBox("Values from -2.5 to 2.5 give no pattern.") : Exit Sub
        factor = -6 / factorDecayBack
        For frecuencias = 1 To 31
            For angulosHorizontales = 0 To 36
                cajaTemp.patron(frecuencias, 18, angulosHorizontales) = factor * angulosHorizontales
            Next
        Next

        '**** por todos los angulos asimutales, de 0 a 18 grados
        '********************************************
        For frecuencias = 1 To 31
            ' Row k is a linear blend weighted k/18 toward row 18. With -36 at row 0 and -18 at
            ' row 18, row 6 gets (-18·6 + -36·12)/18 = -30. Blends at horizontal 37 to 72 are
            ' overwritten by the horizontal mirror.
            For factorDecay = 1 To 17
                For angulosHorizontales = 0 To 72
                    cajaTemp.patron(frecuencias, factorDecay, angulosHorizontales) = ((cajaTemp.patron(frecuencias, 18, angulosHorizontales) * factorDecay) + (cajaTemp.patron(frecuencias, 0, angulosHorizontales) * (18 - factorDecay))) / 18
                Next
            Next
        Next
        '*********************************************
        For frecuencias = 1 To 31
            ' Row 18+k copies row 18-k. For k = 0 row 18 is copied onto itself, and for k = 18 row
            ' 36 becomes a copy of row 0.
            For factorDecay = 0 To 18
                For angulosHorizontales = 0 To 72
                    cajaTemp.patron(frecuencias, factorDecay + 18, angulosHorizontales) = cajaTemp.patron(frecuencias, 18 - factorDecay, angulosHorizontales)
                Next
            Next
        Next

        '*********************************************************************************
        '*********************************************************************************
        '*********************************************************************************
        For frecuencias = 1 To 31
            ' This runs after the vertical mirror, so all 37 rows are mirrored. Index 72-h takes
            ' the value of h, so 72 copies 0 and 36 stays as it is.
            For factorDecay = 0 To 36
                For angulosHorizontales = 0 To 36
                    cajaTemp.patron(frecuencias, factorDecay, 72 - angulosHorizontales) = cajaTemp.patron(frecuencias, factorDecay, angulosHorizontales)
                Next
            Next
        Next

        '*********************************************************************************
        '*********************************************************************************
        '*********************************************************************************


        For frecuencias = 1 To 31
            ' Overwrites all 83,731 pattern values of Models.speakerModel(1) with the scratch
            ' result.
            For angulosVerticales = 0 To 36
                For angulosHorizontales = 0 To 72
                    Models.speakerModel(1).patron(frecuencias, angulosVerticales, angulosHorizontales) = cajaTemp.patron(frecuencias, angulosVerticales, angulosHorizontales)
                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Writes speaker 1's model in one value-per-line file: four header values, 31 band reductions,
    ''' the pattern in band, vertical, horizontal order, then a "wireframe" marker line. After the
    ''' marker come the radiating vertex, the face count, and for each face its vertex count
    ''' followed by x, y, z per vertex.
    ''' </summary>
    Private Sub exportaCaja1EnFormatoCompleto()
        Dim dialogoSalvar As New SaveFileDialog
        If dialogoSalvar.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim escribe As New StreamWriter(dialogoSalvar.OpenFile())
        Dim modeloCaja As Model
        modeloCaja = direct.project.speaker(1).getModel

        escribe.WriteLine(modeloCaja.getMaxSpl)
        escribe.WriteLine(modeloCaja.getTipoRadiador)
        escribe.WriteLine(modeloCaja.getPesoKg)
        escribe.WriteLine(modeloCaja.getPowerRating)

        For frecuencias = 1 To 31
            escribe.WriteLine(modeloCaja.reduccion_frecuencia(frecuencias))
        Next
        For frecuencias = 1 To 31
            For angulosVerticales = 0 To 36
                For angulosHorizontales = 0 To 72
                    escribe.WriteLine(modeloCaja.patron(frecuencias, angulosVerticales, angulosHorizontales))
                Next
            Next
        Next
        '*wireframe
        escribe.WriteLine("wireframe")
        Dim forma As Wireframe = modeloCaja.forma
        escribe.WriteLine(forma.vertice_radiante.x)
        escribe.WriteLine(forma.vertice_radiante.y)
        escribe.WriteLine(forma.vertice_radiante.z)
        escribe.WriteLine(forma.numero_de_caras)
        ' A model with zero faces ends the file right after the face count.
        For i = 1 To forma.numero_de_caras
            escribe.WriteLine(forma.cara(i).numero_de_vertices)
            For g = 1 To forma.cara(i).numero_de_vertices
                escribe.WriteLine(forma.cara(i).vertice(g).x)
                escribe.WriteLine(forma.cara(i).vertice(g).y)
                escribe.WriteLine(forma.cara(i).vertice(g).z)
            Next
        Next

        escribe.Close()
        escribe.Dispose()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        exportaCaja1EnFormatoCompleto()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    ''' <summary>
    ''' Writes another layout: the literal values 1 and 31, the pattern values, a "True" line, 31
    ''' zeros, the 31 band reductions, and the seven info text boxes.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' The name box is updated before the dialog opens, so it changes even if the user cancels.
        Me.info_3_model_name.Text = "Contoso Audio- " & direct.project.speaker(1).modelo.getName

        Dim dialogoSalvar As New SaveFileDialog
        If dialogoSalvar.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim escribe As New StreamWriter(dialogoSalvar.OpenFile())

        ' The 31 matches the number of bands written by the loops below.
        escribe.WriteLine(1)
        escribe.WriteLine(31)

        For frecuencias = 1 To 31
            For angulosVerticales = 0 To 36
                For angulosHorizontales = 0 To 72
                    escribe.Write(direct.project.speaker(1).modelo.patron(frecuencias, angulosVerticales, angulosHorizontales) & vbCrLf)
                Next
            Next
        Next
        escribe.WriteLine("True")

        ' One zero per band, written before the real reduction values.
        For frecuencias = 1 To 31
            escribe.WriteLine(0)
        Next

        For frecuencias = 1 To 31
            escribe.WriteLine(direct.project.speaker(1).modelo.reduccion_frecuencia(frecuencias))
        Next

        ' These seven text lines close the file. Their order is fixed by the info_ numbering.
        escribe.WriteLine(info_1_clfautor.Text)
        escribe.WriteLine(info_2_model_description.Text)
        escribe.WriteLine(info_3_model_name.Text)
        escribe.WriteLine(info_4_website.Text)
        escribe.WriteLine(info_5_manufacturer.Text)
        escribe.WriteLine(info_6_measurement_by.Text)
        escribe.WriteLine(info_7_meas_date.Text)

        escribe.Close()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        exportaCaja1PolarPrueba2()
    End Sub


    ''' <summary>
    ''' Writes a tab-separated grid per ISO band from 50 Hz to 16 kHz, each grid opened by a
    ''' "&lt;BAND&gt;" line that carries the band's frequency. This reads acceso.project rather than
    ''' direct.project.
    ''' </summary>
    Private Sub exportaCaja1PolarPrueba1()

        Dim modeloCaja As Model = acceso.project.speaker(1).getModel
        Dim frecuenciaMayor, frecuenciaMenor As Integer
        Dim polaresHorizontales(31, 75, 75) As Double

        ' Constantes converts the frequencies in Hz to band indices, and the loop then walks every
        ' band between them inclusive.
        frecuenciaMenor = Constantes.get_numero_de_frecuencia_iso(50)
        frecuenciaMayor = Constantes.get_numero_de_frecuencia_iso(16000)

        Dim dialogoSalvar As New SaveFileDialog
        If dialogoSalvar.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim escribe As New StreamWriter(dialogoSalvar.OpenFile())
        escribe.Write(Me.TextBox9.Text + vbCrLf)

        For frecuencia = frecuenciaMenor To frecuenciaMayor
            escribe.Write("<BAND>" & vbTab & Constantes.get_frecuencia_iso(frecuencia) & vbCrLf)
            'partiendo de la cara oè la mitad de arriba
            For angulosVerticales = 18 To 0 Step -1
                For angulosHorizontales = 0 To 36
                    escribe.Write(modeloCaja.patron(frecuencia, angulosVerticales, angulosHorizontales) & vbTab)
                Next
                escribe.Write(vbCrLf)
            Next
            ' Rows 35 down to 1, reading the other horizontal half from 72 down to 36 (35 rows).
            ' Each grid therefore has 72 rows of 37 values, and each row ends with a tab before
            ' CRLF.
            For angulosVerticales = 35 To 1 Step -1
                For angulosHorizontales = 72 To 36 Step -1
                    escribe.Write(modeloCaja.patron(frecuencia, angulosVerticales, angulosHorizontales) & vbTab)
                Next
                escribe.Write(vbCrLf)
            Next
            ' The last 18 rows, 36 down to 19, again read horizontal 0 to 36.
            For angulosVerticales = 36 To 19 Step -1
                For angulosHorizontales = 0 To 36
                    escribe.Write(modeloCaja.patron(frecuencia, angulosVerticales, angulosHorizontales) & vbTab)
                Next
                escribe.Write(vbCrLf)
            Next
        Next

        ' The footer is written without a trailing line break.
        escribe.Write(Me.TextBox10.Text)
        escribe.Close()
    End Sub

End Class
