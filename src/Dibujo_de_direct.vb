''' <summary>
''' Keeps a line drawing as a 1-based array of segments in local coordinates and computes their
''' placed coordinates. Callers add segments with añade_linea, set scale, Z rotation and location,
''' then call actualizarPuntos, which writes each segment's p1 and p2 by scaling its vertices,
''' rotating them about the Z axis through the local origin, and translating by ubicacion.
''' resetDrawing zeroes the count and restores scale 1, no rotation and the origin location. The
''' constructor calls it last, so the ten sample segments it builds stay in slots 1 to 10 but are
''' not counted. The on/off flag is only stored and returned.
''' </summary>
Public Class Dibujo_de_direct

    ''' <summary>
    ''' Shared upper bound for the segment array of every new instance; ReDim makes indices 0 to
    ''' this value valid, and slot 0 is never filled by the code here.
    ''' </summary>
    Public Shared numero_maximo_de_lineas As Integer = 1000000

    Private estado As Boolean = False
    Public ubicacion As punto3d
    Private rotacion_z As Double = 0
    Private scale As Double = 2
    ''' <summary>
    ''' Count of used slots, 1 to numero_de_lineas. setNumeroDeLineas changes it without touching
    ''' the array, so a larger value must only cover slots that already hold a Linea, or
    ''' actualizarPuntos reaches a Nothing element.
    ''' </summary>
    Public numero_de_lineas As Integer = 0
    Public linea() As Linea
    Public mesh As MeshDirect

    Public Function isOn()
        Return estado
    End Function

    Public Sub setOn(ByVal bool As Boolean)
        estado = bool
    End Sub

    Public Sub setScale(sca As Double)
        scale = sca
    End Sub
    Public Sub setRotationZ(rot As Double)
        rotacion_z = rot
    End Sub

    Public Function getRotationZ()
        Return rotacion_z
    End Function
    Public Function getScale()
        Return scale
    End Function

    Public Sub setNumeroDeLineas(n As Integer)
        numero_de_lineas = n
    End Sub

    Public Sub New()
        ReDim linea(numero_maximo_de_lineas)
        ubicacion = New punto3d()
        numero_de_lineas = 0

        mesh = New MeshDirect()
        ' Only slots 1 to 100 get objects here; higher slots are created one at a time by
        ' añade_linea.
        For a = 1 To 100
            linea(a) = New Linea
        Next

        numero_de_lineas = 10
        linea(1).vertice1.x = 0
        linea(1).vertice1.y = 0
        linea(1).vertice1.z = 0
        linea(1).vertice2.x = 0.3
        linea(1).vertice2.y = 0
        linea(1).vertice2.z = 0

        linea(2).vertice1.x = 0.15
        linea(2).vertice1.y = 0
        linea(2).vertice1.z = 0
        linea(2).vertice2.x = 0.15
        linea(2).vertice2.y = 0
        linea(2).vertice2.z = -1.7

        linea(3).vertice1.x = -0.1
        linea(3).vertice1.y = 0
        linea(3).vertice1.z = -1.7
        linea(3).vertice2.x = 0.4
        linea(3).vertice2.y = 0
        linea(3).vertice2.z = -1.7

        linea(4).vertice1.x = 0.15
        linea(4).vertice1.y = 0.25
        linea(4).vertice1.z = -1.7
        linea(4).vertice2.x = 0.15
        linea(4).vertice2.y = -0.25
        linea(4).vertice2.z = -1.7

        linea(5).vertice1.x = 0.025
        linea(5).vertice1.y = 0
        linea(5).vertice1.z = 0.025
        linea(5).vertice2.x = -0.025
        linea(5).vertice2.y = 0
        linea(5).vertice2.z = 0.025

        linea(6).vertice1.x = -0.025
        linea(6).vertice1.y = 0
        linea(6).vertice1.z = 0.025
        linea(6).vertice2.x = -0.025
        linea(6).vertice2.y = 0
        linea(6).vertice2.z = -0.025

        linea(7).vertice1.x = -0.025
        linea(7).vertice1.y = 0
        linea(7).vertice1.z = -0.025
        linea(7).vertice2.x = 0.025
        linea(7).vertice2.y = 0
        linea(7).vertice2.z = -0.025

        linea(8).vertice1.x = 0.025
        linea(8).vertice1.y = 0
        linea(8).vertice1.z = -0.025
        linea(8).vertice2.x = 0.025
        linea(8).vertice2.y = 0
        linea(8).vertice2.z = 0.025

        linea(9).vertice1.x = -0.025
        linea(9).vertice1.y = 0
        linea(9).vertice1.z = 0.025
        linea(9).vertice2.x = 0.025
        linea(9).vertice2.y = 0
        linea(9).vertice2.z = -0.025

        linea(10).vertice1.x = 0.025
        linea(10).vertice1.y = 0
        linea(10).vertice1.z = 0.025
        linea(10).vertice2.x = -0.025
        linea(10).vertice2.y = 0
        linea(10).vertice2.z = -0.025




        ' Also sets scale to 1, so the field initializer of 2 never takes effect after
        ' construction.
        resetDrawing()

    End Sub

    Public Sub resetDrawing()
        numero_de_lineas = 0
        ubicacion.x = 0
        ubicacion.y = 0
        ubicacion.z = 0
        rotacion_z = 0
        scale = 1
        mesh.resetMesh()
    End Sub

    Public Sub añade_linea(x As Double, y As Double, z As Double, x1 As Double, y1 As Double, z1 As Double)
        ' There is no bound check: once the count reaches numero_maximo_de_lineas, the next call
        ' indexes past the array end and throws. A fresh Linea is created so nothing from an
        ' earlier object in that slot carries over.
        numero_de_lineas = numero_de_lineas + 1
        linea(numero_de_lineas) = New Linea
        With linea(numero_de_lineas)
            .vertice1.x = x
            .vertice1.y = y
            .vertice1.z = z
            .vertice2.x = x1
            .vertice2.y = y1
            .vertice2.z = z1
        End With
    End Sub

    Public Sub añade_linea(x As Double, y As Double, z As Double, x1 As Double, y1 As Double, z1 As Double, layer_ As String)
        numero_de_lineas = numero_de_lineas + 1
        linea(numero_de_lineas) = New Linea
        With linea(numero_de_lineas)
            .vertice1.x = x
            .vertice1.y = y
            .vertice1.z = z
            .vertice2.x = x1
            .vertice2.y = y1
            .vertice2.z = z1
            .layer = layer_
        End With
    End Sub

    ''' <summary>
    ''' Vertices are only read and p1/p2 are rebuilt from them, so repeated calls do not compound
    ''' the transform. Example: vertex (1,0,0) with scale 2, rotation 90 and location (5,0,0)
    ''' becomes (2,0,0), then about (0,2,0), then (5,2,0).
    ''' </summary>
    Public Sub actualizarPuntos()

        Dim a As Integer
        For a = 1 To numero_de_lineas
            linea(a).p1.x = linea(a).vertice1.x * scale
            linea(a).p1.y = linea(a).vertice1.y * scale
            linea(a).p1.z = linea(a).vertice1.z * scale

            linea(a).p2.x = linea(a).vertice2.x * scale
            linea(a).p2.y = linea(a).vertice2.y * scale
            linea(a).p2.z = linea(a).vertice2.z * scale

            ' Rotation comes before translation, so the drawing turns about its own origin rather
            ' than about the world origin.
            linea(a).p1 = rotar_en_z(linea(a).p1, rotacion_z)
            linea(a).p2 = rotar_en_z(linea(a).p2, rotacion_z)


            linea(a).p1.x = linea(a).p1.x + ubicacion.x
            linea(a).p1.y = linea(a).p1.y + ubicacion.y
            linea(a).p1.z = linea(a).p1.z + ubicacion.z

            linea(a).p2.x = linea(a).p2.x + ubicacion.x
            linea(a).p2.y = linea(a).p2.y + ubicacion.y
            linea(a).p2.z = linea(a).p2.z + ubicacion.z

        Next

    End Sub

    ''' <summary>
    ''' Builds a new point from the fields of p__ and changes only x and y; z passes through
    ''' unchanged, and angulo goes through funciones.radian before it is used.
    ''' </summary>
    Private Function rotar_en_z(p__ As punto3d, angulo As Double)
        Dim d As Double
        Dim ang As Double
        Dim ang_p As Double
        Dim p As New punto3d
        p.x = p__.x
        p.y = p__.y
        p.z = p__.z
        If angulo = 0 Then
            Return p
        End If

        ' A point on the Z axis has radius 0, so rotating it would return the same point.
        If p.y = 0 And p.x = 0 Then
            Return p
        End If

        ' The second point shares p.z, so this is the radius in the XY plane.
        d = funciones.distancia3d(p.x, p.y, p.z, 0, 0, p.z)
        ang_p = Math.Atan2(p.y, p.x)
        ang = funciones.radian(angulo) + ang_p
        p.x = d * Math.Cos(ang)
        p.y = d * Math.Sin(ang)

        Return p
    End Function

    ''' <summary>
    ''' The new location only shows in p1/p2 after the next actualizarPuntos.
    ''' </summary>
    Public Sub setUbicacionXYZ(x As Double, y As Double, z As Double)
        ubicacion.x = x
        ubicacion.y = y
        ubicacion.z = z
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

End Class
