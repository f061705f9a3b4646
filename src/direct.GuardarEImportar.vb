' Serializes the current project into a line-per-value text buffer and imports SketchUp plugin
' exports into the project drawing. For saving, guardaVARIABLE_proyecto_MAIN clears the shared
' proyectoEnTexto builder, writes a format tag, then calls the section writers in a fixed order;
' each writer sends one value per line through agrega_a_proyecto. The save dialog's FileOk handler
' then writes that buffer to disk. For importing, the SketchUp menu item opens a file dialog, and
' ImportaModeloSketchup reads the first line to choose a lines-only parser or a lines-plus-mesh
' parser, both of which fill project.dibujo before the drawing is refreshed. The two open handlers
' ask confirmQuit first, then reset report data and point the shared open dialog at .jalmeto3d or
' .quaranex files.
Imports System.IO
Imports System.ComponentModel
Imports System.Math
Imports System.Drawing.Drawing2D
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.xml


Partial Public Class direct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the FileOk handler below can attach to it with a Handles clause.
    ''' </summary>
    Friend WithEvents GuardaProyectoDirect As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Shared by the .jalmeto3d and .quaranex open paths; each path rewrites its filter and title
    ''' before showing it.
    ''' </summary>
    Friend WithEvents AbreProyectoDirect As System.Windows.Forms.OpenFileDialog

#Region "variables globales"
    ''' <summary>
    ''' Text of the project being saved, one value per CRLF-terminated line. It must already hold a
    ''' StringBuilder before guardaVARIABLE_proyecto_MAIN runs, because that method calls Remove on
    ''' it directly.
    ''' </summary>
    Public proyectoEnTexto As Text.StringBuilder
#End Region

#Region "guardar archivo"

#Region "Guarda proyecto (escribir todas las variables de proyecto)"


    ''' <summary>
    ''' Writes the brand from Config, a section label, seven project fields and the comments, then
    ''' twenty reserved lines holding "1" to "20", for 29 lines in all.
    ''' </summary>
    Public Sub guardaVariableProyecto_DatosProyecto()

        agrega_a_proyecto(Config.marca)
        agrega_a_proyecto("Datos Proyecto")
        agrega_a_proyecto(project.datos.projectName)
        agrega_a_proyecto(project.datos.projectNumber)
        agrega_a_proyecto(project.datos.projectClient)
        agrega_a_proyecto(project.datos.projectAddress)
        agrega_a_proyecto(project.datos.projectCreatedBy)
        agrega_a_proyecto(project.datos.projectDate)
        Dim texto As String = project.datos.projectComments
        ' Each value must sit on a single line, so line breaks inside the comments are replaced
        ' with the word "newline"; without this a multi-line comment would shift every later
        ' value.
        texto = texto.Replace(vbCrLf, "newline")
        agrega_a_proyecto(texto)

        ' The loop counter is an Integer and is converted to text on its way into
        ' agrega_a_proyecto.
        For a As Integer = 1 To 20
            agrega_a_proyecto(a)
        Next

    End Sub

    ''' <summary>
    ''' After the four header lines, each speaker takes exactly 28 lines: 20 values followed by 8
    ''' filler strings. For example, 2 speakers give 4 + 56 = 60 lines. Booleans such as isOn and
    ''' mute are written as their text form.
    ''' </summary>
    Public Sub guardaVariableProyecto_speakers()

        agrega_a_proyecto("SECCION")
        agrega_a_proyecto("speakers")
        agrega_a_proyecto("NUMERO DE SPEAKERS")
        agrega_a_proyecto(project.numeroDeSpeakers)
        Dim local_crossover As Cross_over

        For a As Integer = 1 To project.numeroDeSpeakers
            agrega_a_proyecto(project.speaker(a).isOn())
            agrega_a_proyecto(project.speaker(a).mute)
            agrega_a_proyecto(project.speaker(a).getPolarity())
            agrega_a_proyecto(project.speaker(a).forma.ubicacion.x)
            agrega_a_proyecto(project.speaker(a).forma.ubicacion.y)
            agrega_a_proyecto(project.speaker(a).forma.ubicacion.z)
            agrega_a_proyecto(project.speaker(a).forma.getRotacion_x)
            agrega_a_proyecto(project.speaker(a).forma.getRotacion_y())
            agrega_a_proyecto(project.speaker(a).forma.getRotacion_z)
            agrega_a_proyecto(project.speaker(a).getGain())
            agrega_a_proyecto(project.speaker(a).getDelay())
            agrega_a_proyecto(project.speaker(a).modelo.getName)
            agrega_a_proyecto(project.speaker(a).isUseGlobalCrossover)
            agrega_a_proyecto(project.speaker(a).getCrossoverIsOn)
            ' The per-speaker crossover is written field by field: cut-off frequency, type and
            ' order, in the same order the global crossover uses.
            local_crossover = project.speaker(a).local_crossover
            agrega_a_proyecto(local_crossover.getFreq_de_corte)
            agrega_a_proyecto(local_crossover.getTipo)
            agrega_a_proyecto(local_crossover.getOrden)
            agrega_a_proyecto(project.speaker(a).getSolo())
            agrega_a_proyecto(project.speaker(a).getLayer)
            ' Filler lines "3" to "10" pad the speaker record to a fixed length; a reader must
            ' skip exactly these eight lines.
            agrega_a_proyecto("3")
            agrega_a_proyecto("4")
            agrega_a_proyecto("5")
            agrega_a_proyecto("6")
            agrega_a_proyecto("7")
            agrega_a_proyecto("8")
            agrega_a_proyecto("9")
            agrega_a_proyecto("10")
        Next
    End Sub

    ''' <summary>
    ''' Each mic takes 14 lines: state, position, RGB colour, then seven fixed filler strings.
    ''' </summary>
    Public Sub guardaVariableProyecto_mics()

        agrega_a_proyecto("SECCION")
        agrega_a_proyecto("mics")
        agrega_a_proyecto("NUMERO DE MICS")
        agrega_a_proyecto(project.numeroDeMics)

        For a As Integer = 1 To project.numeroDeMics
            agrega_a_proyecto(project.mic(a).estado)
            agrega_a_proyecto(project.mic(a).image.ubicacion.x)
            agrega_a_proyecto(project.mic(a).image.ubicacion.y)
            agrega_a_proyecto(project.mic(a).image.ubicacion.z)
            agrega_a_proyecto(project.mic(a).colorR)
            agrega_a_proyecto(project.mic(a).colorG)
            agrega_a_proyecto(project.mic(a).colorB)
            agrega_a_proyecto("1234567")

            agrega_a_proyecto("2")
            agrega_a_proyecto("3")
            agrega_a_proyecto("4")
            agrega_a_proyecto("5")
            agrega_a_proyecto("6")
            agrega_a_proyecto("7")
        Next
    End Sub

    ''' <summary>
    ''' The count written here is numeroDePlanos, and each audience plane then takes 20 lines: 16
    ''' values and 4 fillers.
    ''' </summary>
    Public Sub guardaVariableProyecto_audiencias()

        agrega_a_proyecto("SECCION")
        agrega_a_proyecto("audiencias")
        agrega_a_proyecto("NUMERO DE AUDIENCIAS")
        agrega_a_proyecto(project.numeroDePlanos)

        For a As Integer = 1 To project.numeroDePlanos
            agrega_a_proyecto(project.plano(a).estado)
            agrega_a_proyecto(project.plano(a).ubicacion.x)
            agrega_a_proyecto(project.plano(a).ubicacion.y)
            agrega_a_proyecto(project.plano(a).ubicacion.z)
            agrega_a_proyecto(project.plano(a).nombre)
            agrega_a_proyecto(project.plano(a).L)
            agrega_a_proyecto(project.plano(a).getAlfa)
            agrega_a_proyecto(project.plano(a).ancho1)
            agrega_a_proyecto(project.plano(a).ancho2)
            agrega_a_proyecto(project.plano(a).getRotacion)
            agrega_a_proyecto(project.plano(a).colorR)
            agrega_a_proyecto(project.plano(a).colorG)
            agrega_a_proyecto(project.plano(a).colorB)
            agrega_a_proyecto(project.plano(a).getSolo())
            agrega_a_proyecto(project.plano(a).getLayer)
            agrega_a_proyecto(project.plano(a).isTransparente)

            agrega_a_proyecto("3")
            agrega_a_proyecto("4")
            agrega_a_proyecto("5")
            agrega_a_proyecto("6")

        Next
    End Sub


    ''' <summary>
    ''' The global crossover has no count line; its three values follow the section name directly.
    ''' </summary>
    Public Sub guardaVariableProyecto_crossoverGeneral()
        agrega_a_proyecto("SECCION")
        agrega_a_proyecto("crossover_general")
        Dim crss As Cross_over = project.getCrossover
        agrega_a_proyecto(crss.getFreq_de_corte)
        agrega_a_proyecto(crss.getTipo)
        agrega_a_proyecto(crss.getOrden)

    End Sub
    ''' <summary>
    ''' Writes the line count before the drawing's position, scale and rotation, then 7 lines per
    ''' drawing line. A "SUB SECCION"/"mesh" marker, the triangle count and 13 lines per triangle
    ''' follow, using the same per-record order the version 2 SketchUp import reads.
    ''' </summary>
    Public Sub guardaVariableProyecto_dibujo()
        agrega_a_proyecto("SECCION")
        agrega_a_proyecto("dibujo")
        agrega_a_proyecto(project.dibujo.numero_de_lineas)
        agrega_a_proyecto(project.dibujo.ubicacion.x)
        agrega_a_proyecto(project.dibujo.ubicacion.y)
        agrega_a_proyecto(project.dibujo.ubicacion.z)
        agrega_a_proyecto(project.dibujo.getScale)
        agrega_a_proyecto(project.dibujo.getRotationZ)
        For b As Integer = 1 To project.dibujo.numero_de_lineas
            agrega_a_proyecto(project.dibujo.linea(b).vertice1.x)
            agrega_a_proyecto(project.dibujo.linea(b).vertice1.y)
            agrega_a_proyecto(project.dibujo.linea(b).vertice1.z)
            agrega_a_proyecto(project.dibujo.linea(b).vertice2.x)
            agrega_a_proyecto(project.dibujo.linea(b).vertice2.y)
            agrega_a_proyecto(project.dibujo.linea(b).vertice2.z)
            agrega_a_proyecto(project.dibujo.linea(b).layer)
        Next

        ' mesh is taken from the drawing after its lines are written, so the mesh always follows
        ' the line data in the file.
        Dim mesh As MeshDirect
        mesh = project.dibujo.mesh
        agrega_a_proyecto("SUB SECCION")
        agrega_a_proyecto("mesh")
        agrega_a_proyecto(mesh.numeroDeTriangulos)
        For m As Integer = 1 To mesh.numeroDeTriangulos
            agrega_a_proyecto(mesh.tr(m).p(1).x)
            agrega_a_proyecto(mesh.tr(m).p(1).y)
            agrega_a_proyecto(mesh.tr(m).p(1).z)
            agrega_a_proyecto(mesh.tr(m).p(2).x)
            agrega_a_proyecto(mesh.tr(m).p(2).y)
            agrega_a_proyecto(mesh.tr(m).p(2).z)
            agrega_a_proyecto(mesh.tr(m).p(3).x)
            agrega_a_proyecto(mesh.tr(m).p(3).y)
            agrega_a_proyecto(mesh.tr(m).p(3).z)
            agrega_a_proyecto(mesh.tr(m).layer)

            agrega_a_proyecto(mesh.tr(m).r)
            agrega_a_proyecto(mesh.tr(m).g)
            agrega_a_proyecto(mesh.tr(m).b)
        Next
    End Sub

    ''' <summary>
    ''' Each layer takes 25 lines: name, on state, RGB colour and twenty "no utilizado" placeholders
    ''' that keep the record length fixed.
    ''' </summary>
    Public Sub guardaVariableProyecto_layers()
        agrega_a_proyecto("SECCION")
        agrega_a_proyecto("LAYERS")
        agrega_a_proyecto(project.numeroDeLayers)
        For a As Integer = 1 To project.numeroDeLayers
            agrega_a_proyecto(project.layer(a).getNombre)
            agrega_a_proyecto(project.layer(a).isOn)
            agrega_a_proyecto(project.layer(a).getColorR)
            agrega_a_proyecto(project.layer(a).getColorG)
            agrega_a_proyecto(project.layer(a).getColorB)
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
            agrega_a_proyecto("no utilizado")
        Next
    End Sub

    ''' <summary>
    ''' Texture data is written unconditionally, with seven values after the section name whether or
    ''' not a texture is loaded.
    ''' </summary>
    Public Sub guardaVariableProyecto_Texturas()

        agrega_a_proyecto("SECCION")
        agrega_a_proyecto("TEXTURAS")

        agrega_a_proyecto(project.textura.texturaIsCargada)
        agrega_a_proyecto(project.textura.textureFileName)
        agrega_a_proyecto(project.textura.ubicacion.x)
        agrega_a_proyecto(project.textura.ubicacion.y)
        agrega_a_proyecto(project.textura.ubicacion.z)
        agrega_a_proyecto(project.textura.rotacion)
        agrega_a_proyecto(project.textura.ancho)

    End Sub

    ''' <summary>
    ''' Array records vary in length: nine fixed values, then one tilt value per box. Because
    ''' numeroDeCajas is written before the loop, a reader knows how many tilt lines follow. For
    ''' example, an array of 4 boxes takes 9 + 4 = 13 lines.
    ''' </summary>
    Public Sub guardaVariableProyecto_Linearrays()

        agrega_a_proyecto("SECCION")
        agrega_a_proyecto("LINEARRAYS")
        agrega_a_proyecto(project.numeroDeLineArrays)

        For array As Integer = 1 To project.numeroDeLineArrays
            agrega_a_proyecto(project.lineArray(array).isOn)
            agrega_a_proyecto(project.lineArray(array).nombre)

            ' Only the model of box 1 is written, so a single model name stands for the whole
            ' array.
            agrega_a_proyecto(project.lineArray(array).caja(1).modelo.getName)
            agrega_a_proyecto(project.lineArray(array).ubicacion.x)
            agrega_a_proyecto(project.lineArray(array).ubicacion.y)
            agrega_a_proyecto(project.lineArray(array).ubicacion.z)
            agrega_a_proyecto(project.lineArray(array).rotacionBumper)
            agrega_a_proyecto(project.lineArray(array).inclinacionBumper)
            agrega_a_proyecto(project.lineArray(array).numeroDeCajas)
            agrega_a_proyecto(project.lineArray(array).numeroDeSubs)
            For a As Integer = 1 To project.lineArray(array).numeroDeCajas
                agrega_a_proyecto(project.lineArray(array).caja(a).forma.inclinacionDeCajaLineArray)
            Next
        Next


    End Sub

    ''' <summary>
    ''' Nine Config values with no count line, written in this fixed order.
    ''' </summary>
    Public Sub guardaVariableProyecto_Config()
        agrega_a_proyecto("SECCION")
        agrega_a_proyecto("CONFIGURACION")
        agrega_a_proyecto(Config.transparencyRatio_forAudiences)
        agrega_a_proyecto(Config.minimoSplParaColores)
        agrega_a_proyecto(Config.rangoDinamicoParaListaDeColoresSPL)
        agrega_a_proyecto(Config.minimoSplParaBarras)
        agrega_a_proyecto(Config.maximoSplParaBarras)
        agrega_a_proyecto(Config.laserEnabled)
        agrega_a_proyecto(Config.Ancho_de_cuadrilatero)
        agrega_a_proyecto(Config.Ancho_de_cuadrilatero_HD)
        agrega_a_proyecto(Config.reduccionRelativa)
    End Sub

    ''' <summary>
    ''' Section order here defines the file layout: data, speakers, mics, audiences, crossover,
    ''' drawing, layers, textures, configuration, then line arrays last. Reordering these calls
    ''' would make saved files unreadable to anything expecting this order.
    ''' </summary>
    Public Sub guardaVARIABLE_proyecto_MAIN()
        ' Clears the previous save so that repeated saves do not concatenate projects.
        proyectoEnTexto.Remove(0, proyectoEnTexto.Length)

        If Config.thisIsBeta Then
        End If

        ' Format tag written as the first line, before the brand line from
        ' guardaVariableProyecto_DatosProyecto.
        agrega_a_proyecto("DirectFM_002")
        guardaVariableProyecto_DatosProyecto()

        guardaVariableProyecto_speakers()
        guardaVariableProyecto_mics()
        guardaVariableProyecto_audiencias()
        guardaVariableProyecto_crossoverGeneral()
        guardaVariableProyecto_dibujo()
        guardaVariableProyecto_layers()
        guardaVariableProyecto_Texturas()
        guardaVariableProyecto_Config()

        guardaVariableProyecto_Linearrays()

    End Sub

    Private Sub agrega_a_proyecto(ByVal texto As String)
        ' Append returns the same builder, so the reassignment keeps the same object. Every value,
        ' including the last, ends in CRLF.
        proyectoEnTexto = proyectoEnTexto.Append(texto + vbCrLf)
    End Sub

#End Region

    ''' <summary>
    ''' Writes whatever the buffer holds at the moment the user confirms, so the buffer must be
    ''' filled before this dialog is shown. It then puts the path in the window title and marks the
    ''' project as saved.
    ''' </summary>
    Private Sub GuardaProyectoDirect_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GuardaProyectoDirect.FileOk


        ' OpenFile returns a stream on the chosen path, and the writer wraps it; closing the
        ' writer closes the file.
        Dim writer As New System.IO.StreamWriter(GuardaProyectoDirect.OpenFile())
        writer.Write(proyectoEnTexto)
        Me.Text = Config.version + " - " + GuardaProyectoDirect.FileName
        ruta_proyecto_guardado = GuardaProyectoDirect.FileName
        proyecto_guardado_boolean = True
        writer.Close()
        writer.Dispose()
    End Sub

    ''' <summary>
    ''' Does nothing unless confirmQuit returns True. ShowDialog's return value is ignored, so any
    ''' reading of the chosen file must be driven by the dialog's own events.
    ''' </summary>
    Private Sub manejadorDDT3dfile()
        Dim flag As Boolean
        If confirmQuit() Then flag = True Else flag = False
        If flag Then
            datosReporte.reset()
            AbreProyectoDirect.RestoreDirectory = True
            AbreProyectoDirect.Filter = "Open a Direct Project File (*.jalmeto3d)|*.jalmeto3d"
            AbreProyectoDirect.FilterIndex = 0
            AbreProyectoDirect.Title = "Open a Direct Project File"
            AbreProyectoDirect.RestoreDirectory = True
            AbreProyectoDirect.FileName = ""
            AbreProyectoDirect.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' The import runs only when the dialog returns OK; cancelling leaves the drawing untouched.
    ''' </summary>
    Private Sub manejadorSketchupFile() Handles ImportSketchupModelToolStripMenuItem.Click
        Dim combo As New OpenFileDialog
        combo.RestoreDirectory = True
        combo.Filter = "Import file from Sketchup Plugin (*.dfmskp)|*.dfmskp"
        combo.FilterIndex = 0
        combo.Title = "Import file from Sketchup Plugin"
        combo.RestoreDirectory = True
        combo.FileName = ""
        If (combo.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim path As String = combo.FileName
            ImportaModeloSketchup(path)
        End If


    End Sub

    ''' <summary>
    ''' Reads the lines-only format. One header line is skipped, then the line count, then 7 lines
    ''' per drawing line: two vertices and a layer name. Val turns a non-numeric or missing line
    ''' into 0 rather than failing.
    ''' </summary>
    Private Sub importaSketchup_v1(ByVal lector As StreamReader)
        With project.dibujo
            .resetDrawing()
            lector.ReadLine()
            Dim number_of_lines As Integer = Val(lector.ReadLine())
            Dim flag As Boolean = False
            ' Caps the count at 800,000. For example, a file declaring 900,000 lines loads the
            ' first 800,000, ignores the rest and shows the warning after loading.
            If number_of_lines >= 800000 Then
                number_of_lines = 800000
                flag = True
            End If
            .setNumeroDeLineas(number_of_lines)

            ' The loop bound is read back from the drawing after setNumeroDeLineas rather than
            ' taken from the local count.
            For a As Integer = 1 To project.dibujo.numero_de_lineas
                .linea(a) = New Linea
                .linea(a).vertice1.x = Val(lector.ReadLine())
                .linea(a).vertice1.y = Val(lector.ReadLine())
                .linea(a).vertice1.z = Val(lector.ReadLine())
                .linea(a).vertice2.x = Val(lector.ReadLine())
                .linea(a).vertice2.y = Val(lector.ReadLine())
                .linea(a).vertice2.z = Val(lector.ReadLine())
                .linea(a).layer = lector.ReadLine()
            Next


            lector.Close()

            ' Points are rebuilt only after every line is in place, then the drawing is switched
            ' on.
            .actualizarPuntos()
            .setOn(True)

            If flag Then MsgBox("The imported model has reached the maximum of 800,000 lines. Simplify model in Sketchup if needed, before importing.")
        End With

    End Sub

    ''' <summary>
    ''' Reads the lines-plus-mesh format: the same line section as version 1, then a skipped marker
    ''' line, a triangle count and 13 lines per triangle.
    ''' </summary>
    Private Sub importaSketchup_v2(ByVal lector As StreamReader)
        With project.dibujo
            Dim m As MeshDirect
            .resetDrawing()
            lector.ReadLine()
            Dim number_of_lines As Integer = Val(lector.ReadLine())
            ' The uncapped count is kept so that the records beyond the cap can still be consumed.
            Dim total_lines As Integer = number_of_lines
            Dim flag As Boolean = False
            If number_of_lines >= 800000 Then
                number_of_lines = 800000
                flag = True
            End If
            .setNumeroDeLineas(number_of_lines)

            For a As Integer = 1 To project.dibujo.numero_de_lineas
                .linea(a) = New Linea
                .linea(a).vertice1.x = Val(lector.ReadLine())
                .linea(a).vertice1.y = Val(lector.ReadLine())
                .linea(a).vertice1.z = Val(lector.ReadLine())
                .linea(a).vertice2.x = Val(lector.ReadLine())
                .linea(a).vertice2.y = Val(lector.ReadLine())
                .linea(a).vertice2.z = Val(lector.ReadLine())
                .linea(a).layer = lector.ReadLine()
            Next

            ' Lines past the cap are read and discarded, seven per record, so the mesh that
            ' follows starts at the right place.
            For s As Integer = number_of_lines + 1 To total_lines
                For k As Integer = 1 To 7
                    lector.ReadLine()
                Next
            Next

            .actualizarPuntos()
            .setOn(True)

            If flag Then MsgBox("The imported model has reached the maximum of 800,000 lines. Simplify model in Sketchup if needed, before importing.")

            ' The marker line between the line section and the mesh is skipped, then the triangle
            ' count is read.
            lector.ReadLine()
            Dim numeroTriangulos As Integer = Val(lector.ReadLine())
            ' The mesh is shown only when at least one triangle is present; a count of 0 or an
            ' unreadable count turns it off.
            If numeroTriangulos > 0 Then .mesh.setOn(True) Else .mesh.setOn(False)
            .mesh.numeroDeTriangulos = numeroTriangulos
            m = .mesh
            For a As Integer = 1 To numeroTriangulos
                ' Each triangle is created fresh before its three points, layer and RGB colour are
                ' read, in the order guardaVariableProyecto_dibujo writes them. Unlike lines,
                ' triangles have no cap.
                m.tr(a) = New Triangulos
                m.tr(a).p(1).x = Val(lector.ReadLine())
                m.tr(a).p(1).y = Val(lector.ReadLine())
                m.tr(a).p(1).z = Val(lector.ReadLine())
                m.tr(a).p(2).x = Val(lector.ReadLine())
                m.tr(a).p(2).y = Val(lector.ReadLine())
                m.tr(a).p(2).z = Val(lector.ReadLine())
                m.tr(a).p(3).x = Val(lector.ReadLine())
                m.tr(a).p(3).y = Val(lector.ReadLine())
                m.tr(a).p(3).z = Val(lector.ReadLine())
                m.tr(a).layer = lector.ReadLine()
                m.tr(a).r = Val(lector.ReadLine())
                m.tr(a).g = Val(lector.ReadLine())
                m.tr(a).b = Val(lector.ReadLine())
            Next
            lector.Close()
        End With

    End Sub

    Private Sub ImportaModeloSketchup(ByVal path As String)
        ' The reader is closed inside each importer or in the rejection branch, so every path
        ' through this method releases the file.
        Dim lector As New StreamReader(path)
        ' The first line picks the format. JALMETO_SKETCHUP_100 carries lines only, and
        ' DIRECTFM100 carries lines followed by a mesh. The match is exact and case-sensitive.
        Dim version_sketchup As String = If(lector.ReadLine, "")
        ' A first line that matches neither tag, or an empty file where the fallback "" is used,
        ' reaches the error branch.
        If version_sketchup.Equals("JALMETO_SKETCHUP_100") Then
            importaSketchup_v1(lector)
        ElseIf version_sketchup.Equals("DIRECTFM100") Then
            importaSketchup_v2(lector)
        Else : MsgBox("File corrupt or not valid")
            lector.Close()
            Exit Sub
        End If
        ' The drawing change is signalled only after a successful import, because the invalid-file
        ' branch exits first.
        Manejador.variacion_de_dibujo()

    End Sub

    ''' <summary>
    ''' Follows the same confirm-then-reset steps as manejadorDDT3dfile; only the filter and title
    ''' differ.
    ''' </summary>
    Private Sub manejadorOpenFile()
        Dim flag As Boolean
        If confirmQuit() Then flag = True Else flag = False
        If flag Then
            datosReporte.reset()
            AbreProyectoDirect.RestoreDirectory = True
            ' Same dialog as the .jalmeto3d path, reconfigured here for .quaranex files.
            AbreProyectoDirect.Filter = "Open a Quaranex Project File (*.quaranex)|*.quaranex"
            AbreProyectoDirect.FilterIndex = 0
            AbreProyectoDirect.Title = "Open a Quaranex Project File"
            AbreProyectoDirect.RestoreDirectory = True
            AbreProyectoDirect.FileName = ""
            AbreProyectoDirect.ShowDialog()

        End If

    End Sub
#End Region

#Region "eventos de controles"

    ''' <summary>
    ''' The Open menu item always uses the .quaranex path.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        manejadorOpenFile()
    End Sub


#End Region

End Class
