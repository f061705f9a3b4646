Imports System.Reflection

''' <summary>
''' The main menu's jobs, run as the menu runs them, and the rules under them.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Adds two line arrays through the menu, points the panel at the second-to-last, deletes it
    ''' through ToolStripMenuItem2, and checks that the list closes up: the count drops by one, the
    ''' former last array moves into its slot, and both the line-array panel and the side view now
    ''' hold that array.
    ''' </summary>
    <Fact>
    Public Sub NuevoLineArrayYBorrarElDelMedio()
        EnUI(Sub()
                 Dim f = Programa.principal
                 Dim p = f.project
                 f.NewLineArrayToolStripMenuItem.PerformClick()
                 f.NewLineArrayToolStripMenuItem.PerformClick()
                 ' n is taken after both additions, so lineArray(n) is the newest and lineArray(n
                 ' - 1) is the one added just before it.
                 Dim n = p.numeroDeLineArrays
                 Dim ultimo = p.lineArray(n)
                 Assert.Same(ultimo, Controles.c_linearray_inicial.lineArray)
                 Dim medio = p.lineArray(n - 1)
                 ' setLineArray makes the middle array the panel's current one; the count and
                 ' DoesNotContain checks show that the delete item removes whichever array the
                 ' panel holds.
                 Controles.c_linearray_inicial.setLineArray(medio)
                 f.ToolStripMenuItem2.PerformClick()
                 Assert.Equal(n - 1, p.numeroDeLineArrays)
                 Assert.DoesNotContain(medio, p.lineArray)
                 Assert.Same(ultimo, p.lineArray(n - 1))
                 Assert.Same(ultimo, Controles.c_linearray_inicial.lineArray)
                 Assert.Same(ultimo, Controles.controlSideView.lineArrayExterno)
                 ' The new one takes the count's name, which the last one already has; its place
                 ' in the list still picks it.
                 f.NewLineArrayToolStripMenuItem.PerformClick()
                 ' After the delete the count is n - 1, so this third addition lands at index n.
                 Dim nuevo = p.lineArray(n)
                 Assert.Equal(ultimo.nombre, nuevo.nombre)
                 Dim panel = Controles.c_linearray_inicial
                 ' Selecting n - 2 first and then n - 1 makes a real change of selection, so the
                 ' panel's handler runs. Combo index n - 1 is list entry n, which is the new array
                 ' even though it shares a name with the one before it.
                 panel.jName.SelectedIndex = n - 2
                 panel.jName.SelectedIndex = n - 1
                 Assert.Same(nuevo, panel.lineArray)
                 ' Each of the two deletes removes the array the panel holds at that moment. The
                 ' three additions and three deletions bring the count back to what it was before
                 ' the test.
                 f.ToolStripMenuItem2.PerformClick()
                 f.ToolStripMenuItem2.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub ConstruirEscalaSplYAtenuacionNoCambiaLaConfiguracion()
        ' Only constructing and disposing the two dialogs must leave all seven settings equal, so
        ' the forms' setup code writes nothing into Config.
        EnUI(Sub()
                 ' The lambda reads the seven settings again on every call, so comparing two of
                 ' its arrays element by element catches a change to any one of them.
                 Dim valores = Function() New Double() {Config.minimoSplParaColores, Config.rangoDinamicoParaListaDeColoresSPL,
                     Config.minimoSplParaBarras, Config.maximoSplParaBarras, Config.reduccionRelativa, Config.temperatura, Config.humedad}
                 Dim antes = valores()
                 Using escala As New Dialogo_BarraSPL, aire As New Dialogo_atenuacionAire
                     Assert.Equal(antes, valores())
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub BarraSplRangoYValoresPorDefecto()
        EnUI(Sub()
                 Programa.principal.SPLColorsToolStripMenuItem.PerformClick()
                 Dim d = Global.QUARANEX.My.MyProject.Forms.Dialogo_BarraSPL
                 d.rangoBarras.Value = 50
                 Assert.Equal(Config.minimoSplParaBarras + 50, Config.maximoSplParaBarras)
                 ' A range of 50 sets the maximum to the minimum + 50, but a range of 1 gives the
                 ' minimum + 3, so the bar limits never end up closer than 3 dB apart.
                 d.rangoBarras.Value = 1
                 Assert.Equal(Config.minimoSplParaBarras + 3, Config.maximoSplParaBarras)
                 ' Button1 puts both the bar maximum and the relative reduction back to their
                 ' default constants.
                 d.Button1.PerformClick()
                 Assert.Equal(Config.default_MaximoSplParaBarras, Config.maximoSplParaBarras)
                 Assert.Equal(Config.reduccionRelativaDEFAULT, Config.reduccionRelativa)
                 d.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub AtenuacionDelAireBajaLosAgudosALoLejos()
        ' ISO 9613-1 at 20 °C and 50 % humidity: about 4.7 dB per km at 1 kHz.
        Assert.InRange(CDbl(Calculador.atenuacion_por_aire(1000, 20, 50, 1000)), -5.0, -4.3)
        ' With the box unchecked, the fast path at 60 m adds 0 dB of air loss. Once it is checked,
        ' band 30 ends up more than 3 dB below band 10, and the checkbox takes effect without the
        ' dialog being closed.
        EnUI(Sub()
                 Programa.principal.AirAttenuationToolStripMenuItem.PerformClick()
                 Dim d = Global.QUARANEX.My.MyProject.Forms.Dialogo_atenuacionAire
                 Dim s = acceso.project.speaker(1)
                 Dim lejos As New punto3d(60, 0, 0)
                 d.jAirAttenuation.Checked = False
                 s.calcula_spl_3d_rapido(lejos, 30, False)
                 Assert.Equal(0.0, s.atenuacionDelAire)
                 d.jAirAttenuation.Checked = True
                 s.calcula_spl_3d_rapido(lejos, 30, False)
                 Dim agudos = s.atenuacionDelAire
                 s.calcula_spl_3d_rapido(lejos, 10, False)
                 Assert.True(agudos < s.atenuacionDelAire - 3)
                 ' Turning the switch back off keeps air loss out of the SPL figures of later
                 ' tests.
                 d.jAirAttenuation.Checked = False
                 d.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub SondasConPonderacionA()
        EnUI(Sub()
                 Programa.principal.ProbesToolStripMenuItem.PerformClick()
                 Dim d = Global.QUARANEX.My.MyProject.Forms.Dialogo_probes
                 ' Index 1 of the weighting list maps to the A-weighting bandwidth constant, and
                 ' both changes reach Config while the dialog is still open.
                 d.jPonderacion.SelectedIndex = 1
                 d.jMics.Checked = True
                 Assert.Equal(Constantes.ANCHO_BANDA_PONDERACION_A, Config.probeTipoDePonderacion)
                 Assert.True(Config.probeOnMics)
                 d.jPonderacion.SelectedIndex = 0
                 d.jMics.Checked = False
                 d.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub PreferenciasSeGuardanYSeLeenAlArrancar()
        EnUI(Sub()
                 Programa.principal.PreferencesToolStripMenuItem.PerformClick()
                 Dim d = Global.QUARANEX.My.MyProject.Forms.Dialogo_preferencias
                 ' The checkbox is flipped and then the in-memory flag is put back.
                 ' recuperarPreferencias can only return the flipped value if the change was
                 ' already saved when the checkbox changed.
                 Dim antes = Config.laserEnabled
                 d.jLasers.Checked = Not antes
                 Config.laserEnabled = antes
                 Config.recuperarPreferencias()
                 Assert.Equal(Not antes, Config.laserEnabled)
                 d.jLasers.Checked = antes
                 d.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub RespuestaDeFrecuenciaYProyecto()
        EnUI(Sub()
                 Dim f = Programa.principal
                 f.FrequencyResponseToolStripMenuItem.PerformClick()
                 ' The frequency-response window is found as the last open form whose first
                 ' control is a Respuesta_de_frecuencia, because PerformClick returns nothing to
                 ' hold on to.
                 Dim ventana = Application.OpenForms.Cast(Of Form).Last(Function(v) v.Controls.Count > 0 AndAlso TypeOf v.Controls(0) Is Respuesta_de_frecuencia)
                 Dim grafica = CType(ventana.Controls(0), Respuesta_de_frecuencia).canvas
                 Dim antes = grafica.Image
                 ' The assertion passes only if variacion_en_sistema puts a different Image object
                 ' into the graph's canvas.
                 Manejador.variacion_en_sistema()
                 Assert.NotSame(antes, grafica.Image)
                 ventana.Close()
                 ' A name set on the project data must appear in the dialog's name box as soon as
                 ' the menu opens it.
                 f.project.datos.projectName = "Teatro"
                 f.ProjectAndReportToolStripMenuItem.PerformClick()
                 Assert.Equal("Teatro", Global.QUARANEX.My.MyProject.Forms.Dialogo_Project.jName.Text)
                 Global.QUARANEX.My.MyProject.Forms.Dialogo_Project.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ImportaDibujoDeSketchupConMalla()
        ' The file holds one line from (0,0,0) to (2,0,0) on layer L1 and one mesh triangle on L1
        ' with colour 255, 0, 0. The test reads back the line end x = 2 and the red value of 255.
        Dim ruta = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(ruta, {"DIRECTFM100", "lines", "1", "0", "0", "0", "2", "0", "0", "L1",
                                     "mesh", "1", "0", "0", "0", "1", "0", "0", "0", "1", "0", "L1", "255", "0", "0"})
        EnUI(Sub()
                 Dim f = Programa.principal
                 ' ImportaModeloSketchup is non-public on the main form, so the test reaches it by
                 ' reflection and passes the file path as its only argument.
                 GetType(direct).GetMethod("ImportaModeloSketchup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {ruta})
                 Dim d = f.project.dibujo
                 Assert.Equal(1, d.numero_de_lineas)
                 Assert.Equal(2.0, d.linea(1).p2.x)
                 Assert.Equal(1, d.mesh.numeroDeTriangulos)
                 Assert.Equal(255.0, d.mesh.tr(1).r)
             End Sub)
        IO.File.Delete(ruta)
    End Sub
End Class
