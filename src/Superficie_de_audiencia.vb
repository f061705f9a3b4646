''' <summary>
''' An audience plane. ubicacion is the midpoint of the near edge. The plane runs L along its
''' heading (rotacion, degrees about z) and rises by its inclination (alfa, degrees), so the far
''' edge is L·cos(alfa) away horizontally and L·sin(alfa) higher. The near edge is ancho1 wide and
''' the far edge ancho2, both centred on the heading. actualizar_puntos rebuilds the corners, the
''' normal, the plane coefficients and the SPL grid from these values.
''' </summary>
<Serializable()> Public Class Superficie_de_audiencia
    ''' <summary>
    ''' Upper limits for L and the widths. At the finest HD cell (0.25) this gives at most 400
    ''' cells per side, under Malla_de_spl.maximo_de_divisiones.
    ''' </summary>
    Public Shared maximoAncho As Double = 100
    Public Shared maximoL As Double = 100

    Public estado As Boolean
    ''' <summary>
    ''' Set by Projecto.autorizacionDeSuperficies: on, on a layer that is on, and soloed when a
    ''' solo is active.
    ''' </summary>
    Public autorizado As Boolean
    Public locked_anchos As Boolean
    Public isTransparente As Boolean
    Public ubicacion As punto3d
    Public L As Double
    Public ancho1 As Double
    Public ancho2 As Double
    Public nombre As String = ""
    Public colorR As Integer
    Public colorG As Integer
    Public colorB As Integer
    Public numero_propio As Integer
    ''' <summary>
    ''' Set only by Projecto.New; Nothing for planes created elsewhere, so nothing here reads it.
    ''' </summary>
    Public project As Projecto

    ''' <summary>
    ''' Corners: p(5) and p(3) are the left and right ends of the near edge, p(6) and p(4) of the
    ''' far edge (left is +y before the heading is applied), so 5, 3, 4, 6 goes round the plane.
    ''' p(1) and p(2) are the centres of the near and far edges. p(7)–p(8) is the near edge again
    ''' and p(9)–p(10) a unit tick along the normal from the centre; both are drawn in red to show
    ''' the front and the receiving side.
    ''' </summary>
    Public p(10) As punto3d
    Public vector_normal As punto3d
    ''' <summary>
    ''' Plane coefficients in the convention the shadow and laser code read: B·x + A·y + C·z + D = 0,
    ''' so B is the x coefficient and A the y coefficient.
    ''' </summary>
    Public A As Double
    Public B As Double
    Public C As Double
    Public D As Double
    Public malla As Malla_de_spl

    Dim alfa As Double
    Dim rotacion As Double
    Dim solo As Boolean
    Dim selected As Boolean
    Dim layer As Integer = 1
    Dim invertido As Boolean
    Dim id As Integer

    ''' <summary>
    ''' Builds every point and the grid and leaves the plane with the reset values, off, with its
    ''' points already computed, so callers that never run actualizar_puntos get a usable plane.
    ''' </summary>
    Public Sub New()
        ubicacion = New punto3d
        vector_normal = New punto3d
        For i = 0 To p.Length - 1
            p(i) = New punto3d
        Next
        malla = New Malla_de_spl
        resetAudiencia()
    End Sub

    ''' <summary>
    ''' Off, at (0,0,0), 20 by 20, flat, heading 0, no name, opaque, layer 1, not soloed or
    ''' selected. The colour is the mic palette colour of the own number for 1 to 10 and the
    ''' default audience colour otherwise, as Projecto's reset gives.
    ''' </summary>
    Public Sub resetAudiencia()
        setOn(False)
        setUbicacionXYZ(0, 0, 0)
        setL(20)
        setAncho1(20)
        setAncho2(20)
        setAlfa(0)
        setRotacion(0)
        setNombre("")
        setTransparent(False)
        If numero_propio >= 1 And numero_propio <= 10 Then
            setColor(Colores.coloresDeMics(numero_propio))
        Else
            setColor(Colores.audienciasColorPorDefecto)
        End If
        setLayer(1)
        setSolo(False)
        setSelected(False)
        actualizar_puntos()
    End Sub

    ''' <summary>
    ''' Local points (x along the heading, y to the left, z up) are inclined by alfa about y,
    ''' turned by rotacion about z and moved to ubicacion. The grid is rebuilt at
    ''' Config.Ancho_de_cuadrilatero with at least 2 points per side, like the HD grid.
    ''' </summary>
    Public Sub actualizar_puntos()
        Dim l_(8) As punto3d
        For i = 1 To 8
            l_(i) = New punto3d
        Next
        l_(5).setXYZ(0, ancho1 / 2, 0)
        l_(3).setXYZ(0, -ancho1 / 2, 0)
        l_(6).setXYZ(L, ancho2 / 2, 0)
        l_(4).setXYZ(L, -ancho2 / 2, 0)
        l_(1).setXYZ(0, 0, 0)
        l_(2).setXYZ(L, 0, 0)
        l_(7).setPoint3d(l_(5))
        l_(8).setPoint3d(l_(3))

        For i = 1 To 8
            p(i).setPoint3d(aGlobal(l_(i)))
        Next

        Dim n As punto3d = rotar_en_z(rotar_en_y(New punto3d(0, 0, 1), alfa), rotacion)
        If invertido Then
            n.setXYZ(-n.x, -n.y, -n.z)
        End If
        vector_normal.setPoint3d(n)

        B = n.x
        A = n.y
        C = n.z
        D = -(n.x * ubicacion.x + n.y * ubicacion.y + n.z * ubicacion.z)

        Dim centro As punto3d = getPuntoCentral()
        p(9).setPoint3d(centro)
        p(10).setXYZ(centro.x + n.x, centro.y + n.y, centro.z + n.z)

        Dim nx As Integer = Math.Max(2, CInt(Math.Round(Math.Max(ancho1, ancho2) / Config.Ancho_de_cuadrilatero)))
        Dim ny As Integer = Math.Max(2, CInt(Math.Round(L / Config.Ancho_de_cuadrilatero)))
        ' Copies, because actualiza_malla takes the corner objects into its own grid.
        malla.Set4Puntos(New punto3d(p(6).x, p(6).y, p(6).z), New punto3d(p(4).x, p(4).y, p(4).z),
                         New punto3d(p(5).x, p(5).y, p(5).z), New punto3d(p(3).x, p(3).y, p(3).z))
        ' Same size: the existing grid is refilled in place instead of reallocated, since this
        ' runs on every edit and on every paint with probes on.
        If malla.numero_de_x = nx And malla.numero_de_y = ny Then
            malla.actualiza_malla()
        Else
            malla.cambia_resolucion(nx, ny)
        End If
    End Sub

    ''' <summary>
    ''' Local point to project axes: incline, turn, then move to ubicacion.
    ''' </summary>
    Private Function aGlobal(local As punto3d) As punto3d
        Dim g As punto3d = rotar_en_z(rotar_en_y(local, alfa), rotacion)
        g.autoSumaPunto(ubicacion)
        Return g
    End Function

    ''' <summary>
    ''' q is taken to lie on the plane already. It belongs when, in the plane's own frame, it is
    ''' between the near and far edges and within the width interpolated between ancho1 and
    ''' ancho2 at that distance, with a tolerance of 1 mm. A NaN point never belongs.
    ''' </summary>
    Public Function pertenece(q As punto3d) As Boolean
        Const tolerancia As Double = 0.001
        Dim d As New punto3d(q.x - ubicacion.x, q.y - ubicacion.y, q.z - ubicacion.z)
        Dim local As punto3d = rotar_en_y(rotar_en_z(d, -rotacion), -alfa)
        Dim t As Double = 0
        If L > 0 Then
            t = local.x / L
        End If
        Dim medioAncho As Double = (ancho1 + (ancho2 - ancho1) * t) / 2
        Return local.x >= -tolerancia And local.x <= L + tolerancia And Math.Abs(local.y) <= medioAncho + tolerancia
    End Function

    ''' <summary>
    ''' The mean of the four corners.
    ''' </summary>
    Public Function getPuntoCentral() As punto3d
        Return New punto3d((p(3).x + p(4).x + p(5).x + p(6).x) / 4,
                           (p(3).y + p(4).y + p(5).y + p(6).y) / 4,
                           (p(3).z + p(4).z + p(5).z + p(6).z) / 4)
    End Function

    ''' <summary>
    ''' Covers the floor image: its rectangle is x 0..largo and y ±ancho/2 about its ubicacion,
    ''' turned by its rotacion, the same frame as this plane. The plane is switched on.
    ''' </summary>
    Public Sub adaptateATextura(t As WireframeParaTextura)
        setUbicacion(t.ubicacion)
        setRotacion(t.rotacion)
        setAlfa(0)
        setL(t.largo)
        setAncho1(t.ancho)
        setAncho2(t.ancho)
        setOn(True)
        actualizar_puntos()
    End Sub

    Public Sub setOn(b As Boolean)
        estado = b
    End Sub
    Public Function isOn() As Boolean
        Return estado
    End Function
    Public Function isOFF() As Boolean
        Return Not estado
    End Function

    ''' <summary>
    ''' Copies the coordinates; the caller's point (often the shared pMemoria) stays separate.
    ''' </summary>
    Public Sub setUbicacion(u As punto3d)
        ubicacion.setPoint3d(u)
    End Sub
    Public Sub setUbicacionXYZ(x As Double, y As Double, z As Double)
        ubicacion.setXYZ(x, y, z)
    End Sub
    Public Sub setUbicacion_X(valor As Double)
        ubicacion.x = valor
    End Sub
    Public Sub setUbicacion_Y(valor As Double)
        ubicacion.y = valor
    End Sub
    Public Sub setUbicacion_Z(valor As Double)
        ubicacion.z = valor
    End Sub

    Public Sub setL(valor As Double)
        L = valor
    End Sub
    Public Sub setAncho1(valor As Double)
        ancho1 = valor
    End Sub
    Public Sub setAncho2(valor As Double)
        ancho2 = valor
    End Sub

    ''' <summary>
    ''' Inclination in degrees, -90 to 90; positive raises the far edge.
    ''' </summary>
    Public Sub setAlfa(grados As Double)
        alfa = grados
    End Sub
    Public Function getAlfa() As Double
        Return alfa
    End Function
    ''' <summary>
    ''' Heading in degrees about z, -180 to 180; 0 runs along +x.
    ''' </summary>
    Public Sub setRotacion(grados As Double)
        rotacion = grados
    End Sub
    Public Function getRotacion() As Double
        Return rotacion
    End Function

    Public Sub setNombre(s As String)
        nombre = s
    End Sub

    Public Sub setColor(c As Color)
        colorR = c.R
        colorG = c.G
        colorB = c.B
    End Sub
    Public Sub setColorR(valor As Integer)
        colorR = valor
    End Sub
    Public Sub setColorG(valor As Integer)
        colorG = valor
    End Sub
    Public Sub setColorB(valor As Integer)
        colorB = valor
    End Sub

    Public Sub setSolo(b As Boolean)
        solo = b
    End Sub
    Public Function getSolo() As Boolean
        Return solo
    End Function

    Public Sub setSelected(b As Boolean)
        selected = b
    End Sub
    Public Function isSelected() As Boolean
        Return selected
    End Function

    Public Sub setTransparent(b As Boolean)
        isTransparente = b
    End Sub

    ''' <summary>
    ''' Index into project.layer, from 1.
    ''' </summary>
    Public Sub setLayer(valor As Integer)
        layer = valor
    End Sub
    Public Function getLayer() As Integer
        Return layer
    End Function

    ''' <summary>
    ''' The id is the plane's 1-based index in project.plano, and numero_propio follows it.
    ''' </summary>
    Public Sub setNumeroDeId(n As Integer)
        id = n
        numero_propio = n
    End Sub
    Public Function numero_de_id() As Integer
        Return id
    End Function

    ''' <summary>
    ''' Flips the normal, that is the side that receives; the plane itself does not move. Takes
    ''' effect at the next actualizar_puntos.
    ''' </summary>
    Public Sub setInvertido_en_perspectiva_de_lado_receptor_de_spl(b As Boolean)
        invertido = b
    End Sub
End Class
