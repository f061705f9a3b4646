''' <summary>
''' State of the 3D view's audience mode: three clicks make an audience plane. The first two
''' points are the ends of the near edge and the third lies on the far edge. Shared, so one state
''' for the whole process. Incoming points are copied, since the view hands over real model
''' points.
''' </summary>
Public Class datosModoAudiencia
    Public Shared p1 As New punto3d
    Public Shared p2 As New punto3d
    Public Shared booleanP1Elegido As Boolean = False
    ''' <summary>
    ''' True while the audience mode is on, so a row's "1" button takes the drawn plane; False in
    ''' floor-point mode, where it takes only the stored point.
    ''' </summary>
    Public Shared recibiendoAudienciaYNoPunto As Boolean = False

    Private Shared booleanP2Elegido As Boolean = False
    Private Shared booleanP3Elegido As Boolean = False
    Private Shared p3 As New punto3d
    Private Shared audienciaAuxiliar As Superficie_de_audiencia = New Superficie_de_audiencia

    ''' <summary>
    ''' Below this (1 mm) two points count as the same and three as collinear.
    ''' </summary>
    Private Const tolerancia As Double = 0.001

    ''' <summary>
    ''' Fills p1, then p2, then the third point. A third point that gives no plane (see
    ''' is3erPuntoValido) is ignored, so the mode keeps waiting for a valid one.
    ''' </summary>
    Public Shared Sub recibe_punto(p As punto3d)
        If Not booleanP1Elegido Then
            p1.setPoint3d(p)
            booleanP1Elegido = True
        ElseIf Not booleanP2Elegido Then
            p2.setPoint3d(p)
            booleanP2Elegido = True
        ElseIf Not booleanP3Elegido Then
            If is3erPuntoValido(p) Then
                p3.setPoint3d(p)
                booleanP3Elegido = True
            End If
        End If
    End Sub

    Public Shared Function getBooleanEligiendoSegundoPunto() As Boolean
        Return booleanP1Elegido And Not booleanP2Elegido
    End Function

    Public Shared Function getBooleanEligiendoTercerPunto() As Boolean
        Return booleanP1Elegido And booleanP2Elegido And Not booleanP3Elegido
    End Function

    Public Shared Function isAudienciaLista() As Boolean
        Return booleanP1Elegido And booleanP2Elegido And booleanP3Elegido
    End Function

    Public Shared Sub resetP1P2P3()
        booleanP1Elegido = False
        booleanP2Elegido = False
        booleanP3Elegido = False
        p1.setXYZ(0, 0, 0)
        p2.setXYZ(0, 0, 0)
        p3.setXYZ(0, 0, 0)
    End Sub

    ''' <summary>
    ''' False when p1 and p2 coincide in plan, or when p lies on the near edge's line (no
    ''' horizontal run and no rise from it), since no plane follows from collinear points.
    ''' </summary>
    Public Shared Function is3erPuntoValido(p As punto3d) As Boolean
        If anchoEnPlanta() <= tolerancia Then
            Return False
        End If
        Dim avance As Double = avanceHorizontal(p)
        Dim subida As Double = p.z - (p1.z + p2.z) / 2
        Return Math.Sqrt(avance * avance + subida * subida) > tolerancia
    End Function

    ''' <summary>
    ''' The plane from p1, p2 and the third point p: ubicacion is the midpoint of p1 and p2, both
    ''' widths are their distance in plan, the heading is square to p1-p2 towards p, L reaches p's
    ''' distance from that edge, and the inclination rises to p's height. Call only when
    ''' is3erPuntoValido(p).
    ''' </summary>
    Public Shared Function getAudiencia(p As punto3d) As Superficie_de_audiencia
        Dim s As New Superficie_de_audiencia
        Dim medio As New punto3d((p1.x + p2.x) / 2, (p1.y + p2.y) / 2, (p1.z + p2.z) / 2)
        Dim ancho As Double = anchoEnPlanta()
        Dim direccion As punto3d = direccionHaciaTercerPunto(p)
        Dim avance As Double = avanceHorizontal(p)
        Dim subida As Double = p.z - medio.z

        s.setUbicacion(medio)
        s.setAncho1(ancho)
        s.setAncho2(ancho)
        s.setRotacion(Calculador.sexagesimal(Math.Atan2(direccion.y, direccion.x)))
        s.setL(Math.Sqrt(avance * avance + subida * subida))
        s.setAlfa(Calculador.sexagesimal(Math.Atan2(subida, avance)))
        s.actualizar_puntos()
        Return s
    End Function

    Public Shared Sub setAudienciaAuxiliar(s As Superficie_de_audiencia)
        audienciaAuxiliar = s
    End Sub

    Public Shared Function getAudienciaAuxiliar() As Superficie_de_audiencia
        Return audienciaAuxiliar
    End Function

    Private Shared Function anchoEnPlanta() As Double
        Return Math.Sqrt((p2.x - p1.x) * (p2.x - p1.x) + (p2.y - p1.y) * (p2.y - p1.y))
    End Function

    ''' <summary>
    ''' Unit vector in plan, square to p1-p2, on the side of p (the left-hand one when p is on
    ''' the line).
    ''' </summary>
    Private Shared Function direccionHaciaTercerPunto(p As punto3d) As punto3d
        Dim ancho As Double = anchoEnPlanta()
        Dim n As New punto3d(-(p2.y - p1.y) / ancho, (p2.x - p1.x) / ancho, 0)
        Dim medioX As Double = (p1.x + p2.x) / 2
        Dim medioY As Double = (p1.y + p2.y) / 2
        If (p.x - medioX) * n.x + (p.y - medioY) * n.y < 0 Then
            n.setXYZ(-n.x, -n.y, 0)
        End If
        Return n
    End Function

    ''' <summary>
    ''' Distance in plan from p to the line through p1 and p2, never negative.
    ''' </summary>
    Private Shared Function avanceHorizontal(p As punto3d) As Double
        Dim n As punto3d = direccionHaciaTercerPunto(p)
        Return (p.x - (p1.x + p2.x) / 2) * n.x + (p.y - (p1.y + p2.y) / 2) * n.y
    End Function
End Class
