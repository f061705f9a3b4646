Imports System.IO
Imports System.Reflection

''' <summary>
''' Project files as the program saves and opens them: the save dialog's FileOk writes
''' proyectoEnTexto, the open dialog's FileOk reads the first line and hands the rest to the reader
''' the dispatcher picks. Message boxes the program shows meanwhile are closed and counted.
''' </summary>
Public Class ProyectoArchivoTests

    ''' <summary>
    ''' Calls a private instance handler of direct by name through reflection, passing args in the
    ''' handler's own parameter order. An exception thrown inside the handler reaches the test
    ''' wrapped in a TargetInvocationException.
    ''' </summary>
    Private Shared Sub Llama(f As direct, nombre As String, ParamArray args As Object())
        GetType(direct).GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ' File > New through manejadorNewFile; the project counts as saved and unchanged, so
    ' confirmQuit lets it through without asking.
    Private Shared Sub Nuevo(f As direct)
        ' The snapshot is taken first and the saved flag set second, both before the handler runs;
        ' together they make the state that the comment above describes as saved and unchanged.
        f.guardaVARIABLE_proyecto_MAIN()
        f.proyecto_guardado_boolean = True
        ' No arguments are passed, so manejadorNewFile is reached as a parameterless method.
        Llama(f, "manejadorNewFile")
    End Sub

    Private Shared Sub Guarda(f As direct, ruta As String)
        ' The snapshot is taken before the FileOk handler, as in Nuevo, so saving starts from the
        ' same state a New would.
        f.guardaVARIABLE_proyecto_MAIN()
        ' The dialog is never shown: the path goes into its FileName, and the dialog is passed to
        ' the handler as its sender.
        f.GuardaProyectoDirect.FileName = ruta
        ' A fresh CancelEventArgs starts with Cancel False, as a dialog that the user confirmed
        ' would give.
        Llama(f, "GuardaProyectoDirect_FileOk", f.GuardaProyectoDirect, New ComponentModel.CancelEventArgs)
    End Sub

    Private Shared Sub Abre(f As direct, ruta As String)
        ' Same pattern as Guarda, without a snapshot: only the path and the FileOk handler are
        ' involved.
        f.AbreProyectoDirect.FileName = ruta
        Llama(f, "AbreProyectoDirect_FileOk", f.AbreProyectoDirect, New ComponentModel.CancelEventArgs)
    End Sub

    ''' <summary>
    ''' Every test file goes into one shared folder under the temp path, and each run overwrites the
    ''' file from the last one. CreateDirectory does nothing if the folder exists. A name with a
    ''' subfolder gets only the top folder created here, so the caller creates the subfolder itself.
    ''' </summary>
    Private Shared Function Temporal(nombre As String) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "quaranex_tests")
        Directory.CreateDirectory(dir)
        Return Path.Combine(dir, nombre)
    End Function

    ''' <summary>
    ''' A full save and open round trip. Values are set in every section, and after a New and an
    ''' Open each one must come back from the file alone.
    ''' </summary>
    <Fact>
    Public Sub GuardarYAbrirDevuelveCadaValorASuSitio()
        EnUI(Sub()
                 Dim f = Programa.principal
                 ' p is taken once and read again after New and Open, so the asserts expect those
                 ' two steps to refill this same project object rather than replace it.
                 Dim p = f.project
                 Nuevo(f)
                 ' The comment text spans two lines, yet it must come back intact from a
                 ' line-based file, as checked at the end.
                 p.setData("Sala", "N7", "Cliente", "Calle 1", "Ana", "2024", "linea1" & vbCrLf & "linea2")
                 p.speaker(2).setOn(True)
                 p.speaker(2).forma.setUbicacion_X(3.25)
                 p.speaker(2).setGain(-4.5)
                 p.speaker(2).setLayer(3)
                 p.mic(1).setOn(True)
                 p.mic(1).image.setUbicacion_Y(12.5)
                 p.plano(1).setOn(True)
                 p.plano(1).setNombre("Platea")
                 p.plano(1).setL(30.5)
                 p.getCrossover.setFreq_de_corte(150)
                 p.layer(3).setNombre("Torre")
                 p.layer(3).setOn(False)
                 p.layer(3).setColorR(200)
                 ' The line is put on layer "Paredes" so the assert on dibujo.linea(1).layer can
                 ' tell whether layer names survive.
                 p.dibujo.añade_linea(0, 0, 0, 10.5, 2, 0, "Paredes")
                 p.dibujo.setScale(2.5)
                 ' The mesh count is set by hand to match the one triangle placed in tr(1), which
                 ' the later assert reads back by index.
                 p.dibujo.mesh.numeroDeTriangulos = 1
                 p.dibujo.mesh.tr(1) = New Triangulos With {.layer = "Techo", .r = 10}
                 p.dibujo.mesh.tr(1).p(3).z = 4.5
                 p.lineArray(1).setOn(True)
                 p.lineArray(1).ubicacion.x = -6.5
                 ' A second line array is added so the reopened project must hold two of them.
                 p.crearNuevoLineArray()
                 p.lineArray(2).setOn(True)
                 p.lineArray(2).ubicacion.x = 6.5
                 p.lineArray(2).numeroDeCajas = 5
                 ' Box 5 is the last of the five set just above.
                 p.lineArray(2).caja(5).forma.inclinacionDeCajaLineArray = 4
                 p.lineArray(2).inclinacionBumper = -2.5
                 ' This global setting is saved with the project. It is changed to 50 before
                 ' opening, and 35 is expected back, so only the file can restore it.
                 Config.transparencyRatio_forAudiences = 35

                 Dim ruta = Temporal("ida_y_vuelta.quaranex")
                 Guarda(f, ruta)
                 ' The raw file text is kept so it can be compared, byte for byte, with what the
                 ' program writes again after reading it.
                 Dim guardado = File.ReadAllText(ruta)
                 ' A New between save and open clears the values, so every later assert reads what
                 ' the file brought back.
                 Nuevo(f)
                 Config.transparencyRatio_forAudiences = 50
                 Abre(f, ruta)

                 ' The reader ends by writing the project again: every section comes back as saved.
                 Assert.Equal(guardado, f.proyectoEnTexto.ToString)
                 Assert.Equal("linea1" & vbCrLf & "linea2", p.datos.projectComments)
                 Assert.Equal(3.25, p.speaker(2).forma.ubicacion.x)
                 Assert.Equal(3, p.speaker(2).getLayer)
                 Assert.Equal(12.5, p.mic(1).image.ubicacion.y)
                 Assert.Equal("Platea", p.plano(1).nombre)
                 Assert.False(p.layer(3).isOn)
                 Assert.Equal("Paredes", p.dibujo.linea(1).layer)
                 Assert.Equal(4.5, p.dibujo.mesh.tr(1).p(3).z)
                 Assert.Equal(2, p.numeroDeLineArrays)
                 Assert.Equal(5, p.lineArray(2).numeroDeCajas)
                 Assert.Equal(4.0, p.lineArray(2).caja(5).forma.inclinacionDeCajaLineArray)
                 Assert.Equal(35.0, Config.transparencyRatio_forAudiences)
                 ' After an open, the window title is the version, a dash and the opened path.
                 Assert.Equal(Config.version & " - " & ruta, f.Text)
             End Sub)
    End Sub

    ''' <summary>
    ''' After New, the line array panel points at line array 1 again, the general crossover is back
    ''' at 100 and solo is off. A second New asks nothing.
    ''' </summary>
    <Fact>
    Public Sub NuevoVuelveAlPrimerLineArrayYNoPreguntaSiNadaCambio()
        EnUI(Sub()
                 Dim f = Programa.principal
                 Nuevo(f)
                 f.project.crearNuevoLineArray()
                 ' The panel is pointed at line array 2 on purpose, so the next New has to move it
                 ' back.
                 Controles.c_linearray_inicial.lineArray = f.project.lineArray(2)
                 f.project.getCrossover.setFreq_de_corte(150)
                 f.project.speaker(1).setSolo(True)
                 Nuevo(f)
                 Assert.Same(f.project.lineArray(1), Controles.c_linearray_inicial.lineArray)
                 Assert.Equal(100.0, f.project.getCrossover.getFreq_de_corte)
                 Assert.False(f.project.speaker(1).getSolo)
                 ' A second New on the untouched new project asks nothing (a question would be
                 ' closed as Cancel and leave the project as it was).
                 f.proyecto_guardado_boolean = False
                 ' Avisos counts the message boxes the call shows and closes. Zero here means no
                 ' question was asked, even though the saved flag is False.
                 Assert.Equal(0, Avisos(Sub() Llama(f, "manejadorNewFile")))
             End Sub)
    End Sub

    ''' <summary>
    ''' An old-format file is read by the reader that its first line picks. Nothing from the current
    ''' project may remain in sections that the format lacks. An unknown tag or an empty file shows
    ''' one message and changes nothing.
    ''' </summary>
    <Fact>
    Public Sub UnArchivoDirect_004SeLeePorSuLectorYUnaEtiquetaDesconocidaSoloAvisa()
        EnUI(Sub()
                 Dim f = Programa.principal
                 Dim p = f.project
                 Nuevo(f)
                 ' The first entry is the format tag the dispatcher reads. The comment entry uses
                 ' the literal word "newline", which must come back as a CrLf, as checked below.
                 Dim l As New List(Of String) From {"Direct_004", "marca", "Datos Proyecto", "Sala", "N7", "Cliente", "Calle 1", "Ana", "2024", "linea1newlinelinea2"}
                 l.AddRange(Enumerable.Repeat("0", 20))
                 ' Numbers are written with a decimal comma; "2,5" must read back as 2.5, as the
                 ' speaker position assert shows.
                 l.AddRange({"SECCION", "speakers", "NUMERO DE SPEAKERS", "1", "True", "False", "True", "2,5", "1", "0", "0", "0", "15", "-3", "1,5", "OLB602", "False", "True", "120", "1", "2", "False", "2"})
                 l.AddRange(Enumerable.Repeat("0", 8))
                 l.AddRange({"SECCION", "mics", "NUMERO DE MICS", "1", "True", "4", "5,5", "1,2", "10", "20", "30"})
                 l.AddRange(Enumerable.Repeat("0", 7))
                 l.AddRange({"SECCION", "audiencias", "NUMERO DE AUDIENCIAS", "1", "True", "1", "2", "0", "Platea", "25,5", "0", "20", "18", "0", "200", "100", "50", "False", "2", "True"})
                 l.AddRange(Enumerable.Repeat("0", 4))
                 l.AddRange({"SECCION", "crossover_general", "150", "0", "3", "SECCION", "dibujo", "1", "0", "0", "0", "2", "0"})
                 l.AddRange(Enumerable.Repeat("0", 20))
                 l.AddRange({"0", "0", "0", "10,5", "2", "0", "SECCION", "LAYERS", "2", "Layer 1", "True", "0", "0", "0"})
                 l.AddRange(Enumerable.Repeat("0", 20))
                 l.AddRange({"Torre", "False", "200", "0", "0"})
                 l.AddRange(Enumerable.Repeat("0", 20))
                 l.AddRange({"SECCION", "TEXTURAS", "False", "", "0", "0", "0", "0", "20", "35"})
                 Dim ruta = Temporal("antiguo.quaranex")
                 ' Entries are joined with CrLf and a final CrLf, one value per line.
                 File.WriteAllText(ruta, String.Join(vbCrLf, l) & vbCrLf)
                 ' A second line array, shown in both the panel and the side view, and one
                 ' triangle are set up first, so the asserts can show that opening this format
                 ' clears them.
                 p.crearNuevoLineArray()
                 p.lineArray(2).setOn(True)
                 Controles.c_linearray_inicial.setLineArray(p.lineArray(2))
                 Controles.controlSideView.lineArrayExterno = p.lineArray(2)
                 p.dibujo.mesh.numeroDeTriangulos = 1
                 p.dibujo.mesh.tr(1) = New Triangulos
                 Abre(f, ruta)

                 ' The format has no line arrays and no triangles: none stay from before, and the
                 ' panel and the side view show line array 1.
                 Assert.Equal(1, p.numeroDeLineArrays)
                 Assert.Equal(0, p.dibujo.mesh.numeroDeTriangulos)
                 Assert.Same(p.lineArray(1), Controles.c_linearray_inicial.lineArray)
                 Assert.Same(p.lineArray(1), Controles.controlSideView.lineArrayExterno)

                 Assert.Equal(1, p.numeroDeSpeakers)
                 Assert.Equal(2.5, p.speaker(1).forma.ubicacion.x)
                 Assert.Equal(1.5, p.speaker(1).getDelay)
                 Assert.Equal("OLB602", p.speaker(1).modelo.getName)
                 Assert.Equal(120.0, p.speaker(1).local_crossover.getFreq_de_corte)
                 Assert.Equal(5.5, p.mic(1).image.ubicacion.y)
                 Assert.Equal(25.5, p.plano(1).L)
                 Assert.True(p.plano(1).isTransparente)
                 Assert.Equal(150.0, p.getCrossover.getFreq_de_corte)
                 Assert.Equal(10.5, p.dibujo.linea(1).vertice2.x)
                 Assert.Equal("Torre", p.layer(2).getNombre)
                 Assert.Equal("linea1" & vbCrLf & "linea2", p.datos.projectComments)

                 ' An unknown tag and an empty file each show exactly one message. Afterwards, the
                 ' speaker and the window title still show the project opened before.
                 Dim otro = Temporal("desconocido.quaranex")
                 File.WriteAllText(otro, "Direct_999" & vbCrLf & "SECCION" & vbCrLf)
                 Assert.Equal(1, Avisos(Sub() Abre(f, otro)))
                 File.WriteAllText(otro, "")
                 Assert.Equal(1, Avisos(Sub() Abre(f, otro)))
                 Assert.Equal(2.5, p.speaker(1).forma.ubicacion.x)
                 Assert.Equal(Config.version & " - " & ruta, f.Text)
             End Sub)
    End Sub

    ''' <summary>
    ''' A texture is saved with its image file next to the project. When the image exists it loads
    ''' with no message. When the image is gone, the reader warns but still reads what follows.
    ''' </summary>
    <Fact>
    Public Sub LaTexturaSeCargaConSuImagenYSiFaltaLoQueSigueSeLeeIgual()
        EnUI(Sub()
                 Dim f = Programa.principal
                 Dim p = f.project
                 Nuevo(f)
                 p.lineArray(1).setOn(True)
                 p.lineArray(1).ubicacion.x = -6.5
                 Config.transparencyRatio_forAudiences = 35
                 p.textura.texturaIsCargada = True
                 p.textura.textureFileName = "suelo.png"
                 p.textura.ubicacion.x = 2
                 p.textura.ancho = 30
                 ' The folder's name holds the file's name too.
                 Dim ruta = Temporal("con_textura.quaranex.d/con_textura.quaranex")
                 ' Temporal creates only the top folder, so the subfolder named in ruta is created
                 ' here.
                 Directory.CreateDirectory(Path.GetDirectoryName(ruta))
                 ' The image is written after the project is saved, so saving does not depend on
                 ' the image file existing.
                 Dim imagen = Temporal("con_textura.quaranex.d/suelo.png")
                 Guarda(f, ruta)
                 Using b As New Bitmap(40, 20)
                     b.Save(imagen, Imaging.ImageFormat.Png)
                 End Using

                 Nuevo(f)
                 ' The texture id is cleared so the NotEqual assert can only pass if loading
                 ' assigns a new one.
                 p.textura.id_textura = 0
                 Assert.Equal(0, Avisos(Sub() Abre(f, ruta)))
                 ' The 3D view is painted once before id_textura is checked.
                 f.contenedorOpenGlInicial.soundfield.Refresh()
                 Assert.True(p.textura.texturaIsCargada)
                 Assert.Equal(2.0, p.textura.ubicacion.x)
                 Assert.Equal(30.0, p.textura.ancho)
                 ' anchoBitmap must equal the 40-pixel width of the bitmap written above, not the
                 ' 30 set as ancho.
                 Assert.Equal(40.0, p.textura.anchoBitmap)
                 Assert.NotEqual(0, p.textura.id_textura)

                 File.Delete(imagen)
                 Nuevo(f)
                 Config.transparencyRatio_forAudiences = 50
                 ' With the image deleted, one or more messages are shown. The transparency and
                 ' line array values saved after the texture still come back, so reading does not
                 ' stop at the missing image.
                 Assert.True(Avisos(Sub() Abre(f, ruta)) >= 1)
                 Assert.False(p.textura.texturaIsCargada)
                 Assert.Equal(35.0, Config.transparencyRatio_forAudiences)
                 Assert.True(p.lineArray(1).isOn)
                 Assert.Equal(-6.5, p.lineArray(1).ubicacion.x)
             End Sub)
    End Sub
    <Fact>
    Public Sub UnProyectoConMasMicsQueFilasSeAbreConUnaFilaParaCadaMic()
        EnUI(Sub()
                 Dim f = Programa.principal
                 Nuevo(f)
                 ' IndexOf, starting at 1, finds the first empty slot in the mic row array, so
                 ' rows 1 to k-1 exist and k does not. The project is then allowed k mics, one
                 ' more than there are rows.
                 Dim k = Array.IndexOf(Controles.controlMics.c_mic, Nothing, 1)
                 f.project.setNumero_maximo_de_mics(k)
                 Dim ruta = Temporal("mas_mics.quaranex")
                 Guarda(f, ruta)
                 Nuevo(f)
                 Abre(f, ruta)
                 Assert.Equal(k, f.project.numeroDeMics)
                 ' After opening, row k must exist in both row arrays and show its own number.
                 Assert.Equal(CStr(k), Controles.controlMics.c_mic(k).jSet.Text)
                 Assert.Equal(CStr(k), Controles.c_mic(k).jSet.Text)
                 ' A final New leaves the shared main window with a default project for the tests
                 ' that follow.
                 Nuevo(f)
             End Sub)
    End Sub
End Class
