Imports System.Reflection

''' <summary>
''' The 3D sound-field view: the SPL that the view paints, its modes and the data the modes keep.
''' </summary>
Public Class Vista3dTests

    ''' <summary>
    ''' Each call reaches the main window through Programa.principal, which starts the program on
    ''' its first use.
    ''' </summary>
    Private Shared Function Vista() As SoundField_Open_Gl
        Return Programa.principal.contenedorOpenGlInicial.soundfield
    End Function

    ''' <summary>
    ''' Calls the view's private KeyDown handler directly, with the view as sender, so no real key
    ''' message is involved.
    ''' </summary>
    Private Shared Sub Tecla(sf As SoundField_Open_Gl, k As Keys)
        GetType(SoundField_Open_Gl).GetMethod("SoundField_Open_Gl_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(sf, New Object() {sf, New KeyEventArgs(k)})
    End Sub

    ''' <summary>
    ''' Level of one speaker at a point, in dB, as the view's fast path gives it (phase on).
    ''' </summary>
    Private Shared Function Nivel(s As Speakers, p As punto3d) As Double
        ' With phase on, amplitud is taken as a pressure, hence the 20·log10. With phase off, as
        ' at the other call sites, the tests take it as a power and use 10·log10.
        s.calcula_constantes_para_generador(True)
        s.calcula_spl_3d_rapido(p, 18, True)
        Return 20 * Math.Log10(s.amplitud)
    End Function

    ''' <summary>
    ''' One speaker's level follows its gain, the inverse distance law, its polar pattern and, when
    ''' enabled, air attenuation.
    ''' </summary>
    <Fact>
    Public Sub SplDeUnSpeakerSigueDistanciaGananciaPatronYAire()
        EnUI(Sub()
                 Dim s As New Speakers(1)
                 s.setModelo(Models.getModelByName("OLB602"))
                 s.forma.setUbicacion(0, 0, 0)
                 s.actualizar_wireframe()
                 ' The gain of -6 appears as the -6 term in the expected on-axis level.
                 s.setGain(-6)
                 Dim m As Model = s.modelo
                 ' On axis at 10 m, 1 kHz (band 18): maxSpl + gain + band reduction + pattern - 20 dB.
                 Dim enEje As Double = Nivel(s, New punto3d(10, 0, 0))
                 ' The -20 is 20·log10(10) for 10 m. For example, a maxSpl of 120 with zero band
                 ' reduction and zero pattern would give 120 - 6 - 20 = 94. The match must hold to
                 ' 2 decimals.
                 Assert.Equal(m.getMaxSpl() - 6 + m.reduccion_frecuencia(18) + m.patron(18, 0, 0) - 20, enEje, 2)
                 ' Doubling the distance from 10 m to 20 m drops the level by 20·log10(2) ≈ 6.02
                 ' dB.
                 Assert.Equal(enEje - 6.02, Nivel(s, New punto3d(20, 0, 0)), 2)
                 ' 90 degrees off axis reads the pattern at yaw index 18.
                 Assert.Equal(m.patron(18, 0, 18) - m.patron(18, 0, 0), Nivel(s, New punto3d(0, 10, 0)) - enEje, 1)
                 ' The global air setting is kept and put back in Finally, so later tests see it
                 ' unchanged.
                 Dim conAire As Boolean = Config.atenuacionDelAire
                 Try
                     Config.atenuacionDelAire = True
                     ' The air loss over 10 m at 1000 Hz, at the configured temperature and
                     ' humidity, is a negative dB value that adds straight onto the on-axis level.
                     Dim aire As Double = Calculador.atenuacion_por_aire(1000, Config.temperatura, Config.humedad, 10)
                     Assert.True(aire < 0)
                     Assert.Equal(enEje + aire, Nivel(s, New punto3d(10, 0, 0)), 3)
                 Finally
                     Config.atenuacionDelAire = conAire
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' Each cell of an active audience's mesh gets the colour index for the level that the fast
    ''' path gives at the cell's centre.
    ''' </summary>
    <Fact>
    Public Sub CalculaCampoSonoroColoreaLaMallaDeCadaAudienciaEncendida()
        EnUI(Sub()
                 Dim sf = Vista()
                 ' The view's phase, band and frequency are saved here and restored in Finally.
                 Dim fase As Boolean = sf.fase_activada, banda As Integer = sf.ancho_de_banda, f As Double = sf.frecuencia_f1
                 ' A separate Projecto is used, so the main project's speakers and audiences play
                 ' no part.
                 Dim p As New Projecto
                 Try
                     p.speaker(1).setOn(True)
                     p.speaker(1).forma.setUbicacion(0, 0, 2)
                     p.speaker(1).actualizar_wireframe()
                     p.plano(1).setOn(True)
                     p.plano(1).setUbicacionXYZ(2, 0, 0)
                     p.plano(1).actualizar_puntos()
                     sf.recibe_projecto(p)
                     sf.fase_activada = False
                     ' Third-octave at 1000 Hz matches band 18, which the check loop passes to the
                     ' fast path.
                     sf.ancho_de_banda = Constantes.ANCHO_BANDA_TERCIO_OCTAVA
                     sf.frecuencia_f1 = 1000
                     sf.Calcula_campo_sonoro()

                     ' cuadriculas is private and holds one 2D array of colour indices for each
                     ' audience, so index 1 is audience 1.
                     Dim cuadriculas = CType(GetType(SoundField_Open_Gl).GetField("cuadriculas", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(sf), Integer()(,))
                     Dim malla = p.plano(1).malla
                     ' The grid's upper bound in its first dimension equals numero_de_x.
                     Assert.Equal(malla.numero_de_x, cuadriculas(1).GetUpperBound(0))
                     Dim distintos As New HashSet(Of Integer)
                     ' Cells run from 1 to numero_de_x - 1 and numero_de_y - 1, the same range the
                     ' view's grid is checked over.
                     For w = 1 To malla.numero_de_x - 1
                         For z = 1 To malla.numero_de_y - 1
                             p.speaker(1).calcula_constantes_para_generador(False)
                             p.speaker(1).calcula_spl_3d_rapido(malla.cuadrilatero(w, z).punto_central, 18, False)
                             ' Phase is off, so amplitud is a power here: 10·log10 plus the
                             ' signal-type reduction gives the level that selects the colour.
                             Dim spl As Double = 10 * Math.Log10(p.speaker(1).amplitud) + Config.reduccionPorSignalType
                             Assert.Equal(CInt(Colores_de_spl.get_indice_de_color_from_spl(spl)), cuadriculas(1)(w, z))
                             distintos.Add(cuadriculas(1)(w, z))
                         Next
                     Next
                     ' More than one distinct index shows that the field is not uniform and that
                     ' each cell really follows its own level.
                     Assert.True(distintos.Count > 1)
                 Finally
                     ' The view and the shared Speakers.project still point at the test project,
                     ' so both are set back to the main project.
                     sf.recibe_projecto(acceso.project)
                     Speakers.project = acceso.project
                     sf.fase_activada = fase : sf.ancho_de_banda = banda : sf.frecuencia_f1 = f
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' In floor-point mode, Enter puts the next free speaker and M puts a new mic at the candidate
    ''' point, and their rows in the tabs show the new positions.
    ''' </summary>
    <Fact>
    Public Sub EnModoPuntoDePisoEnterPoneUnSpeakerYMUnMicQueLasPestañasMuestran()
        EnUI(Sub()
                 Dim sf = Vista()
                 Dim pr = acceso.project
                 Dim spk As Integer = pr.determinaSiguienteSpeakerDisponible()
                 ' Mics already on are recorded first, so the newly placed one can be found
                 ' afterwards by elimination.
                 Dim encendidos = Enumerable.Range(1, pr.numeroDeMics).Where(Function(i) pr.mic(i).isOn).ToList()
                 Dim mic As Integer = 0
                 Try
                     sf.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO)
                     ' The candidate point is set directly instead of being picked with the mouse.
                     datosModoPuntoPiso.pCandidato.setXYZ(7.5, -3.25, 0)
                     Tecla(sf, Keys.Enter)
                     Assert.True(pr.speaker(spk).isOn)
                     Assert.Equal(7.5, pr.speaker(spk).forma.getUbicacionX())
                     Assert.Equal(-3.25, pr.speaker(spk).forma.getUbicacionY())
                     ' The row's X field is in display units; multiplying it by
                     ' Config.unidad_de_medida gives the model value, checked to 2 decimals.
                     Assert.Equal(7.5, CDbl(Controles.controlSpeakers.c_speaker(spk).jX.Value) * Config.unidad_de_medida, 2)

                     Tecla(sf, Keys.M)
                     ' The new mic is the first one that is on now but was not on before.
                     mic = Enumerable.Range(1, pr.numeroDeMics).First(Function(i) pr.mic(i).isOn And Not encendidos.Contains(i))
                     Assert.Equal(-3.25, pr.mic(mic).image.ubicacion.y)
                     Assert.True(Controles.controlMics.c_mic(mic).jOn.Checked)
                     Assert.Equal(-3.25, CDbl(Controles.controlMics.c_mic(mic).jY.Value) * Config.unidad_de_medida, 2)
                 Finally
                     ' Cleanup turns off the speaker and any mic that was placed, moves them to
                     ' fixed spots and refreshes both tab rows.
                     sf.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
                     pr.speaker(spk).setOn(False)
                     pr.speaker(spk).forma.setUbicacion(0, 0, 0)
                     pr.speaker(spk).actualizar_wireframe()
                     If mic > 0 Then
                         pr.mic(mic).setOn(False)
                         pr.mic(mic).image.setUbicacionXYZ(10, 0, 0)
                     End If
                     Controles.actualiza_controles_speaker()
                     Controles.actualiza_controles_mics()
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' Pure data, so it runs off the UI thread. The audience's near edge joins the first two
    ''' points, and the third point sets the far edge.
    ''' </summary>
    <Fact>
    Public Sub LaAudienciaDeTresPuntosTieneSuBordeCercanoEnLosDosPrimerosYLlegaAlTercero()
        datosModoAudiencia.resetP1P2P3()
        datosModoAudiencia.recibe_punto(New punto3d(4, 3, 1))
        datosModoAudiencia.recibe_punto(New punto3d(4, -3, 1))
        ' A third point on the line of the first two gives no plane and is ignored.
        Assert.False(datosModoAudiencia.is3erPuntoValido(New punto3d(4, 10, 1)))
        ' The collinear point is rejected, so the audience still has only two points and is not
        ' ready.
        datosModoAudiencia.recibe_punto(New punto3d(4, 10, 1))
        Assert.False(datosModoAudiencia.isAudienciaLista())

        Dim tercero As New punto3d(12, 5, 3)
        datosModoAudiencia.recibe_punto(tercero)
        Assert.True(datosModoAudiencia.isAudienciaLista())
        Dim a = datosModoAudiencia.getAudiencia(tercero)
        ' The location is the midpoint of (4,3,1) and (4,-3,1), which is (4,0,1).
        Assert.Equal(4, a.ubicacion.x, 6) : Assert.Equal(0, a.ubicacion.y, 6) : Assert.Equal(1, a.ubicacion.z, 6)
        ' Both widths are 6, the distance between the first two points.
        Assert.Equal(6, a.ancho1, 6) : Assert.Equal(6, a.ancho2, 6)
        ' Rotation 0, because the third point lies ahead along +x from the near edge.
        Assert.Equal(0, a.getRotacion(), 6)
        ' L counts the run along x (12 - 4 = 8) and the rise (3 - 1 = 2). The third point's y of 5
        ' does not enter it.
        Assert.Equal(Math.Sqrt(8 * 8 + 2 * 2), a.L, 6)
        ' The near edge runs between the first two points and the far edge reaches the third point's run and height.
        Assert.Equal(4, a.p(5).x, 6) : Assert.Equal(3, Math.Abs(a.p(5).y), 6)
        Assert.Equal(12, a.p(4).x, 6) : Assert.Equal(3, a.p(4).z, 6)
        ' The shared three-point state is cleared for other tests.
        datosModoAudiencia.resetP1P2P3()
    End Sub

    <Fact>
    Public Sub LaDistanciaMedidaEsLaDeLosDosUltimosPuntosDePiso()
        datosModoPuntoPiso.reset()
        datosModoPuntoPiso.pCandidato.setXYZ(1, 2, 0)
        datosModoPuntoPiso.guardaCandidatoEnMemoria()
        ' After only one stored point there is no pair yet, so the distance stays 0.
        Assert.Equal(0, datosModoPuntoPiso.ultimaDistanciaMedida)
        datosModoPuntoPiso.pCandidato.setXYZ(4, 6, 0)
        datosModoPuntoPiso.guardaCandidatoEnMemoria()
        ' From (1,2) to (4,6): dx 3 and dy 4 give 5.
        Assert.Equal(5, datosModoPuntoPiso.ultimaDistanciaMedida, 9)
        ' The stored point is a copy: moving the candidate leaves it alone.
        datosModoPuntoPiso.pCandidato.setXYZ(9, 9, 9)
        Assert.Equal(4, datosModoPuntoPiso.pMemoria.x)
        datosModoPuntoPiso.reset()
        ' reset also clears the last distance back to 0.
        Assert.Equal(0, datosModoPuntoPiso.ultimaDistanciaMedida)
    End Sub

    <Fact>
    Public Sub ElPlanoDeAudienciaTieneSusEsquinasNormalYPertenencia()
        ' With rotation 90 the heading is +y, so the widths run along x and the length runs along
        ' y and z.
        Dim a As New Superficie_de_audiencia
        a.setUbicacionXYZ(1, 2, 0.5)
        a.setL(10) : a.setAncho1(4) : a.setAncho2(8)
        a.setRotacion(90) : a.setAlfa(30)
        a.actualizar_puntos()
        Dim c30 As Double = Math.Cos(Math.PI / 6), s30 As Double = 0.5
        ' Near edge ±2 across the heading (+y), far edge ±4 at 10·cos30 ahead and 10·sin30 up.
        Assert.Equal(-1, a.p(5).x, 6) : Assert.Equal(2, a.p(5).y, 6) : Assert.Equal(0.5, a.p(5).z, 6)
        Assert.Equal(3, a.p(3).x, 6) : Assert.Equal(2, a.p(3).y, 6)
        ' p(6) and p(4) sit at 1 ∓ 4, with y and z advanced by the 10-long slope at 30 degrees.
        Assert.Equal(-3, a.p(6).x, 6) : Assert.Equal(2 + 10 * c30, a.p(6).y, 6) : Assert.Equal(0.5 + 10 * s30, a.p(6).z, 6)
        Assert.Equal(5, a.p(4).x, 6) : Assert.Equal(2 + 10 * c30, a.p(4).y, 6)
        ' The normal tilts back against the heading by the slope: (0, -sin30, cos30).
        Assert.Equal(0, a.vector_normal.x, 6) : Assert.Equal(-s30, a.vector_normal.y, 6) : Assert.Equal(c30, a.vector_normal.z, 6)
        ' B is the x coefficient and A the y coefficient, as the shadow and laser code read them.
        For Each i In New Integer() {3, 4, 5, 6}
            ' Every corner satisfies the plane equation to 6 decimals.
            Assert.Equal(0, a.B * a.p(i).x + a.A * a.p(i).y + a.C * a.p(i).z + a.D, 6)
        Next

        ' mezcla is linear interpolation from u toward v, with t outside 0 to 1 going past the
        ' ends.
        Dim mezcla = Function(u As punto3d, v As punto3d, t As Double) New punto3d(u.x + (v.x - u.x) * t, u.y + (v.y - u.y) * t, u.z + (v.z - u.z) * t)
        Assert.True(a.pertenece(a.getPuntoCentral()))
        Assert.True(a.pertenece(mezcla(a.p(3), a.p(5), 0.05)))
        ' Going 5% past p(3) from p(5) leaves the surface sideways.
        Assert.False(a.pertenece(mezcla(a.p(5), a.p(3), 1.05)))
        ' Going 5% past p(4) from p(3) leaves it beyond the far edge.
        Assert.False(a.pertenece(mezcla(a.p(3), a.p(4), 1.05)))
        ' Halfway along, the width is between the two edges: 3 each side.
        Dim medio = mezcla(mezcla(a.p(5), a.p(6), 0.5), mezcla(a.p(3), a.p(4), 0.5), 0.5)
        ' Halfway, the half-width is (2 + 4) / 2 = 3 along x: 2.9 is inside and 3.1 is outside.
        Assert.True(a.pertenece(New punto3d(medio.x + 2.9, medio.y, medio.z)))
        Assert.False(a.pertenece(New punto3d(medio.x + 3.1, medio.y, medio.z)))
    End Sub

    <Fact>
    Public Sub MoverElOrigenMueveTambienElLineArray()
        EnUI(Sub()
                 Dim p As New Projecto
                 Try
                     p.lineArray(1).setOn(True)
                     p.lineArray(1).ubicacion.setXYZ(0, 0, 5)
                     p.lineArray(1).actualizarPuntos()
                     p.plano(1).setOn(True)
                     p.plano(1).actualizar_puntos()
                     Dim caja As Double = p.lineArray(1).caja(1).forma.getUbicacionX()
                     ' Moving the origin to (2,3,1) shifts every position by (-2,-3,-1). The
                     ' audience goes from 0 to -2 in x, and the line array from (0,0,5) to
                     ' (-2,-3,4).
                     p.moveOriginTo(2, 3, 1)
                     Assert.Equal(-2, p.plano(1).ubicacion.x)
                     Assert.Equal(-2, p.lineArray(1).ubicacion.x) : Assert.Equal(-3, p.lineArray(1).ubicacion.y) : Assert.Equal(4, p.lineArray(1).ubicacion.z)
                     ' The box moves with its array instead of keeping its old x.
                     Assert.Equal(caja - 2, p.lineArray(1).caja(1).forma.getUbicacionX(), 6)
                 Finally
                     ' The test project has left Speakers.project pointing at it, so it is set
                     ' back to the main project.
                     Speakers.project = acceso.project
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub LocalizarUnMicLlevaLaCamaraAlMomento()
        EnUI(Sub()
                 ' The camera is that of the last busy 3D window; its position, its target and the
                 ' mic are saved and restored in Finally.
                 Dim camara = Manejador.ultimaVentana3dOcupada.camara
                 Dim mic = acceso.project.mic(1)
                 Dim antes As New punto3d, objetivo As New punto3d, lugar As New punto3d
                 antes.setPoint3d(mic.image.ubicacion)
                 objetivo.setPoint3d(camara.getObjetivo)
                 lugar.setPoint3d(camara.getUbicacion)
                 Dim f = Programa.principal
                 Try
                     ' The Mics tab is selected before pressing Locate on the mic's row.
                     f.tabControles.SelectedTab = f.Mics_tab
                     mic.image.setUbicacionXYZ(3, 4, 0)
                     Controles.controlMics.c_mic(1).jBotonLocate.PerformClick()
                     ' 10 m out along the mic's direction from the origin and 5 m up, aiming at it.
                     Assert.Equal(9, camara.getUbicacion.x, 6) : Assert.Equal(12, camara.getUbicacion.y, 6) : Assert.Equal(5, camara.getUbicacion.z, 6)
                     Assert.Equal(3, camara.getObjetivo.x, 6) : Assert.Equal(4, camara.getObjetivo.y, 6)
                     ' Tilting keeps the camera on its orbit round that target, also from the
                     ' other side of the origin.
                     camara.setUbicacionXYZ(-1, 4, 5)
                     camara.rotar_camara_verticalmente(20)
                     ' From (-1,4,5) to the target (3,4,0) is √(4² + 5²) = √41, and tilting by 20
                     ' must keep that distance.
                     Assert.Equal(Math.Sqrt(41), Calculador.distancia_3d(camara.getUbicacion, camara.getObjetivo), 6)
                 Finally
                     ' Cleanup leaves the Speakers tab selected and puts the mic and camera back.
                     f.tabControles.SelectedTab = f.Speakers_tab
                     mic.image.setUbicacionXYZ(antes.x, antes.y, antes.z)
                     camara.setUbicacionXYZ(lugar.x, lugar.y, lugar.z)
                     camara.setObjetivo(objetivo.x, objetivo.y, objetivo.z)
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub ElAjusteFinoMueveElSpeakerYSuFilaLoMuestra()
        EnUI(Sub()
                 Dim pr = acceso.project
                 Dim spk As Integer = pr.determinaSiguienteSpeakerDisponible()
                 Try
                     pr.speaker(spk).setOn(True)
                     pr.speaker(spk).forma.setUbicacion(1, 1, 1)
                     pr.speaker(spk).actualizar_wireframe()
                     ' The dialog reads which speaker to move from this shared index.
                     datosModoAjustePosicionSpeaker.nDeSpeakerActual = spk
                     ' The private forward_Click is called on the dialog's default instance,
                     ' without showing the dialog.
                     GetType(Dialogo_modo_ajuste_ubicacion_speaker).GetMethod("forward_Click", BindingFlags.NonPublic Or BindingFlags.Instance) _
                         .Invoke(QUARANEX.My.MyProject.Forms.Dialogo_modo_ajuste_ubicacion_speaker, New Object() {Nothing, EventArgs.Empty})
                     ' One forward step moves x by one Config.unidad_de_medida, from 1.
                     Dim x As Double = 1 + Config.unidad_de_medida
                     Assert.Equal(x, pr.speaker(spk).forma.getUbicacionX(), 6)
                     Assert.Equal(x, CDbl(Controles.controlSpeakers.c_speaker(spk).jX.Value) * Config.unidad_de_medida, 2)
                 Finally
                     pr.speaker(spk).setOn(False)
                     pr.speaker(spk).forma.setUbicacion(0, 0, 0)
                     pr.speaker(spk).actualizar_wireframe()
                     ' The rows are refreshed after the speaker is put back, so the tab shows it
                     ' off again.
                     Controles.actualiza_controles_speaker()
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' With zoom toward the pointer, the wheel moves camera and target one step toward what the
    ''' pointer shows: at the middle of a level view the height stays.
    ''' </summary>
    <Fact>
    Public Sub LaRuedaLlevaLaCamaraHaciaElPuntoSeñalado()
        EnUI(Sub()
                 Dim sf = Vista()
                 Dim camara = sf.camara
                 Dim objetivo As New punto3d, lugar As New punto3d
                 objetivo.setPoint3d(camara.getObjetivo)
                 lugar.setPoint3d(camara.getUbicacion)
                 Dim zoom As Integer = Config.tipoDeZoom
                 Try
                     ' Directional zoom makes the wheel move toward the point under the pointer
                     ' instead of toward the target.
                     Config.tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_DIRECCIONAL
                     ' The camera sits 90 back along -y at height 90 and looks level at (0,0,90).
                     camara.setUbicacionXYZ(0, -90, 90)
                     camara.setObjetivo(0, 0, 90)
                     ' The view is painted once with this camera before the wheel event arrives.
                     sf.Refresh()
                     GetType(SoundField_Open_Gl).GetMethod("supermousewheel", BindingFlags.NonPublic Or BindingFlags.Instance) _
                         .Invoke(sf, New Object() {sf, New MouseEventArgs(MouseButtons.None, 0, sf.Width \ 2, sf.Height \ 2, 120)})
                     ' One step takes y from -90 to -89, while x and z stay as they were.
                     Assert.Equal(-89, camara.getUbicacion.y, 2)
                     Assert.Equal(90, camara.getUbicacion.z, 2)
                     Assert.Equal(0, camara.getUbicacion.x, 2)
                 Finally
                     ' The zoom type and the camera are put back whatever the asserts did.
                     Config.tipoDeZoom = zoom
                     camara.setUbicacionXYZ(lugar.x, lugar.y, lugar.z)
                     camara.setObjetivo(objetivo.x, objetivo.y, objetivo.z)
                     sf.Refresh()
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' dB A weights each octave band's power by the standard A weighting in dB: a probe sums the
    ''' nine bands, and the field and the side view without phase average them.
    ''' </summary>
    <Fact>
    Public Sub ElDbAPesaLaPotenciaDeCadaBandaConLaPonderacionA()
        EnUI(Sub()
                 Dim sf = Vista()
                 Dim fase As Boolean = sf.fase_activada, banda As Integer = sf.ancho_de_banda
                 Dim pr As New Projecto
                 Dim p As New punto3d(10, 0, 1.5)
                 ' The nine octave-band centres, in Hz, paired index for index with the A weights
                 ' in dbA.
                 Dim khz() As Double = {31, 63, 125, 250, 500, 1000, 2000, 4000, 8000}
                 Dim dbA() As Double = {-39.4, -26.2, -16.1, -8.6, -3.2, 0, 1.2, 1.0, -1.1}
                 Try
                     pr.speaker(1).setOn(True)
                     pr.speaker(1).forma.setUbicacion(0, 0, 2)
                     pr.speaker(1).actualizar_wireframe()
                     sf.recibe_projecto(pr)
                     sf.fase_activada = False
                     sf.ancho_de_banda = Constantes.ANCHO_BANDA_PONDERACION_A
                     sf.Calcula_campo_sonoro()
                     Dim sonda As Double = 0, campo As Double = 0
                     For i = 0 To 8
                         ' For the probe, each band's slow-path level plus its weight is turned
                         ' into power and summed.
                         sonda += 10 ^ ((pr.calculaSplLentoPara_R_F(p, khz(i), False) + dbA(i)) / 10)
                         ' The fast path is indexed by band number, which is looked up from the
                         ' ISO frequency.
                         pr.speaker(1).calcula_spl_3d_rapido(p, Constantes.get_numero_de_frecuencia_iso(khz(i)), False)
                         ' With phase off, amplitud is a power, so it is scaled by the weight as a
                         ' power ratio.
                         campo += pr.speaker(1).amplitud * 10 ^ (dbA(i) / 10)
                     Next
                     ' The probe's weighted level is the log of the nine weighted powers summed.
                     Assert.Equal(10 * Math.Log10(sonda), sf.calculaSPLPonderado(p, Constantes.ANCHO_BANDA_PONDERACION_A), 1)
                     Dim spl = GetType(SoundField_Open_Gl).GetMethod("calcula_spl_en", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sf, New Object() {p, 1000.0})
                     ' In the field, the nine weighted powers are averaged, not summed, and the
                     ' signal-type reduction is added, as in the colour check above.
                     Assert.Equal(10 * Math.Log10(campo / 9) + Config.reduccionPorSignalType, CDbl(spl), 1)
                     Dim lateral As Double = 0
                     Dim en3 As MethodInfo = GetType(SideView).GetMethod("calcula_spl_en3", BindingFlags.NonPublic Or BindingFlags.Instance)
                     For i = 0 To 8
                         ' The side view is asked for each band at third-octave bandwidth with
                         ' phase off, and the weights are applied to its results here.
                         lateral += 10 ^ ((en3.Invoke(Controles.controlSideView, New Object() {p, khz(i), False, Constantes.ANCHO_BANDA_TERCIO_OCTAVA}) + dbA(i)) / 10)
                     Next
                     ' In A-weighted mode, the side view's result at 1000 Hz must equal the
                     ' average of those nine weighted powers, to 1 decimal.
                     Assert.Equal(10 * Math.Log10(lateral / 9), CDbl(en3.Invoke(Controles.controlSideView, New Object() {p, 1000.0, False, Constantes.ANCHO_BANDA_PONDERACION_A})), 1)
                 Finally
                     ' The view and Speakers.project are set back to the main project, and the
                     ' phase and bandwidth are restored.
                     sf.recibe_projecto(acceso.project)
                     Speakers.project = acceso.project
                     sf.fase_activada = fase : sf.ancho_de_banda = banda
                 End Try
             End Sub)
    End Sub
End Class
