Imports System.Reflection

''' <summary>
''' The line-array panel, the side view and the tool dialogs, driven through the controls and
''' handlers the program joins them to.
''' </summary>
Public Class LineArrayYDialogosTests

    ''' <summary>
    ''' Lets the main window repaint what a closed dialog uncovered, so no paint is still running
    ''' on the UI thread when the test process ends.
    ''' </summary>
    Private Shared Sub Reposa()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    <Fact>
    Public Sub LaAberturaDeUnaCajaInclinaYMueveLasDeAbajo()
        EnUI(Sub()
                 Dim panel = Controles.c_linearray_inicial
                 Dim l = panel.lineArray
                 l.actualizarPuntos()
                 Dim caja2 As New punto3d, caja8 As New punto3d
                 caja2.setPoint3d(l.caja(2).forma.ubicacion)
                 caja8.setPoint3d(l.caja(8).forma.ubicacion)
                 Dim combo = panel.rotacionCaja(3)
                 Dim indice As Integer = combo.Items.Count - 1
                 Dim abertura As Double = combo.Items(indice)
                 Try
                     combo.SelectedIndex = indice
                     Assert.Equal(abertura, l.caja(3).forma.inclinacionDeCajaLineArray)
                     Assert.Equal(caja2.z, l.caja(2).forma.ubicacion.z, 9)
                     Assert.Equal(l.caja(2).forma.getRotacion_y + abertura, l.caja(3).forma.getRotacion_y, 9)
                     Assert.Equal(l.caja(3).forma.getRotacion_y, l.caja(8).forma.getRotacion_y, 9)
                     Assert.NotEqual(caja8.x, l.caja(8).forma.ubicacion.x, 3)
                 Finally
                     combo.SelectedIndex = combo.Items.IndexOf(0.0)
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub LaRotacionEscritaSigueAlRefrescarElPanel()
        EnUI(Sub()
                 Dim panel = Controles.c_linearray_inicial
                 Try
                     panel.jRotacion.Value = 15
                     Assert.Equal(-15.0, panel.lineArray.rotacionBumper)
                     panel.actualizarControles()
                     Assert.Equal(15D, panel.jRotacion.Value)
                 Finally
                     panel.jRotacion.Value = 0
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' A box or sub count past the bumper's weight limit warns once and comes back to the most
    ''' that the bumper holds, also when that is more than one box or sub fewer.
    ''' </summary>
    <Fact>
    Public Sub UnaCuentaPasadaDePesoVuelveALoQueElBumperAguanta()
        EnUI(Sub()
                 Dim panel = Controles.c_linearray_inicial
                 Dim l = panel.lineArray
                 Dim cajas As Integer = l.numeroDeCajas
                 Dim maximo As Double = l.caja(1).modelo.pesoMaximo_lineArray
                 Try
                     panel.jNumeroDeSubs.Value = 2
                     Assert.Equal(1, Avisos(Sub() panel.jNumeroDeCajas.Value = l.numeroMaximoDeCajas))
                     Assert.InRange(CDbl(l.getPesoTotalBumper), maximo - CDbl(l.caja(1).modelo.getPesoKg), maximo)
                     panel.jNumeroDeSubs.Value = 0
                     panel.jNumeroDeCajas.Value = l.numeroMaximoDeCajas - 1
                     Assert.Equal(1, Avisos(Sub() panel.jNumeroDeSubs.Value = 2))
                     Assert.Equal(0, l.numeroDeSubs)
                 Finally
                     panel.jNumeroDeSubs.Value = 0
                     panel.jNumeroDeCajas.Value = cajas
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' Generate paints each point with the colour of the side view's SPL there; in front of the
    ''' array it is louder than behind it.
    ''' </summary>
    <Fact>
    Public Sub LaVistaLateralPintaElSplDeCadaPunto()
        EnUI(Sub()
                 Dim panel = Controles.c_linearray_inicial
                 Dim vista = Controles.controlSideView
                 Dim f = Programa.principal
                 f.tabControles.SelectedTab = f.tabSideView
                 panel.jEstado.Checked = True
                 Try
                     vista.Button1.PerformClick()
                     Dim spl As MethodInfo = GetType(SideView).GetMethod("calcula_spl_en3", BindingFlags.NonPublic Or BindingFlags.Instance)
                     Dim splEn = Function(px As Integer, py As Integer) As Double
                                     Dim p As New punto3d(vista.xDePixelAReal(px), 0, vista.yDePixelAReal(py))
                                     Return spl.Invoke(vista, New Object() {p, vista.soundfield.frecuencia_f1, vista.soundfield.fase_activada, vista.soundfield.ancho_de_banda})
                                 End Function
                     Dim yArray As Integer = vista.yDeRealAPixel(panel.lineArray.ubicacion.z)
                     Dim y As Integer = yArray - yArray Mod 4 + 4
                     Dim xLejos As Integer = (vista.xDeRealAPixel(10) \ 4) * 4 + 1
                     Dim xDelante As Integer = (vista.xDeRealAPixel(5) \ 4) * 4 + 1
                     Dim xDetras As Integer = (vista.xDeRealAPixel(-5) \ 4) * 4 + 1
                     Dim imagen As Bitmap = vista.PictureBox1.Image
                     Dim esperado As Color = Colores_de_spl.get_color_from_spl(splEn(xLejos, y))
                     Assert.Equal(esperado.ToArgb, imagen.GetPixel(xLejos, y).ToArgb)
                     Assert.True(splEn(xDelante, y) > splEn(xDetras, y) + 6)
                 Finally
                     panel.jEstado.Checked = False
                     f.tabControles.SelectedTab = f.Speakers_tab
                     Reposa()
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' Group rotation and group inclination move the selection as one rigid body about its
    ''' centre: the centre stays, the spacing stays, and each box keeps its aim relative to the
    ''' other.
    ''' </summary>
    <Fact>
    Public Sub ElGrupoGiraEInclinaComoUnSoloCuerpoAlrededorDeSuCentro()
        EnUI(Sub()
                 Dim p = acceso.project
                 Dim a = p.speaker(99), b = p.speaker(100)
                 Dim modelo As Model = a.getModel
                 Try
                     a.forma.setUbicacion(1, 2, 3) : b.forma.setUbicacion(2, 2, 3)
                     a.forma.setRotacion_z(30) : b.forma.setRotacion_z(30)
                     a.actualizar_wireframe() : b.actualizar_wireframe()
                     a.setSelected(True) : b.setSelected(True)
                     Dim apunta = Function(s As Speakers) As Double
                                      Dim v As punto3d = s.forma.p_vector_laser
                                      Return v.x * (b.forma.ubicacion.x - a.forma.ubicacion.x) + v.y * (b.forma.ubicacion.y - a.forma.ubicacion.y) + v.z * (b.forma.ubicacion.z - a.forma.ubicacion.z)
                                  End Function
                     Dim antes As Double = apunta(a)

                     FuncionesGlobales.muestraDoToSelected()
                     Dim d = QUARANEX.My.MyProject.Forms.Dialogo_doToSelected
                     d.Button19.PerformClick()
                     d.Button20.PerformClick()

                     Assert.Equal(1.5, (a.forma.ubicacion.x + b.forma.ubicacion.x) / 2, 9)
                     Assert.Equal(2, (a.forma.ubicacion.y + b.forma.ubicacion.y) / 2, 9)
                     Assert.Equal(3, (a.forma.ubicacion.z + b.forma.ubicacion.z) / 2, 9)
                     Assert.Equal(1, Calculador.distancia_3d(a.forma.ubicacion, b.forma.ubicacion), 9)
                     Assert.Equal(35, a.forma.getRotacion_z, 6)
                     Assert.NotEqual(3, a.forma.ubicacion.z, 3)
                     Assert.Equal(antes, apunta(a), 6)
                     Assert.Equal(antes, apunta(b), 6)
                 Finally
                     a.resetSpeaker() : b.resetSpeaker()
                     a.setModelo(modelo) : b.setModelo(modelo)
                     QUARANEX.My.MyProject.Forms.Dialogo_doToSelected.Close()
                     Reposa()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub DosVecesDoToSelectedNoRepiteLasCapas()
        EnUI(Sub()
                 FuncionesGlobales.muestraDoToSelected()
                 FuncionesGlobales.muestraDoToSelected()
                 Dim d = QUARANEX.My.MyProject.Forms.Dialogo_doToSelected
                 Assert.Equal(acceso.project.numeroDeLayers, d.jLayers.Items.Count)
                 ' Copy takes every selected speaker, more than fifty among them.
                 acceso.project.selectAllSpeakers(True)
                 Try
                     d.Button7.PerformClick()
                     Assert.Equal(acceso.project.numeroDeSpeakers, acceso.project.numeroDeSpeakersCopiados)
                 Finally
                     acceso.project.selectAllSpeakers(False)
                     acceso.project.numeroDeSpeakersCopiados = 0
                     d.Close()
                     Reposa()
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' With the global crossover moved to 1 kHz, a speaker that uses it loses the Linkwitz-Riley
    ''' -6 dB of the cut at 1 kHz, both in the 3D view's grid and in the slow path.
    ''' </summary>
    <Fact>
    Public Sub ElCrossoverGlobalQuitaSeisDbEnSuFrecuenciaDeCorte()
        EnUI(Sub()
                 Dim s = acceso.project.speaker(100)
                 Dim modelo As Model = s.getModel
                 Dim cruce = acceso.project.getCrossover
                 Dim frecuenciaAntes As Double = cruce.getFreq_de_corte
                 Dim punto As New punto3d(5, 0, 0)
                 Dim banda As Integer = Constantes.get_numero_de_frecuencia_iso(1000)
                 Dim niveles = Function() As Double()
                                   s.calcula_constantes_para_generador(False)
                                   s.calcula_spl_3d_rapido(punto, banda, False)
                                   Dim rapido As Double = 10 * Math.Log10(s.amplitud)
                                   s.calcula_spl_3d_lento(punto, 1000)
                                   Return {rapido, 20 * Math.Log10(s.amplitud)}
                               End Function
                 Config.controles_deshabilitados = True
                 Dim dialogo = QUARANEX.My.MyProject.Forms.Dialogo_globalCrossover
                 Config.controles_deshabilitados = False
                 Try
                     ' New switches every speaker's crossover on; this one starts without it.
                     s.set_crossover_On(False)
                     Dim sinCrossover = niveles()
                     s.set_crossover_On(True)
                     s.setUseGlobalCrossover(True)
                     dialogo.NumericUpDown520.Value = 1000
                     Dim conCrossover = niveles()
                     Assert.Equal(1000, cruce.getFreq_de_corte)
                     Assert.Equal(-6.02, conCrossover(0) - sinCrossover(0), 2)
                     Assert.Equal(-6.02, conCrossover(1) - sinCrossover(1), 2)
                 Finally
                     dialogo.NumericUpDown520.Value = frecuenciaAntes
                     s.resetSpeaker()
                     s.setModelo(modelo)
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' The wireframe editor, opened from its menu item, scales the imported drawing and then
    ''' moves it; Cancel puts the drawing back as it was, also in what Save writes.
    ''' </summary>
    <Fact>
    Public Sub ElEditorDeWireframeEscalaElDibujoYCancelarLoDevuelve()
        EnUI(Sub()
                 Dim f = Programa.principal
                 Dim dibujo = acceso.project.dibujo
                 dibujo.resetDrawing()
                 dibujo.añade_linea(0, 0, 0, 1, 2, 3)
                 dibujo.actualizarPuntos()
                 f.WireframeEditorToolStripMenuItem.PerformClick()
                 Dim editor = QUARANEX.My.MyProject.Forms.dialogo_ModificadorDeWireframe
                 editor.jEscala.Value = 2
                 editor.jXdelta.Value = 1
                 Assert.Equal(3, dibujo.linea(1).vertice2.x, 9)
                 Assert.Equal(4, dibujo.linea(1).vertice2.y, 9)
                 Assert.Equal(6, dibujo.linea(1).p2.z, 9)
                 ' Calculate with nothing measured leaves the scale, and a ratio past the scale's
                 ' range takes its end.
                 editor.jMeasured.Value = 0
                 editor.Button3.PerformClick()
                 Assert.Equal(2D, editor.jEscala.Value)
                 editor.jMeasured.Value = 0.01D
                 editor.jRequired.Value = 1000
                 editor.Button3.PerformClick()
                 Assert.Equal(editor.jEscala.Maximum, editor.jEscala.Value)
                 editor.Button2.PerformClick()
                 Assert.Equal(1, dibujo.linea(1).vertice2.x, 9)
                 Assert.Equal(3, dibujo.linea(1).vertice2.z, 9)
                 Assert.Equal(2, dibujo.linea(1).p2.y, 9)
                 Reposa()
             End Sub)
    End Sub

    ''' <summary>
    ''' The utility's ideal pattern from an empty front value says so and leaves model 1's pattern
    ''' as it was.
    ''' </summary>
    <Fact>
    Public Sub UnPatronIdealSinPasoDejaElModeloUnoComoEstaba()
        EnUI(Sub()
                 Dim u = QUARANEX.My.MyProject.Forms.UTILITARIO
                 Dim patron = Models.speakerModel(1).patron
                 Dim copia = CType(patron.Clone(), Double(,,))
                 Dim texto As String = u.TextBox5.Text
                 Try
                     u.TextBox5.Text = ""
                     Assert.Equal(1, Avisos(Sub() GetType(UTILITARIO).GetMethod("Button8_Click", BindingFlags.NonPublic Or BindingFlags.Instance) _
                                              .Invoke(u, New Object() {Nothing, EventArgs.Empty})))
                     Assert.True(copia.Cast(Of Double).SequenceEqual(patron.Cast(Of Double)))
                 Finally
                     u.TextBox5.Text = texto
                     Array.Copy(copia, patron, copia.Length)
                 End Try
             End Sub)
    End Sub
End Class
