''' <summary>
''' Keeps a 3D camera as a position (ubicacion) and a look-at point (apunta), with z as height, and
''' turns input values into moves of those two points. Orbit methods move only the position around
''' the target. Zooms slide the position along the line of sight. Pans and drags shift both points
''' by one offset, so the view direction is kept. Step sizes come from distance bands, and several
''' methods first measure the elevation of the line of sight to choose between two behaviours.
''' Shared fields hold a pending destination with its flag, plus five memory slots common to every
''' instance.
''' </summary>
Public Class CamaraDeVideo

    ''' <summary>
    ''' Camera position; z is the height axis, the one zoomInAPunto keeps within 0 to 100 and the
    ''' vertical drags change.
    ''' </summary>
    Public ubicacion As punto3d
    ''' <summary>
    ''' Point looked at; pans and drags move it together with ubicacion, while the rotations and
    ''' zoomIn/zoomOut move only ubicacion around or toward it.
    ''' </summary>
    Public apunta As punto3d

    ''' <summary>
    ''' Holds one of the MODO_ values; it starts as MODO_NORMAL_ROTACION and is otherwise changed
    ''' only through setModo.
    ''' </summary>
    Private modo As Integer '1 =  Con el mouse pulsado  RestaurarRaton    = 0

    ''' <summary>
    ''' Values stored in modo; these are shared fields read by New, not constants.
    ''' </summary>
    Public Shared MODO_NORMAL_ROTACION As Integer = 0
    Public Shared MODO_DRAGGED As Integer = 1

    Public Shared TIPO_DE_ZOOM_SIMPLE As Integer = 0
    Public Shared TIPO_DE_ZOOM_DIRECCIONAL As Integer = 1


    ''' <summary>
    ''' Starts 20 units back on x and y and 10 up, aimed at the origin: 30 units away, with the line
    ''' of sight about 19.5 degrees below horizontal.
    ''' </summary>
    Public Sub New()

        modo = MODO_NORMAL_ROTACION
        ubicacion = New punto3d
        apunta = New punto3d
        ubicacion.x = -20
        ubicacion.y = -20
        ubicacion.z = 10

        apunta.x = 0
        apunta.y = 0
        apunta.z = 0

    End Sub

    ''' <summary>
    ''' Writes p's coordinates into the existing apunta field by field instead of storing p, so
    ''' later changes to p leave the target alone; q plays no further role.
    ''' </summary>
    Public Sub setApunta(p As punto3d)
        Dim q As New punto3d
        q.x = p.x
        q.y = p.y
        q.z = p.z
        apunta.x = q.x
        apunta.y = q.y
        apunta.z = q.z
    End Sub
    ''' <summary>
    ''' Coordinate form of the same update, with no intermediate point.
    ''' </summary>
    Public Sub setApunta(x As Double, y As Double, z As Double)
        apunta.x = x
        apunta.y = y
        apunta.z = z
    End Sub
    ''' <summary>
    ''' Same field-by-field copy as setApunta(p), applied to the position.
    ''' </summary>
    Public Sub setUbicacion(p As punto3d)
        Dim q As New punto3d
        q.x = p.x
        q.y = p.y
        q.z = p.z
        ubicacion.x = q.x
        ubicacion.y = q.y
        ubicacion.z = q.z
    End Sub
    Public Sub setUbicacion(x As Double, y As Double, z As Double)
        ubicacion.x = x
        ubicacion.y = y
        ubicacion.z = z
    End Sub


    ''' <summary>
    ''' Shared pending destination: every instance sees the same pair and flag, and the class only
    ''' stores and returns them.
    ''' </summary>
    Private Shared punto_al_que_hay_que_ir_APUNTA As New punto3d
    Private Shared punto_al_que_hay_que_ir_UBICACION As New punto3d
    ''' <summary>
    ''' Set to True by setApunta_y_Ubicacion_a_la_que_hay_que_ir and stays True until
    ''' setHayQueIr(False) is called.
    ''' </summary>
    Private Shared hay_que_ir As Boolean = False

    ''' <summary>
    ''' Public shared slots in numbered pairs, each starting as a fresh punto3d; being shared, they
    ''' are common to every camera instance.
    ''' </summary>
    Public Shared ubicacionMemoria1 As New punto3d
    Public Shared ubicacionMemoria2 As New punto3d
    Public Shared ubicacionMemoria3 As New punto3d
    Public Shared ubicacionMemoria4 As New punto3d
    Public Shared ubicacionMemoria5 As New punto3d
    Public Shared apuntaMemoria1 As New punto3d
    Public Shared apuntaMemoria2 As New punto3d
    Public Shared apuntaMemoria3 As New punto3d
    Public Shared apuntaMemoria4 As New punto3d
    Public Shared apuntaMemoria5 As New punto3d

    ''' <summary>
    ''' Copies both points component-wise into the shared fields, so the callers' objects can change
    ''' afterwards without altering the stored destination, and raises the flag last.
    ''' </summary>
    Public Shared Sub setApunta_y_Ubicacion_a_la_que_hay_que_ir(pApunta As punto3d, pUbicacion As punto3d)
        punto_al_que_hay_que_ir_APUNTA.x = pApunta.x
        punto_al_que_hay_que_ir_APUNTA.y = pApunta.y
        punto_al_que_hay_que_ir_APUNTA.z = pApunta.z
        punto_al_que_hay_que_ir_UBICACION.x = pUbicacion.x
        punto_al_que_hay_que_ir_UBICACION.y = pUbicacion.y
        punto_al_que_hay_que_ir_UBICACION.z = pUbicacion.z
        CamaraDeVideo.hay_que_ir = True
    End Sub
    ''' <summary>
    ''' Returns the shared field typed as Object, since the function has no As clause.
    ''' </summary>
    Public Shared Function getPuntoAlQueHayQueIrApunta()
        Return punto_al_que_hay_que_ir_APUNTA
    End Function
    Public Shared Function getPuntoAlQueHayQueIrUbicacion()
        Return punto_al_que_hay_que_ir_UBICACION
    End Function
    ''' <summary>
    ''' The Boolean flag comes back typed as Object, for the same reason.
    ''' </summary>
    Public Shared Function getHayQueIr()
        Return CamaraDeVideo.hay_que_ir
    End Function
    Public Shared Sub setHayQueIr(b As Boolean)
        CamaraDeVideo.hay_que_ir = b
    End Sub


    ''' <summary>
    ''' Returns apunta typed as Object; setObjetivo below has the same effect as setApunta(x, y, z).
    ''' </summary>
    Public Function getObjetivo()
        Return apunta
    End Function
    Public Sub setObjetivo(x As Double, y As Double, z As Double)
        apunta.x = x
        apunta.y = y
        apunta.z = z
    End Sub

    Public Function getModo()
        Return modo
    End Function

    ''' <summary>
    ''' No range check: any integer is stored, not only the two MODO_ values.
    ''' </summary>
    Public Sub setModo(i As Integer)
        modo = i
    End Sub

    Public Function getUbicacion()
        Return ubicacion
    End Function
    Public Sub setUbicacionXYZ(x As Double, y As Double, z As Double)
        ubicacion.x = x
        ubicacion.y = y
        ubicacion.z = z
    End Sub
    ''' <summary>
    ''' Walks camera and target together along the view when it is shallow enough, and zooms instead
    ''' when the view is near vertical.
    ''' </summary>
    Public Sub avanzar(ByVal valor As Double)
        Dim angulocambiovistahorizontal As Double
        Dim angulocambiovistavertical As Double
        Dim limiteangulo As Double
        Dim mod_directorUbicacionApunta As Double
        Dim mod_directorUbicacionApunta_proyectadoSobreXY As Double
        Dim directorUbicacionApunta As New punto3d


        ' The negated offset (camera minus target) has the same horizontal and total lengths as
        ' the forward one, and those lengths are all the angle test uses.
        directorUbicacionApunta.x = -(apunta.x - ubicacion.x)
        directorUbicacionApunta.y = -(apunta.y - ubicacion.y)
        directorUbicacionApunta.z = -(apunta.z - ubicacion.z)
        Dim distancia As Double = Calculador.distancia_3d(apunta.x, apunta.y, apunta.z, ubicacion.x, ubicacion.y, apunta.z)
        mod_directorUbicacionApunta_proyectadoSobreXY = Math.Sqrt((directorUbicacionApunta.x * directorUbicacionApunta.x) + (directorUbicacionApunta.y * directorUbicacionApunta.y))
        mod_directorUbicacionApunta = Calculador.distancia_3d(apunta, ubicacion)

        ' Horizontal length over total length is the cosine of the line of sight's elevation, so
        ' Acos gives that elevation whether looking up or down; the defaults give 28.28 / 30,
        ' about 19.5 degrees. If camera and target coincide the ratio is 0/0, NaN, the test below
        ' fails and the zoom branch runs.
        angulocambiovistavertical = Math.Acos(mod_directorUbicacionApunta_proyectadoSobreXY / mod_directorUbicacionApunta)
        angulocambiovistavertical = Calculador.sexagesimal(angulocambiovistavertical)

        angulocambiovistahorizontal = Math.Abs(angulocambiovistavertical)

        limiteangulo = 70.0

        ' At 70 degrees or less the view is treated as shallow enough to walk along; steeper views
        ' fall back to zoomIn/zoomOut along the line of sight.
        If angulocambiovistahorizontal <= limiteangulo Then
            Dim multiplicadorInversionAvanzar As Double
            ' Only the sign of valor matters, and zero counts as backward.
            If valor > 0 Then
                multiplicadorInversionAvanzar = 1
            Else
                multiplicadorInversionAvanzar = -1
            End If
            Dim factorDeMultiplicacionZoom As Double = 5
            directorUbicacionApunta = New punto3d
            directorUbicacionApunta.x = apunta.x - ubicacion.x
            directorUbicacionApunta.y = apunta.y - ubicacion.y
            directorUbicacionApunta.z = apunta.z - ubicacion.z
            ' Only x and y of the unit vector are applied, to camera and target alike, so heights
            ' and the camera-target offset stay fixed and the horizontal step is 5 times the
            ' cosine of the elevation. Defaults: the unit vector is (0.667, 0.667, -0.333), so
            ' valor > 0 puts the camera at (-16.67, -16.67, 10) and the target at (3.33, 3.33, 0).
            directorUbicacionApunta = Calculador.normalizaVector(directorUbicacionApunta)
            ubicacion.x = ubicacion.x + (directorUbicacionApunta.x * factorDeMultiplicacionZoom * multiplicadorInversionAvanzar)
            ubicacion.y = ubicacion.y + (directorUbicacionApunta.y * factorDeMultiplicacionZoom * multiplicadorInversionAvanzar)
            apunta.x = apunta.x + (directorUbicacionApunta.x * factorDeMultiplicacionZoom * multiplicadorInversionAvanzar)
            apunta.y = apunta.y + (directorUbicacionApunta.y * factorDeMultiplicacionZoom * multiplicadorInversionAvanzar)

        Else
            ' Near-vertical views move only the camera, along the full 3D line of sight, with the
            ' distance-banded steps of zoomIn and zoomOut.
            If valor > 0 Then

                zoomIn()
            Else
                zoomOut()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Pans camera and target together sideways: the line of sight is rotated 90 degrees with
    ''' rotar_en_z and normalized on x and y only, which gives a horizontal unit vector; z never
    ''' changes.
    ''' </summary>
    Public Sub arrastrar_camara_horizontalmente(valor As Double)
        Dim directorUbicacionApunta As New punto3d
        directorUbicacionApunta.x = apunta.x - ubicacion.x
        directorUbicacionApunta.y = apunta.y - ubicacion.y
        directorUbicacionApunta.z = apunta.z - ubicacion.z
        directorUbicacionApunta = Calculador.rotar_en_z(directorUbicacionApunta, 90)
        ' The length uses x and y only, so the step is one full unit horizontally however steep
        ' the view; m is zero when the camera is directly above or below the target.
        Dim m As Double = Math.Sqrt((directorUbicacionApunta.x * directorUbicacionApunta.x) + (directorUbicacionApunta.y * directorUbicacionApunta.y))
        directorUbicacionApunta.x = directorUbicacionApunta.x / m
        directorUbicacionApunta.y = directorUbicacionApunta.y / m
        ' Distance bands set the base step: 50 up to 1e7 gives 2.5, 10 to 50 gives 0.5, above 2
        ' and below 10 gives 0.1, and 2 or less gives 0.01. Only 1e7 or more, or NaN, reaches the
        ' 1.0 fallback.
        Dim distancia As Double = Calculador.distancia_3d(ubicacion, apunta)

        '0..2,2..10,10..50,50..100...

        '0.01....0.1....0.5....2.5
        Dim factorDeMultiplicacionZoom As Double
        If distancia < 10000000.0 And distancia >= 50.0 Then
            factorDeMultiplicacionZoom = 2.5
        Else
            If distancia < 50.0 And distancia >= 10.0 Then
                factorDeMultiplicacionZoom = 0.5
            Else
                If distancia < 10.0 And distancia > 2.0 Then
                    factorDeMultiplicacionZoom = 0.1
                Else
                    If distancia <= 2.0 Then
                        factorDeMultiplicacionZoom = 0.01

                    Else
                        factorDeMultiplicacionZoom = 1.0
                    End If
                End If
            End If
        End If

        'Multiplicación por el valor que entrega el mouse, comprimido entre 0..1
        factorDeMultiplicacionZoom = factorDeMultiplicacionZoom * valor

        ' The same offset for both points keeps the view direction. Example: distance 30 picks 0.5
        ' and valor 0.4 scales it to 0.2, so both points shift 0.2 units sideways.
        ubicacion.x = ubicacion.x + (directorUbicacionApunta.x * factorDeMultiplicacionZoom)
        ubicacion.y = ubicacion.y + (directorUbicacionApunta.y * factorDeMultiplicacionZoom)
        apunta.x = apunta.x + (directorUbicacionApunta.x * factorDeMultiplicacionZoom)
        apunta.y = apunta.y + (directorUbicacionApunta.y * factorDeMultiplicacionZoom)

    End Sub


    ''' <summary>
    ''' Tells whether p is on the target's side of the camera. q sits 0.1 units behind the camera on
    ''' the line away from the target, and p counts as in front when it is strictly closer to the
    ''' camera than to q.
    ''' </summary>
    Public Function isPuntoDelante(p As punto3d)
        Dim direc As New punto3d
        direc.x = ubicacion.x - apunta.x
        direc.y = ubicacion.y - apunta.y
        direc.z = ubicacion.z - apunta.z
        direc = DirectCast(Calculador.normalizaVectorConLargo(direc, 0.1), punto3d)
        Dim q As New punto3d
        q.x = ubicacion.x + direc.x
        q.y = ubicacion.y + direc.y
        q.z = ubicacion.z + direc.z

        Dim dis1, dis2 As Double
        dis1 = Calculador.distancia_3d(ubicacion, p)
        dis2 = Calculador.distancia_3d(q, p)
        ' Being closer to the camera than to q means lying beyond the plane perpendicular to the
        ' view 0.05 units behind the camera, so points level with the camera also count. Example:
        ' a camera at the origin facing (10,0,0) has q at (-0.1,0,0); p (0,3,0) gives 3 against
        ' about 3.0017, so True. A tie returns False.
        If dis1 < dis2 Then
            Return True
        Else
            Return False

        End If

    End Function
    ''' <summary>
    ''' Steps camera and target together one unit toward the world point under the screen position,
    ''' keeping the view direction unchanged.
    ''' </summary>
    Public Sub zoomInAPunto(p_ As System.Drawing.Point)
        Dim v As OpenTK.Vector2 = New OpenTK.Vector2(p_.X, p_.Y)
        Dim t As OpenTK.Vector3 = CType(Util.ScreenToWorld(v, 1), OpenTK.Vector3)
        Dim p As New punto3d
        ' t is in GL axes (x, height, -y), so the camera is taken in the same order.
        p.x = t.X - ubicacion.x
        p.y = t.Y - ubicacion.z
        p.z = t.Z + ubicacion.y

        ' After normalizing, the step is one unit long whatever the distance to the clicked point.
        p = DirectCast(Calculador.normalizaVector(p), punto3d)

        ' The step is mapped back from GL axes: p.x goes to x, minus p.z to y, and p.y to
        ' height. The whole move is skipped when the new height would leave 0 to 100. Example:
        ' ubicacion.z 99.5 with p.y 0.8 would reach 100.3, so nothing moves.
        Dim promedioAltura As Double = ubicacion.z + p.y

        ' The empty branches mean an out-of-range height does nothing; 0 and 100 themselves are
        ' accepted.
        If promedioAltura < 0 Then
        ElseIf promedioAltura > 100 Then
        Else
            ubicacion.x = ubicacion.x + (p.x)
            ubicacion.y = ubicacion.y - (p.z)
            ubicacion.z = ubicacion.z + (p.y)
            apunta.x = apunta.x + (p.x)
            apunta.y = apunta.y - (p.z)
            apunta.z = apunta.z + (p.y)
        End If
    End Sub


    ''' <summary>
    ''' Mirror of zoomInAPunto: the same unit vector toward the screen point is subtracted, so
    ''' camera and target back away one unit from it.
    ''' </summary>
    Public Sub zoomOutAPunto(p_ As System.Drawing.Point)

        Dim v As OpenTK.Vector2 = New OpenTK.Vector2(p_.X, p_.Y)
        Dim t As OpenTK.Vector3 = CType(Util.ScreenToWorld(v, 1), OpenTK.Vector3)
        Dim p As New punto3d
        p.x = t.X - ubicacion.x
        p.y = t.Y - ubicacion.z
        p.z = t.Z + ubicacion.y
        p = DirectCast(Calculador.normalizaVector(p), punto3d)

        ' The height test uses the lowered height; example: ubicacion.z 0.5 with p.y 0.8 gives
        ' -0.3, so nothing moves.
        Dim promedioAltura As Double = ubicacion.z - p.y
        If promedioAltura < 0 Then
        ElseIf promedioAltura > 100 Then
        Else
            ' Signs are reversed from zoomInAPunto's mapping: x minus p.x, y plus p.z, height
            ' minus p.y.
            ubicacion.x = ubicacion.x - (p.x)
            ubicacion.y = ubicacion.y + (p.z)
            ubicacion.z = ubicacion.z - (p.y)
            apunta.x = apunta.x - (p.x)
            apunta.y = apunta.y + (p.z)
            apunta.z = apunta.z - (p.y)
        End If

    End Sub




    ''' <summary>
    ''' Vertical drag whose effect depends on the elevation of the line of sight, found as in
    ''' avanzar but with a 45 degree limit. Shallow views lift or lower camera and target together;
    ''' steep views slide them horizontally along the view instead.
    ''' </summary>
    Public Sub arrastrar_camara_verticalmente(valor As Double)
        Dim angulocambiovistahorizontal As Double
            Dim angulocambiovistavertical As Double
            Dim limiteangulo As Double
            Dim mod_directorUbicacionApunta As Double
            Dim mod_directorUbicacionApunta_proyectadoSobreXY As Double
            Dim directorUbicacionApunta As New punto3d
            directorUbicacionApunta.x = -(apunta.x - ubicacion.x)
            directorUbicacionApunta.y = -(apunta.y - ubicacion.y)
            directorUbicacionApunta.z = -(apunta.z - ubicacion.z)

            Dim distancia As Double = Calculador.distancia_3d(apunta.x, apunta.y, apunta.z, ubicacion.x, ubicacion.y, apunta.z)
            mod_directorUbicacionApunta_proyectadoSobreXY = Math.Sqrt((directorUbicacionApunta.x * directorUbicacionApunta.x) + (directorUbicacionApunta.y * directorUbicacionApunta.y))
            mod_directorUbicacionApunta = Calculador.distancia_3d(apunta, ubicacion)

            angulocambiovistavertical = Math.Acos(mod_directorUbicacionApunta_proyectadoSobreXY / mod_directorUbicacionApunta)
            angulocambiovistavertical = Calculador.sexagesimal(angulocambiovistavertical)

            angulocambiovistahorizontal = Math.Abs(angulocambiovistavertical)

            limiteangulo = 45.0
            Dim distanciaUbicacionApuntaActual As Double
            Dim factorDeMultiplicacionZoom As Double
            ' Example with the defaults: elevation about 19.5 degrees and distance 30 pick 0.5, so
            ' valor 1 raises both heights by 0.5; this band table matches
            ' arrastrar_camara_horizontalmente.
            If angulocambiovistahorizontal <= limiteangulo Then
                distanciaUbicacionApuntaActual = Calculador.distancia_3d(ubicacion, apunta)

                '0..2,2..10,10..50,50..100...

                '0.01....0.1....0.5....2.5

                If distanciaUbicacionApuntaActual < 10000000.0 And distanciaUbicacionApuntaActual >= 50.0 Then
                    factorDeMultiplicacionZoom = 2.5
                Else
                    If distanciaUbicacionApuntaActual < 50.0 And distanciaUbicacionApuntaActual >= 10.0 Then
                        factorDeMultiplicacionZoom = 0.5
                    Else
                        If distanciaUbicacionApuntaActual < 10.0 And distanciaUbicacionApuntaActual > 2.0 Then
                            factorDeMultiplicacionZoom = 0.1
                        Else
                            If distanciaUbicacionApuntaActual <= 2.0 Then
                                factorDeMultiplicacionZoom = 0.01

                            Else
                                    factorDeMultiplicacionZoom = 1.0
                            End If
                        End If

                    End If

                End If

                'Multiplicación por el valor que entrega el mouse, comprimido entre 0..1
                factorDeMultiplicacionZoom = factorDeMultiplicacionZoom * valor

                ubicacion.z = ubicacion.z + factorDeMultiplicacionZoom
                apunta.z = apunta.z + factorDeMultiplicacionZoom
            Else
                ' In a steep view, the horizontal part of the line of sight, normalized on x and
                ' y, gives the slide direction.
                directorUbicacionApunta = New punto3d
                directorUbicacionApunta.x = apunta.x - ubicacion.x
                directorUbicacionApunta.y = apunta.y - ubicacion.y
                directorUbicacionApunta.z = apunta.z - ubicacion.z
                Dim m As Double = Math.Sqrt((directorUbicacionApunta.x * directorUbicacionApunta.x) + (directorUbicacionApunta.y * directorUbicacionApunta.y))
                directorUbicacionApunta.x = directorUbicacionApunta.x / m
                directorUbicacionApunta.y = directorUbicacionApunta.y / m

                ' These bands differ from the shallow branch's: 2.5 from 50, 1 from 10 to 50, 0.25
                ' for every distance below 10, and 1.0 only at 1e7 or more.
                Dim distanciaUA As Double = Calculador.distancia_3d(ubicacion, apunta)

                '0..2,2..10,10..50,50..100...
                If distanciaUA < 10000000.0 And distanciaUA >= 50.0 Then
                    factorDeMultiplicacionZoom = 2.5
                Else
                    If distanciaUA < 50.0 And distanciaUA >= 10.0 Then
                        factorDeMultiplicacionZoom = 1
                    Else
                        If distanciaUA < 10.0 And distanciaUA > 2.0 Then
                            factorDeMultiplicacionZoom = 0.25
                        Else
                            If distanciaUA <= 2.0 Then
                                factorDeMultiplicacionZoom = 0.25

                            Else
                                    factorDeMultiplicacionZoom = 1.0
                            End If
                        End If
                    End If
                End If

                Dim multiplicadorInversionEnel_Z As Double = 1.0
                ' Flipping the sign when the target is above the camera makes positive valor slide
                ' toward the target when looking down and away from it when looking up.
                If apunta.z > ubicacion.z Then
                    multiplicadorInversionEnel_Z = -1.0
                End If

                ' Example: camera (0,-5,20) with target at the origin has an elevation near 76
                ' degrees and a distance near 20.6, giving 1; valor 0.5 then moves both y values
                ' by +0.5.
                factorDeMultiplicacionZoom = factorDeMultiplicacionZoom * valor

                ubicacion.x = ubicacion.x + (directorUbicacionApunta.x * factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z)
                ubicacion.y = ubicacion.y + (directorUbicacionApunta.y * factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z)
                apunta.x = apunta.x + (directorUbicacionApunta.x * factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z)
                apunta.y = apunta.y + (directorUbicacionApunta.y * factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z)
            End If


    End Sub

    ''' <summary>
    ''' Same sideways pan as arrastrar_camara_horizontalmente, but valor only gives a direction and
    ''' the steps are larger: 5, 2, 0.5 and 0.5 by band, 2.0 at 1e7 or more. Example: distance 30
    ''' moves both points 2 units, whatever the size of valor.
    ''' </summary>
    Public Sub arrastrar_camara_horizontalmenteRESPALDO(valor As Double)

        Dim factorDeMultiplicacionZoom As Double

        Dim multiplicadorInversionEnXAvanzar As Double
        If valor > 0 Then 'hacia delante
            multiplicadorInversionEnXAvanzar = 1.0
        Else 'si es cero también es para atrás, con valor negativo (abajo)
            multiplicadorInversionEnXAvanzar = -1.0
        End If

        Dim directorUbicacionApunta As New punto3d
        directorUbicacionApunta.x = apunta.x - ubicacion.x
        directorUbicacionApunta.y = apunta.y - ubicacion.y
        directorUbicacionApunta.z = apunta.z - ubicacion.z


        directorUbicacionApunta = DirectCast(Calculador.rotar_en_z(directorUbicacionApunta, 90), punto3d)
        Dim m As Double = Math.Sqrt((directorUbicacionApunta.x * directorUbicacionApunta.x) + (directorUbicacionApunta.y * directorUbicacionApunta.y))
        directorUbicacionApunta.x = directorUbicacionApunta.x / m
        directorUbicacionApunta.y = directorUbicacionApunta.y / m


        Dim distancia As Double = Calculador.distancia_3d(ubicacion, apunta)

        '0..2,2..10,10..50,50..100...
        If distancia < 10000000.0 And distancia >= 50.0 Then
            factorDeMultiplicacionZoom = 5
        Else
            If distancia < 50.0 And distancia >= 10.0 Then
                factorDeMultiplicacionZoom = 2.0
            Else
                If distancia < 10.0 And distancia > 2.0 Then
                    factorDeMultiplicacionZoom = 0.5
                Else
                    If distancia <= 2.0 Then
                        factorDeMultiplicacionZoom = 0.5

                    Else
                        factorDeMultiplicacionZoom = 2.0
                    End If
                End If
            End If
        End If

        ubicacion.x = ubicacion.x + (directorUbicacionApunta.x * multiplicadorInversionEnXAvanzar * factorDeMultiplicacionZoom)
        ubicacion.y = ubicacion.y + (directorUbicacionApunta.y * multiplicadorInversionEnXAvanzar * factorDeMultiplicacionZoom)
        apunta.x = apunta.x + (directorUbicacionApunta.x * multiplicadorInversionEnXAvanzar * factorDeMultiplicacionZoom)
        apunta.y = apunta.y + (directorUbicacionApunta.y * multiplicadorInversionEnXAvanzar * factorDeMultiplicacionZoom)

    End Sub

    ''' <summary>
    ''' Sign-only counterpart of arrastrar_camara_verticalmente, with the same 45 degree split and
    ''' the larger 5, 2, 0.5, 0.5 steps in both branches.
    ''' </summary>
    Public Sub arrastrar_camara_verticalmenteRESPALDO(valor As Double)
        Dim angulocambiovistahorizontal As Double
        Dim angulocambiovistavertical As Double
        Dim limiteangulo As Double
        Dim mod_directorUbicacionApunta As Double
        Dim mod_directorUbicacionApunta_proyectadoSobreXY As Double
        Dim directorUbicacionApunta As New punto3d
        directorUbicacionApunta.x = -(apunta.x - ubicacion.x)
        directorUbicacionApunta.y = -(apunta.y - ubicacion.y)
        directorUbicacionApunta.z = -(apunta.z - ubicacion.z)

        Dim distancia As Double = Calculador.distancia_3d(apunta.x, apunta.y, apunta.z, ubicacion.x, ubicacion.y, apunta.z)
        mod_directorUbicacionApunta_proyectadoSobreXY = Math.Sqrt((directorUbicacionApunta.x * directorUbicacionApunta.x) + (directorUbicacionApunta.y * directorUbicacionApunta.y))
        mod_directorUbicacionApunta = Calculador.distancia_3d(apunta, ubicacion)

        angulocambiovistavertical = Math.Acos(mod_directorUbicacionApunta_proyectadoSobreXY / mod_directorUbicacionApunta)
        angulocambiovistavertical = Calculador.sexagesimal(angulocambiovistavertical)

        angulocambiovistahorizontal = Math.Abs(angulocambiovistavertical)

        limiteangulo = 45.0
        Dim distanciaUbicacionApuntaActual As Double
        Dim factorDeMultiplicacionZoom As Double
        If angulocambiovistahorizontal <= limiteangulo Then
            Dim multiplicadorInversionEnel_Z_Arriba_1 As Double
            If valor > 0 Then
                multiplicadorInversionEnel_Z_Arriba_1 = 1.0
            Else
                multiplicadorInversionEnel_Z_Arriba_1 = -1.0
            End If

            distanciaUbicacionApuntaActual = Calculador.distancia_3d(ubicacion, apunta)

            '0..2,2..10,10..50,50..100...

            If distanciaUbicacionApuntaActual < 10000000.0 And distanciaUbicacionApuntaActual >= 50.0 Then
                factorDeMultiplicacionZoom = 5
            Else
                If distanciaUbicacionApuntaActual < 50.0 And distanciaUbicacionApuntaActual >= 10.0 Then
                    factorDeMultiplicacionZoom = 2.0
                Else
                    If distanciaUbicacionApuntaActual < 10.0 And distanciaUbicacionApuntaActual > 2.0 Then
                        factorDeMultiplicacionZoom = 0.5
                    Else
                        If distanciaUbicacionApuntaActual <= 2.0 Then
                            factorDeMultiplicacionZoom = 0.5

                        Else
                            factorDeMultiplicacionZoom = 2.0
                        End If
                    End If

                End If

            End If


            ' Example: distance 30 lifts or lowers both heights by 2.
            ubicacion.z = ubicacion.z + (factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z_Arriba_1)
            apunta.z = apunta.z + (factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z_Arriba_1)
        Else
            Dim multiplicadorInversionEnel_Z_Arriba_0 As Double
            If valor > 0 Then
                multiplicadorInversionEnel_Z_Arriba_0 = 1.0
            Else
                multiplicadorInversionEnel_Z_Arriba_0 = -1.0
            End If
            directorUbicacionApunta = New punto3d
            directorUbicacionApunta.x = apunta.x - ubicacion.x
            directorUbicacionApunta.y = apunta.y - ubicacion.y
            directorUbicacionApunta.z = apunta.z - ubicacion.z
            Dim m As Double = Math.Sqrt((directorUbicacionApunta.x * directorUbicacionApunta.x) + (directorUbicacionApunta.y * directorUbicacionApunta.y))
            directorUbicacionApunta.x = directorUbicacionApunta.x / m
            directorUbicacionApunta.y = directorUbicacionApunta.y / m

            Dim distanciaUA As Double = Calculador.distancia_3d(ubicacion, apunta)

            '0..2,2..10,10..50,50..100...
            If distanciaUA < 10000000.0 And distanciaUA >= 50.0 Then
                factorDeMultiplicacionZoom = 5
            Else
                If distanciaUA < 50.0 And distanciaUA >= 10.0 Then
                    factorDeMultiplicacionZoom = 2.0
                Else
                    If distanciaUA < 10.0 And distanciaUA > 2.0 Then
                        factorDeMultiplicacionZoom = 0.5
                    Else
                        If distanciaUA <= 2.0 Then
                            factorDeMultiplicacionZoom = 0.5

                        Else
                            factorDeMultiplicacionZoom = 2.0
                        End If
                    End If
                End If
            End If

            ' Here the valor sign and the target-above sign multiply, so a negative valor while
            ' looking up (both -1) slides toward the target.
            Dim multiplicadorInversionEnel_Z As Double = 1.0
            If apunta.z > ubicacion.z Then
                multiplicadorInversionEnel_Z = -1.0
            End If


            ubicacion.x = ubicacion.x + (directorUbicacionApunta.x * multiplicadorInversionEnel_Z_Arriba_0 * factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z)
            ubicacion.y = ubicacion.y + (directorUbicacionApunta.y * multiplicadorInversionEnel_Z_Arriba_0 * factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z)
            apunta.x = apunta.x + (directorUbicacionApunta.x * multiplicadorInversionEnel_Z_Arriba_0 * factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z)
            apunta.y = apunta.y + (directorUbicacionApunta.y * multiplicadorInversionEnel_Z_Arriba_0 * factorDeMultiplicacionZoom * multiplicadorInversionEnel_Z)
        End If


    End Sub

    ''' <summary>
    ''' Moves only the camera along the 3D line of sight toward the fixed target, shortening the
    ''' distance by 5, 2 or 1 by band and not at all at 2 or less.
    ''' </summary>
    Public Sub zoomIn()
        Dim factorDeMultiplicacionZoom As Double
        Dim directorUbicacionApunta As New punto3d
        directorUbicacionApunta.x = apunta.x - ubicacion.x
        directorUbicacionApunta.y = apunta.y - ubicacion.y
        directorUbicacionApunta.z = apunta.z - ubicacion.z
        directorUbicacionApunta = Calculador.normalizaVector(directorUbicacionApunta)

        Dim distancia As Double = Calculador.distancia_3d(ubicacion, apunta)

        '0..2,2..10,10..50,50..100...
        If distancia < 10000000.0 And distancia >= 50.0 Then
            factorDeMultiplicacionZoom = 5
        Else
            If distancia < 50.0 And distancia >= 10.0 Then
                factorDeMultiplicacionZoom = 2
            Else
                If distancia < 10.0 And distancia > 2.0 Then
                    factorDeMultiplicacionZoom = 1
                Else
                    ' A zero step at 2 or less stops the approach. Each band's step is smaller
                    ' than its lower bound, so a camera starting more than 2 units away never ends
                    ' closer than 1. Example: 12 goes to 10, then 8, then down by 1 to 2, where it
                    ' stops.
                    If distancia <= 2.0 Then
                        factorDeMultiplicacionZoom = 0.00

                    Else
                        factorDeMultiplicacionZoom = 2
                    End If
                End If
            End If
        End If

        ubicacion.x = ubicacion.x + (directorUbicacionApunta.x * factorDeMultiplicacionZoom)
        ubicacion.y = ubicacion.y + (directorUbicacionApunta.y * factorDeMultiplicacionZoom)
        ubicacion.z = ubicacion.z + (directorUbicacionApunta.z * factorDeMultiplicacionZoom)

    End Sub

    ''' <summary>
    ''' Backs the camera away from the fixed target along the line of sight. Steps are 5, 2, 1 and 1
    ''' by band, so unlike zoomIn it still moves at 2 or less. Example: distance 9 grows to 10, then
    ''' by 2 at a time.
    ''' </summary>
    Public Sub zoomOut()
        Dim factorDeMultiplicacionZoom As Double
        Dim directorUbicacionApunta As New punto3d
        directorUbicacionApunta.x = apunta.x - ubicacion.x
        directorUbicacionApunta.y = apunta.y - ubicacion.y
        directorUbicacionApunta.z = apunta.z - ubicacion.z
        directorUbicacionApunta = Calculador.normalizaVector(directorUbicacionApunta)


        Dim distancia As Double = Calculador.distancia_3d(ubicacion, apunta)

        '0..2,2..10,10..50,50..100...
        If distancia < 10000000.0 And distancia >= 50.0 Then
            factorDeMultiplicacionZoom = 5
        Else
            If distancia < 50.0 And distancia >= 10.0 Then
                factorDeMultiplicacionZoom = 2
            Else
                If distancia < 10.0 And distancia > 2.0 Then
                    factorDeMultiplicacionZoom = 1
                Else
                    If distancia <= 2.0 Then
                        factorDeMultiplicacionZoom = 1

                    Else
                        factorDeMultiplicacionZoom = 2
                    End If
                End If
            End If
        End If

        ubicacion.x = ubicacion.x - (directorUbicacionApunta.x * factorDeMultiplicacionZoom)
        ubicacion.y = ubicacion.y - (directorUbicacionApunta.y * factorDeMultiplicacionZoom)
        ubicacion.z = ubicacion.z - (directorUbicacionApunta.z * factorDeMultiplicacionZoom)

    End Sub


    '--------------------------------------------------------------------------------------------------------

    Public Sub rotar_camara_verticalmente(valor As Double)
        ' Orbits the camera up or down around the target: the offset is turned about z to cancel
        ' its heading, rotated by valor with rotar_en_y, then turned back.
        Dim anguloalapuntar, anguloCancelacionActual As Double
        Dim directorUbicacionApunta As New punto3d

        directorUbicacionApunta.x = ubicacion.x - apunta.x
        directorUbicacionApunta.y = ubicacion.y - apunta.y
        directorUbicacionApunta.z = ubicacion.z - apunta.z

        ' Heading of the camera's offset in the xy plane; the defaults give atan2(-20, -20), that
        ' is -135 degrees.
        anguloCancelacionActual = Calculador.sexagesimal(Math.Atan2(directorUbicacionApunta.y,
                                                                      directorUbicacionApunta.x))
        'primero las roto en z --- una por una
        directorUbicacionApunta = Calculador.rotar_en_z(directorUbicacionApunta, -anguloCancelacionActual)
        ' With the heading cancelled, atan2(z, x) reads the offset's elevation in the xz plane.
        anguloalapuntar = Calculador.sexagesimal(Math.Atan2(directorUbicacionApunta.z, directorUbicacionApunta.x))

        ' A step is zeroed when valor is positive and the elevation is at least 90, or negative
        ' and at most -90; every other step rotates.
        If (Math.Sign(valor) = 1) And (anguloalapuntar >= 90) Then 'yendo hacia arriba
            valor = 0
        End If
        If (Math.Sign(valor) = -1) And (anguloalapuntar <= -90) Then 'yendo hacia abajo
            valor = 0
        End If

        directorUbicacionApunta = Calculador.rotar_en_y(directorUbicacionApunta, valor)
        ' Rotating back by the heading restores the original horizontal direction of the offset.
        directorUbicacionApunta = Calculador.rotar_en_z(directorUbicacionApunta, anguloCancelacionActual)
        ' The rotated offset is added back to the target, so the camera stays on its orbit.
        ubicacion.x = directorUbicacionApunta.x + apunta.x
        ubicacion.y = directorUbicacionApunta.y + apunta.y
        ubicacion.z = directorUbicacionApunta.z + apunta.z
    End Sub


    ''' <summary>
    ''' Turns the target-to-camera offset with rotar_en_z by -valor and adds it back to the target,
    ''' which does not move.
    ''' </summary>
    Public Sub rotar_camara_horizontalmente(valor As Double)
        Dim directorUbicacionApunta As New punto3d
        directorUbicacionApunta.x = ubicacion.x - apunta.x
        directorUbicacionApunta.y = ubicacion.y - apunta.y
        directorUbicacionApunta.z = ubicacion.z - apunta.z

        directorUbicacionApunta = Calculador.rotar_en_z(directorUbicacionApunta, -valor)
        ubicacion.x = directorUbicacionApunta.x + apunta.x
        ubicacion.y = directorUbicacionApunta.y + apunta.y
        ubicacion.z = directorUbicacionApunta.z + apunta.z

    End Sub

    ''' <summary>
    ''' Picks a step from the camera's distance to the world origin, not to the target: 5 from 50 up
    ''' to 1e7, 2 from 10 to 50, and 1 above 2 and below 10. The defaults give 30, so 2, returned as
    ''' Object.
    ''' </summary>
    Private Function entregaFactorDeMultiplicacionZoom() As Object
        Dim factorDeMultiplicacionZoom = New Double()
        Dim distancia As Double = Math.Sqrt(ubicacion.x * ubicacion.x + ubicacion.y * ubicacion.y + ubicacion.z * ubicacion.z)

        If distancia < 10000000 And distancia >= 50 Then
            factorDeMultiplicacionZoom = 5
        Else
            If distancia < 50 And distancia >= 10 Then
                factorDeMultiplicacionZoom = 2
            Else
                If distancia < 10 And distancia > 2 Then
                    factorDeMultiplicacionZoom = 1
                Else
                    ' Both remaining branches give 2, so exactly 2, anything below 2, and 1e7 or
                    ' more all get 2.
                    If distancia < 2 And distancia >= 1 Then
                        factorDeMultiplicacionZoom = 2
                    Else
                        factorDeMultiplicacionZoom = 2
                    End If
                End If
            End If
        End If
        Return factorDeMultiplicacionZoom
    End Function


End Class
