' Computes sound pressure levels on the project's audience planes and draws them, together with
' the drawing, its mesh and the plane outlines, through OpenGL. Calcula_campo_sonoro brackets its
' work with añadeCajasLineArraysAProyecto and quitaCajasLineArrayDeProyecto. Inside, it prepares
' each active speaker, asks calcula_spl_en for the level at every mesh cell centre, and stores a
' colour index per cell in cuadriculas. pinta_spl_en_audiencias later paints those stored indices,
' so it depends on a previous calculation over the same meshes. genera_y_pinta_simulacion_hd does
' both steps in one pass on a finer grid and draws each cell as soon as its level is known. Both
' compute paths reset pointCounter and record their duration in timeOfCalculus.
Imports OpenTK.Graphics.OpenGL
Imports OpenTK
Imports OpenTK.Input
Imports QuickFont
Imports System.Drawing
Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl


    ''' <summary>
    ''' Returns the level at p1 for the current bandwidth setting, averaged over its bands. For each
    ''' band, every authorized speaker computes its contribution at the point. With phase on,
    ''' contributions are added as complex values and the magnitude is taken. With phase off, they
    ''' are added as plain magnitudes. The band results are summed and divided by the band count,
    ''' converted to decibels and offset by Config.reduccionPorSignalType.
    ''' </summary>
    Private Function calcula_spl_en(ByVal p1 As punto3d, ByVal f1 As Double)
        Dim a As Double
        Dim spltotal As Double
        ' p is a new punto3d that only copies p1's coordinates, so the speaker calls get their own
        ' object rather than the caller's.
        Dim p As New punto3d
        p.x = p1.x
        p.y = p1.y
        p.z = p1.z
        Dim coeftotal, coeftotallocal As Double
        Dim frecuenciatotal As Double
        Dim coeftotalr As Double = 0
        Dim coeftotali As Double = 0
        Dim f(10) As Double
        Dim ff(10) As Integer
        ' Per-band multipliers used only under A weighting. They are indexed in the same order
        ' as the nine fixed bands 31 to 8000 set below. They are amplitude ratios, so they are
        ' squared where the bands hold power, without phase.
        Dim c(8) As Double
        c(0) = 0.0107
        c(1) = 0.048977
        c(2) = 0.156675
        c(3) = 0.37153
        c(4) = 0.69183
        c(5) = 1
        c(6) = 1.1481
        c(7) = 1.122
        c(8) = 0.881

        frecuenciatotal = 5.43
        ' Neighbouring bands are reached by stepping this ISO band number by ±1 or ±2, so f1 is
        ' expected to fall on that scale.
        Dim frecuencia_inicial_fft As Integer = Constantes.get_numero_de_frecuencia_iso(f1)
        f(0) = f1
        ff(0) = frecuencia_inicial_fft
        Dim frecuencia_final_fft As Integer = 0
        ' frecuencia_final_fft is the last used slot of f and ff, so the band count is this value
        ' plus one: 1 for third octave, 3 for one octave, 5 for two octaves, 9 for Z and A
        ' weighting.
        If (Me.ancho_de_banda = QUARANEX.Constantes.ANCHO_BANDA_TERCIO_OCTAVA) Then
            frecuencia_final_fft = 0
        ElseIf (Me.ancho_de_banda = QUARANEX.Constantes.ANCHO_BANDA_UNA_OCTAVA) Then
            ' One octave spans three consecutive third-octave bands: the selected one and one on
            ' each side.
            frecuencia_final_fft = 2
            f(1) = Constantes.get_frecuencia_iso(frecuencia_inicial_fft - 1)

            f(2) = Constantes.get_frecuencia_iso(frecuencia_inicial_fft + 1)
            ff(0) = Constantes.get_numero_de_frecuencia_iso(f(0))
            ff(1) = Constantes.get_numero_de_frecuencia_iso(f(1))
            ff(2) = Constantes.get_numero_de_frecuencia_iso(f(2))
        ElseIf (Me.ancho_de_banda = QUARANEX.Constantes.ANCHO_BANDA_DOS_OCTAVAS) Then
            ' Two octaves take two bands on each side of the selected one. The slots are filled in
            ' the order centre, -1, +1, -2, +2, and every slot is summed the same way.
            frecuencia_final_fft = 4
            f(1) = Constantes.get_frecuencia_iso(frecuencia_inicial_fft - 1)
            f(2) = Constantes.get_frecuencia_iso(frecuencia_inicial_fft + 1)
            f(3) = Constantes.get_frecuencia_iso(frecuencia_inicial_fft - 2)
            f(4) = Constantes.get_frecuencia_iso(frecuencia_inicial_fft + 2)
            ff(0) = Constantes.get_numero_de_frecuencia_iso(f(0))
            ff(1) = Constantes.get_numero_de_frecuencia_iso(f(1))
            ff(2) = Constantes.get_numero_de_frecuencia_iso(f(2))
            ff(3) = Constantes.get_numero_de_frecuencia_iso(f(3))
            ff(4) = Constantes.get_numero_de_frecuencia_iso(f(4))
        ElseIf (Me.ancho_de_banda = QUARANEX.Constantes.ANCHO_BANDA_PONDERACION_Z) Then
            ' Z and A weighting ignore f1 and use nine fixed octave centres. Their order must
            ' match the c multipliers, which are indexed by the same loop counter.
            frecuencia_final_fft = 8
            f(0) = 31
            f(1) = 63
            f(2) = 125
            f(3) = 250
            f(4) = 500
            f(5) = 1000
            f(6) = 2000
            f(7) = 4000
            f(8) = 8000
            ff(0) = Constantes.get_numero_de_frecuencia_iso(f(0))
            ff(1) = Constantes.get_numero_de_frecuencia_iso(f(1))
            ff(2) = Constantes.get_numero_de_frecuencia_iso(f(2))
            ff(3) = Constantes.get_numero_de_frecuencia_iso(f(3))
            ff(4) = Constantes.get_numero_de_frecuencia_iso(f(4))
            ff(5) = Constantes.get_numero_de_frecuencia_iso(f(5))
            ff(6) = Constantes.get_numero_de_frecuencia_iso(f(6))
            ff(7) = Constantes.get_numero_de_frecuencia_iso(f(7))
            ff(8) = Constantes.get_numero_de_frecuencia_iso(f(8))
        ElseIf Me.ancho_de_banda = QUARANEX.Constantes.ANCHO_BANDA_PONDERACION_A Then
            frecuencia_final_fft = 8
            f(0) = 31
            f(1) = 63
            f(2) = 125
            f(3) = 250
            f(4) = 500
            f(5) = 1000
            f(6) = 2000
            f(7) = 4000
            f(8) = 8000
            ff(0) = Constantes.get_numero_de_frecuencia_iso(f(0))
            ff(1) = Constantes.get_numero_de_frecuencia_iso(f(1))
            ff(2) = Constantes.get_numero_de_frecuencia_iso(f(2))
            ff(3) = Constantes.get_numero_de_frecuencia_iso(f(3))
            ff(4) = Constantes.get_numero_de_frecuencia_iso(f(4))
            ff(5) = Constantes.get_numero_de_frecuencia_iso(f(5))
            ff(6) = Constantes.get_numero_de_frecuencia_iso(f(6))
            ff(7) = Constantes.get_numero_de_frecuencia_iso(f(7))
            ff(8) = Constantes.get_numero_de_frecuencia_iso(f(8))
        End If

        Dim numero_de_f1 As Integer = 0
        Dim j As Integer
        ' coeftotal is never assigned before this loop, so it starts at the Double default of 0
        ' and accumulates across bands. coeftotalr and coeftotali are cleared after each band so
        ' that every band is summed on its own.
        For numero_de_f1 = 0 To frecuencia_final_fft
            For j = 1 To project.numeroDeSpeakers

                f1 = f(numero_de_f1)
                If (project.speaker(j).autorizado = True) Then
                    ' This call leaves the speaker's amplitud, and angulo_de_fase when phase is
                    ' on, for this point and band. Those fields are read on the next lines, so the
                    ' call must come first.
                    project.speaker(j).calcula_spl_3d_rapido(p, ff(numero_de_f1), Me.fase_activada)
                    If (Me.fase_activada = True) Then
                        ' Adding the cosine and sine parts separately lets speakers with opposite
                        ' phases cancel in the magnitude taken below.
                        coeftotalr += project.speaker(j).amplitud * Math.Cos(project.speaker(j).angulo_de_fase)
                        coeftotali += project.speaker(j).amplitud * Math.Sin(project.speaker(j).angulo_de_fase)
                    Else
                        coeftotalr += project.speaker(j).amplitud
                        coeftotali = 0
                    End If
                    ' In evaluation mode, pointCounter counts speaker-by-point evaluations, not
                    ' grid cells.
                    If (QUARANEX.SoundField_Open_Gl.modoEvaluacion = True) Then
                        QUARANEX.SoundField_Open_Gl.pointCounter += 1
                    End If
                End If
            Next

            ' With phase off, coeftotali is 0, so this is simply the sum of amplitudes.
            coeftotallocal = Math.Sqrt(coeftotali * coeftotali + coeftotalr * coeftotalr)
            If (Me.ancho_de_banda = QUARANEX.Constantes.ANCHO_BANDA_PONDERACION_A) Then
                coeftotallocal *= If(Me.fase_activada, c(numero_de_f1), c(numero_de_f1) ^ 2)
            End If
            coeftotal += coeftotallocal

            coeftotalr = 0
            coeftotali = 0
        Next
        If (Me.ancho_de_banda = QUARANEX.Constantes.ANCHO_BANDA_PONDERACION_A) Then
            ' Example: one octave with phase off and band sums 1000, 2000 and 3000 gives a = 6000
            ' / 3 = 2000. That yields 10·log10(2000) ≈ 33.01 dB before the signal-type offset.
            a = coeftotal / (frecuencia_final_fft + 1)
        Else
            a = coeftotal / (frecuencia_final_fft + 1)
        End If

        ' 20·log10 treats a as a pressure-like amplitude when phases are combined. 10·log10 treats
        ' it as a power-like sum otherwise.
        If Me.fase_activada = True Then
            spltotal = 20 * Math.Log10(a)
        Else
            spltotal = 10 * Math.Log10(a)
        End If
        ' Any result below 1 dB is reported as 0. If a is 0, Log10 gives negative infinity, which
        ' also lands here.
        If spltotal < 1 Then
            Return 0
        End If
        Return spltotal + Config.reduccionPorSignalType

    End Function

    ''' <summary>
    ''' Computes and draws the level field in a single pass on a grid built from
    ''' Config.Ancho_de_cuadrilatero_HD. It does not store colour indices in cuadriculas. Line-array
    ''' boxes are added first and removed at the end, and the removal happens before the timer is
    ''' read.
    ''' </summary>
    Private Sub genera_y_pinta_simulacion_hd()

        Dim timeOfExecution As Stopwatch = Stopwatch.StartNew()

        QUARANEX.SoundField_Open_Gl.pointCounter = 0

        Dim cuadrilatero_local As New Cuadrilatero_de_malla
        Dim spl As Double
        Dim contador As Integer
        Dim punto_central_local As New punto3d
        contador = 0
        Dim m1 As New Malla_de_spl
        añadeCajasLineArraysAProyecto()
        project.autorizacionDeCajas()
        project.autorizacionDeSuperficies()


        ' Each active speaker precomputes its generator constants for the current phase mode
        ' before any calcula_spl_en call, because calcula_spl_3d_rapido is called in the cell loop
        ' below.
        For c = 1 To project.numeroDeSpeakers
            If project.speaker(c).estado = True Then
                project.speaker(c).calcula_constantes_para_generador(fase_activada)
            End If
        Next


        ' Blending must be on for the alpha of transparent planes to take effect.
        GL.Enable(EnableCap.Blend)
        GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)

        For h = 1 To project.numeroDePlanos
            If project.plano(h).autorizado = True Then
                m1 = New Malla_de_spl
                ' The four corners passed to the grid come from plane points 6, 4, 5 and 3, which
                ' are the same points dibuja_audiencias uses for the outline.
                m1.p_izquierdo_superior = project.plano(h).p(6)
                m1.p_derecho_superior = project.plano(h).p(4)
                m1.p_izquierdo_inferior = project.plano(h).p(5)
                m1.p_derecho_inferior = project.plano(h).p(3)

                Dim ancho As Double = project.plano(h).ancho2
                ' The wider of the plane's two widths sets the cell count across. For example, a
                ' width of 10 with an HD cell size of 0.25 gives nx = 40. Math.Round uses banker's
                ' rounding, so 2.5 becomes 2.
                If project.plano(h).ancho1 > project.plano(h).ancho2 Then
                    ancho = project.plano(h).ancho1
                End If

                Dim nx, ny As Integer
                nx = Math.Round(ancho / Config.Ancho_de_cuadrilatero_HD)
                ny = Math.Round(project.plano(h).L / Config.Ancho_de_cuadrilatero_HD)
                m1.cambia_resolucion(nx, ny)
                m1.actualiza_malla()
                ' Cells are indexed from 1 to numero_de_x - 1 and from 1 to numero_de_y - 1.
                For r = 1 To (m1.numero_de_x - 1)
                    For z = 1 To (m1.numero_de_y - 1)

                        contador += 1
                        punto_central_local = m1.cuadrilatero(r, z).punto_central
                        spl = calcula_spl_en(punto_central_local, Me.frecuencia_f1)
                        Dim c1 As Color = Colores_de_spl.get_color_from_spl(spl)


                        If project.plano(h).isTransparente Then
                            Dim a0 As Double = c1.R / 255
                            Dim a1 As Double = c1.G / 255
                            Dim a2 As Double = c1.B / 255
                            ' The transparency setting is a percentage, so 50 gives an alpha of
                            ' 0.5.
                            Dim a3 As Double = Config.transparencyRatio_forAudiences / 100
                            GL.Color4(a0, a1, a2, a3)

                        Else
                            GL.Color3(c1)
                        End If

                        ' Each cell is its own polygon with its own Begin/End pair, unlike the
                        ' single Quads batch in pinta_spl_en_audiencias.
                        GL.Begin(PrimitiveType.Polygon)

                        For i = 1 To 4
                            ' Vertices are written as (x, z, -y), which puts the project's z axis
                            ' on OpenGL's vertical axis and mirrors y into depth.
                            cuadrilatero_local.p(i).x = m1.cuadrilatero(r, z).p(i).x
                            cuadrilatero_local.p(i).y = m1.cuadrilatero(r, z).p(i).z
                            cuadrilatero_local.p(i).z = -m1.cuadrilatero(r, z).p(i).y
                            GL.Vertex3(cuadrilatero_local.p(i).x, cuadrilatero_local.p(i).y, cuadrilatero_local.p(i).z)

                        Next
                        GL.End()
                    Next
                Next


            End If
        Next

        quitaCajasLineArrayDeProyecto()
        timeOfCalculus = timeOfExecution.ElapsedMilliseconds

    End Sub






    ''' <summary>
    ''' Paints each authorized plane's mesh with the colour indices that Calcula_campo_sonoro stored
    ''' in cuadriculas(h). That calculation must have run for the same meshes, so the plane index
    ''' and cell indices line up. No levels are computed here.
    ''' </summary>
    Public Sub pinta_spl_en_audiencias()
        Dim cuadrilatero_local As New Cuadrilatero_de_malla
        Dim contador As Integer
        Dim punto_central_local As New punto3d
        contador = 0
        Dim dibuja_lineas As Boolean
        If Config.Ancho_de_cuadrilatero < 1 Then

            dibuja_lineas = True
        Else

            dibuja_lineas = False
        End If
        Dim m1 As New Malla_de_spl
        project.autorizacionDeSuperficies()

        GL.Enable(EnableCap.Blend)
        GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)


        For h = 1 To project.numeroDePlanos

            If project.plano(h).autorizado = True Then
                m1 = project.plano(h).malla


                ' One Quads batch per plane holds four vertices per cell. The per-cell colour
                ' calls inside Begin/End are allowed and colour each quad separately.
                GL.Begin(PrimitiveType.Quads)
                For w = 1 To (m1.numero_de_x - 1)
                    For z = 1 To (m1.numero_de_y - 1)

                        contador += 1

                        Dim c1 As Color = Colores_de_spl.get_color_from_indice_de_color(cuadriculas(h)(w, z))

                        If project.plano(h).isTransparente Then
                            Dim a0 As Double = c1.R / 255
                            Dim a1 As Double = c1.G / 255
                            Dim a2 As Double = c1.B / 255
                            Dim a3 As Double = Config.transparencyRatio_forAudiences / 100
                            GL.Color4(a0, a1, a2, a3)

                        Else
                            GL.Color3(c1)
                        End If


                        For i = 1 To 4
                            cuadrilatero_local.p(i).x = m1.cuadrilatero(w, z).p(i).x
                            cuadrilatero_local.p(i).y = m1.cuadrilatero(w, z).p(i).z
                            cuadrilatero_local.p(i).z = -m1.cuadrilatero(w, z).p(i).y
                            GL.Vertex3(cuadrilatero_local.p(i).x, cuadrilatero_local.p(i).y, cuadrilatero_local.p(i).z)

                        Next

                    Next
                Next
                GL.End()
            End If

        Next
    End Sub

    ''' <summary>
    ''' Fills cuadriculas with one colour index per mesh cell for every authorized plane, ready for
    ''' pinta_spl_en_audiencias. Line-array boxes are temporarily added to the project for the
    ''' calculation and removed at the end. The elapsed time is taken before that removal.
    ''' </summary>
    Public Sub Calcula_campo_sonoro()

        Dim timeOfExecution As Stopwatch = Stopwatch.StartNew()

        QUARANEX.SoundField_Open_Gl.pointCounter = 0

        Dim cuadrilatero_local As New Cuadrilatero_de_malla
        Dim spl As Double
        Dim contador As Integer
        Dim punto_central_local As New punto3d
        contador = 0
        Dim m1 As New Malla_de_spl
        añadeCajasLineArraysAProyecto()
        project.autorizacionDeCajas()
        project.autorizacionDeSuperficies()


        For c = 1 To project.numeroDeSpeakers
            If project.speaker(c).estado = True Then
                project.speaker(c).calcula_constantes_para_generador(fase_activada)
            End If
        Next

        For h = 1 To project.numeroDePlanos
            If project.plano(h).autorizado = True Then
                m1 = project.plano(h).malla
                ' The array is sized (numero_de_x, numero_de_y) with zero-based bounds, so the
                ' 1-based cell indices used below always fit. Row 0, column 0 and the last row and
                ' column stay 0.
                Dim macroCuadriculas(m1.numero_de_x, m1.numero_de_y) As Integer
                cuadriculas(h) = macroCuadriculas

                For w = 1 To (m1.numero_de_x - 1)
                    For z = 1 To (m1.numero_de_y - 1)

                        contador += 1
                        punto_central_local = m1.cuadrilatero(w, z).punto_central
                        spl = calcula_spl_en(punto_central_local, Me.frecuencia_f1)

                        ' Only the colour index is kept, so the numeric level of a cell is not
                        ' available after this loop.
                        cuadriculas(h)(w, z) = Colores_de_spl.get_indice_de_color_from_spl(spl)

                    Next
                Next
            End If
        Next

        ' Sphere mode runs calculaEsfera after the planes, with the boxes still added and inside
        ' the timed span.
        If modo_de_trabajo = SoundField_Open_Gl.MODO_ESFERA Then

            calculaEsfera()
        End If

        timeOfCalculus = timeOfExecution.ElapsedMilliseconds
        quitaCajasLineArrayDeProyecto()
    End Sub

    ''' <summary>
    ''' Always paired with quitaCajasLineArrayDeProyecto, so line-array boxes take part in
    ''' calculations without staying in the project afterwards.
    ''' </summary>
    Private Sub añadeCajasLineArraysAProyecto()

        project.añadirCajasLineArray_paraCalculos()

    End Sub
    Private Sub quitaCajasLineArrayDeProyecto()
        project.quitarCajasLineArray_paraCalculos()
    End Sub

    ''' <summary>
    ''' Draws status labels 150 pixels from the right edge: "Solo" at the top, then the signal type
    ''' only when its level offset is not zero.
    ''' </summary>
    Private Sub dibuja_Informacion()
        If project.soloActivado = True Then
            dibujaTextoEnCoordenadas2d("Solo", Me.Width - 150, 10, 30)
        End If
        If Config.reduccionPorSignalType <> 0 Then
            If Config.SignalType = Config.SIGNAL_TYPE_PROGRAM_FLAG Then
                dibujaTextoEnCoordenadas2d("Program", Me.Width - 150, 45, 20)
            Else
                dibujaTextoEnCoordenadas2d("Continuous", Me.Width - 150, 45, 20)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Draws the imported drawing's lines in black, then its triangle mesh if enabled. Mesh alpha
    ''' comes from the mesh's transparency percentage, and blending is enabled so that alpha is
    ''' applied.
    ''' </summary>
    Private Sub dibujaDibujo()

        GL.Enable(EnableCap.Blend)
        GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)

        GL.Color3(Color.Black)
        GL.LineWidth(2)

        Dim p1, p2, p3 As New punto3d
        Dim r, g, b, a As Double
        If project.dibujo.isOn Then


            GL.Begin(PrimitiveType.Lines)
            For i = 1 To project.dibujo.numero_de_lineas
                p1 = punto3d_a_orientacion_open_gl(project.dibujo.linea(i).p1)
                p2 = punto3d_a_orientacion_open_gl(project.dibujo.linea(i).p2)

                GL.Vertex3(p1.x, p1.y, p1.z)
                GL.Vertex3(p2.x, p2.y, p2.z)

            Next
            GL.End()
        End If
        If project.dibujo.mesh.isOn Then
            ' In the own-colour branch this shared colour is replaced per triangle. It only takes
            ' effect in the else branch.
            r = coloresUI.colorFacesWirerame.R / 255
            g = coloresUI.colorFacesWirerame.G / 255
            b = coloresUI.colorFacesWirerame.B / 255
            a = project.dibujo.mesh.getTransparencia() / 100
            GL.Color4(r, g, b, a)

            If project.dibujo.mesh.isShowingFaceOwnColor = True Then
                GL.Begin(PrimitiveType.Triangles)
                For i = 1 To project.dibujo.mesh.numeroDeTriangulos
                    r = project.dibujo.mesh.tr(i).r / 255
                    g = project.dibujo.mesh.tr(i).g / 255
                    b = project.dibujo.mesh.tr(i).b / 255
                    a = project.dibujo.mesh.getTransparencia() / 100
                    GL.Color4(r, g, b, a)
                    p1 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(1))
                    p2 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(2))
                    p3 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(3))
                    GL.Vertex3(p1.x, p1.y, p1.z)
                    GL.Vertex3(p2.x, p2.y, p2.z)
                    GL.Vertex3(p3.x, p3.y, p3.z)
                Next
                GL.End()

            Else
                GL.Begin(PrimitiveType.Triangles)
                For i = 1 To project.dibujo.mesh.numeroDeTriangulos

                    p1 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(1))
                    p2 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(2))
                    p3 = punto3d_a_orientacion_open_gl(project.dibujo.mesh.tr(i).p(3))

                    GL.Vertex3(p1.x, p1.y, p1.z)
                    GL.Vertex3(p2.x, p2.y, p2.z)
                    GL.Vertex3(p3.x, p3.y, p3.z)
                Next
                GL.End()
            End If
        End If

    End Sub

    ''' <summary>
    ''' For each plane that is on and whose layer is on, draws a black outline through points 5, 3,
    ''' 4 and 6, plus two red segments, 7–8 and 9–10. The plane is filled only outside auto-paint
    ''' and HD modes, outside speaker-selection and shadow modes, when audience colouring is not
    ''' switched off, and only for non-transparent planes.
    ''' </summary>
    Private Sub dibuja_audiencias()
        Dim colorAudiencia As Color
        Dim punto As Integer
        For h = 1 To project.numeroDePlanos
            ' And evaluates both sides, so the layer lookup happens even when estado is False.
            If project.plano(h).estado And project.layer(project.plano(h).getLayer).isOn Then
                GL.Color3(Convert.d_255(152),
                Convert.d_255(251),
                Convert.d_255(152))

                GL.Color3(0, 0, 0)
                GL.LineWidth(2)
                GL.Begin(PrimitiveType.LineLoop)
                punto = 5
                GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)
                punto = 3
                GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)
                punto = 4
                GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)
                punto = 6
                GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)

                GL.End()

                GL.Color3(Color.Red)
                GL.LineWidth(4)
                ' A LineLoop with two vertices draws a single segment.
                GL.Begin(PrimitiveType.LineLoop)
                punto = 7
                GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)
                punto = 8
                GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)

                GL.End()
                GL.Begin(PrimitiveType.LineLoop)
                punto = 9
                GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)
                punto = 10
                GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)

                GL.End()


                If Not Me.auto_paint And Not modo_hd And Config.audienciasColoreadas <> Config.AUDIENCES_OFF_COLOR_OPTION Then
                    If Not modo_de_trabajo = MODO_SELECCIONA_SPEAKER And Not modo_de_trabajo = MODO_SOMBRAS Then

                        ' The general option uses one shared default colour for every plane.
                        ' Otherwise each plane's own RGB is used.
                        If Config.audienciasColoreadas = Config.AUDIENCES_GENERAL_COLOR_OPTION Then
                            GL.Color3(Colores.audienciasColorPorDefecto)
                        Else
                            colorAudiencia = Color.FromArgb(project.plano(h).colorR, project.plano(h).colorG, project.plano(h).colorB)
                            GL.Color3(colorAudiencia)
                        End If


                        If Not project.plano(h).isTransparente Then
                            GL.Begin(PrimitiveType.Polygon)
                            punto = 5
                            GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)
                            punto = 3
                            GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)
                            punto = 4
                            GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)
                            punto = 6
                            GL.Vertex3(project.plano(h).p(punto).x, project.plano(h).p(punto).z, -project.plano(h).p(punto).y)

                            GL.End()
                        End If

                    End If

                End If

            End If
        Next

        ' The width is reset here because the loop leaves it at 4 after the red segments.
        GL.LineWidth(1)
    End Sub


End Class
