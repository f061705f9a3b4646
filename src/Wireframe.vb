''' <summary>
''' Models a six-sided prism as polygon faces plus reference points: a laser direction, three axis
''' tips, a radiant point, a centre of gravity and two overhang points. It places them in space by
''' rotating about X, then Y, then Z, and then adding ubicacion. The constructor hard-codes the
''' model vertices, and centrar_caja_en_Y, centrar_caja_en_Z and invertirCajaEnX edit them in place.
''' actualizar_puntos applies the current rotation angles and location, which are set first through
''' the setters, to the faces' p points and the reference points. obtiene_angulo_yaw and
''' obtiene_angulo_roll take a point seen from a radiant point back into the box's unrotated frame
''' and store two angles. obtiene_indices_yaw_roll then turns those angles into 5-degree bin
''' indices.
''' </summary>
<Serializable()> Public Class Wireframe
    Public ubicacion As punto3d

    Public vertice_radiante As punto3d
    Public p_radiante As punto3d

    Public centroDeGravedad As punto3d

    ''' <summary>
    ''' Declared without a type, so it holds an Object; as the upper bound of cara it gives 1001
    ''' slots (0 to 1000), while every face loop uses only 1 to numero_de_caras.
    ''' </summary>
    Public numero_maximo_de_caras = 1000
    Public numero_de_caras As Integer = 0

    ''' <summary>
    ''' The constructor fills every slot with a new Poligono3d, including the unused ones and slot
    ''' 0.
    ''' </summary>
    Public cara(numero_maximo_de_caras) As Poligono3d

    Public numero_de_lineas As Integer = 0
    ''' <summary>
    ''' Only linea(0) is created in the constructor, and numero_de_lineas is not changed in this
    ''' class.
    ''' </summary>
    Public linea(50) As Linea

    ''' <summary>
    ''' A unit vector along +X; actualizar_puntos rotates it into p_vector_laser but adds no
    ''' ubicacion, so the result remains a direction rather than a position.
    ''' </summary>
    Public vector_laser As punto3d
    Public p_vector_laser As punto3d

    ''' <summary>
    ''' Unit axis vectors; actualizar_puntos rotates them and adds ubicacion, so pEscuadraX/Y/Z end
    ''' up as axis tips placed around the box's location.
    ''' </summary>
    Public verticeEscuadraX As punto3d
    Public verticeEscuadraY As punto3d
    Public verticeEscuadraZ As punto3d

    Public pEscuadraX As punto3d
    Public pEscuadraY As punto3d
    Public pEscuadraZ As punto3d

    ''' <summary>
    ''' Angles in degrees, applied in X, Y, Z order by actualizar_puntos and undone in Z, Y, X order
    ''' by the angle methods; only setRotacion_z folds its input.
    ''' </summary>
    Private rotacion_x As Double = 0
    Private rotacion_y As Double = 0
    Private rotacion_z As Double = 0
    Public inclinacionDeCajaLineArray As Double = 0

    Public angulo_yaw As Double
    Public angulo_roll As Double

    Public indice_yaw_inferior As Integer
    Public indice_roll_inferior As Integer

    Public indice_yaw_superior As Integer
    Public indice_roll_superior As Integer

    Public indice_yaw As Integer
    Public indice_roll As Integer

    ''' <summary>
    ''' For the overhang points, actualizar_puntos reads and rewrites the p fields themselves, not
    ''' the vertice fields, so each call transforms whatever the p fields already hold.
    ''' </summary>
    Public verticeSuperiorDeVolado As punto3d
    Public verticeInferiorDeVolado As punto3d
    Public pSuperiorDeVolado As punto3d
    Public pInferiorDeVolado As punto3d
    Public largoMaximoLaser As Double = 60.0#

    ''' <summary>
    ''' Creates every point object and hard-codes eight faces; vertices are numbered from 1, so
    ''' vertice index 0 is never assigned here.
    ''' </summary>
    Public Sub New()
        ubicacion = New punto3d
        vertice_radiante = New punto3d
        p_radiante = New punto3d

        centroDeGravedad = New punto3d

        For i As Integer = 0 To numero_maximo_de_caras
            cara(i) = New Poligono3d
        Next

        verticeInferiorDeVolado = New punto3d
        verticeSuperiorDeVolado = New punto3d
        pInferiorDeVolado = New punto3d
        pSuperiorDeVolado = New punto3d

        vector_laser = New punto3d
        vector_laser.x = 1
        vector_laser.y = 0
        vector_laser.z = 0
        p_vector_laser = New punto3d

        For i = 0 To 0
            linea(i) = New Linea
        Next

        linea(0).vertice2.x = 100

        numero_de_caras = 8

        vertice_radiante.setXYZ(0.00000001, 0.00000001, 0.00000001)

        verticeEscuadraX = New punto3d(1, 0, 0)
        verticeEscuadraY = New punto3d(0, 1, 0)
        verticeEscuadraZ = New punto3d(0, 0, 1)
        pEscuadraX = New punto3d
        pEscuadraY = New punto3d
        pEscuadraZ = New punto3d

        'las coordenadas del array estan en milimetros
        'el origen del 3d array se encuentra en el extremo sur (el origen de barrido)
        'la cara 1 es la cara inferior del lobulo de la japonesa
        cara(1).vertice(1).setXYZ(0.0, 0.36, 0.36)
        cara(1).vertice(2).setXYZ(0.0, -0.36, 0.36)
        cara(1).vertice(3).setXYZ(0.0, -0.36, -0.36)
        cara(1).vertice(4).setXYZ(0.0, 0.36, -0.36)
        ' Faces 1 to 6 are the walls of a prism whose XY outline is the hexagon (0,±0.36),
        ' (-0.08,±0.36), (-0.55,±0.07), extruded from z = -0.36 to z = 0.36.
        cara(1).numero_de_vertices = 4
        'la cara 2 es la cara oeste del lobulo
        cara(2).vertice(1).setXYZ(-0.08, 0.36, 0.36)
        cara(2).vertice(2).setXYZ(0.0, 0.36, 0.36)
        cara(2).vertice(3).setXYZ(0.0, 0.36, -0.36)
        cara(2).vertice(4).setXYZ(-0.08, 0.36, -0.36)
        cara(2).numero_de_vertices = 4
        'la cara 3 es la cara superior (oeste) de la japonesa
        cara(3).vertice(1).setXYZ(-0.55, 0.07, 0.36)
        cara(3).vertice(2).setXYZ(-0.08, 0.36, 0.36)
        cara(3).vertice(3).setXYZ(-0.08, 0.36, -0.36)
        cara(3).vertice(4).setXYZ(-0.55, 0.07, -0.36)
        cara(3).numero_de_vertices = 4
        'la cara 4 es la cara extremo de la japonesa
        cara(4).vertice(1).setXYZ(-0.55, -0.07, 0.36)
        cara(4).vertice(2).setXYZ(-0.55, 0.07, 0.36)
        cara(4).vertice(3).setXYZ(-0.55, 0.07, -0.36)
        cara(4).vertice(4).setXYZ(-0.55, -0.07, -0.36)
        cara(4).numero_de_vertices = 4
        'la cara 5 es la cara inferior (este) de la japonesa
        cara(5).vertice(1).setXYZ(-0.08, -0.36, 0.36)
        cara(5).vertice(2).setXYZ(-0.55, -0.07, 0.36)
        cara(5).vertice(3).setXYZ(-0.55, -0.07, -0.36)
        cara(5).vertice(4).setXYZ(-0.08, -0.36, -0.36)
        cara(5).numero_de_vertices = 4
        'la cara 6 es la cara este del lobulo
        cara(6).vertice(1).setXYZ(-0.08, -0.36, 0.36)
        cara(6).vertice(2).setXYZ(0.0, -0.36, 0.36)
        cara(6).vertice(3).setXYZ(0.0, -0.36, -0.36)
        cara(6).vertice(4).setXYZ(-0.08, -0.36, -0.36)
        cara(6).numero_de_vertices = 4
        'la cara 7 es la cara lateral muerta
        cara(7).vertice(1).setXYZ(0.0, -0.36, 0.36)
        cara(7).vertice(2).setXYZ(0.0, 0.36, 0.36)
        cara(7).vertice(3).setXYZ(-0.08, 0.36, 0.36)
        cara(7).vertice(4).setXYZ(-0.55, 0.07, 0.36)
        cara(7).vertice(5).setXYZ(-0.55, -0.07, 0.36)
        cara(7).vertice(6).setXYZ(-0.08, -0.36, 0.36)
        cara(7).vertice(7).setXYZ(0.0, -0.36, 0.36)
        ' Faces 7 and 8 are the caps at z = +0.36 and z = -0.36; each lists the six hexagon
        ' corners and repeats the first as vertex 7, so the outline closes.
        cara(7).numero_de_vertices = 7
        'la cara 8 es la cara lateral corredera
        cara(8).vertice(1).setXYZ(0.0, -0.36, -0.36)
        cara(8).vertice(2).setXYZ(0.0, 0.36, -0.36)
        cara(8).vertice(3).setXYZ(-0.08, 0.36, -0.36)
        cara(8).vertice(4).setXYZ(-0.55, 0.07, -0.36)
        cara(8).vertice(5).setXYZ(-0.55, -0.07, -0.36)
        cara(8).vertice(6).setXYZ(-0.08, -0.36, -0.36)
        cara(8).vertice(7).setXYZ(0.0, -0.36, -0.36)
        cara(8).numero_de_vertices = 7
    End Sub

    ''' <summary>
    ''' Finds the Y extent over the vertices of faces 1 to numero_de_caras and shifts each vertex by
    ''' the extent's midpoint so it is centred on 0. The sentinels assume coordinates lie between
    ''' -5000000 and 50000000. For the built-in box y spans -0.36..0.36, so nothing moves; a box
    ''' spanning 2..6 would move by -4 to span -2..2.
    ''' </summary>
    Public Sub centrar_caja_en_Y()
        Dim y_min As Double
        Dim y_max As Double

        y_max = -5000000
        y_min = 50000000

        For i = 1 To numero_de_caras

            For i2 = 1 To cara(i).numero_de_vertices

                If cara(i).vertice(i2).y > y_max Then
                    y_max = cara(i).vertice(i2).y
                End If
                If cara(i).vertice(i2).y < y_min Then
                    y_min = cara(i).vertice(i2).y
                End If
            Next

        Next

        For i = 1 To numero_de_caras

            For i2 = 1 To cara(i).numero_de_vertices
                ' Only the model vertices change; the p arrays that actualizar_puntos works on are
                ' not touched here.
                cara(i).vertice(i2).y = cara(i).vertice(i2).y - (y_min + y_max) / 2

            Next
        Next

    End Sub

    ''' <summary>
    ''' Same procedure as centrar_caja_en_Y applied to Z; the built-in box already spans -0.36..0.36
    ''' in Z, so it has an effect only after the vertices are edited.
    ''' </summary>
    Public Sub centrar_caja_en_Z()
        Dim z_min As Double
        Dim z_max As Double

        z_max = -5000000
        z_min = 50000000

        For i = 1 To numero_de_caras

            For i2 = 1 To cara(i).numero_de_vertices

                If cara(i).vertice(i2).z > z_max Then
                    z_max = cara(i).vertice(i2).z
                End If
                If cara(i).vertice(i2).z < z_min Then
                    z_min = cara(i).vertice(i2).z
                End If
            Next

        Next

        For i = 1 To numero_de_caras

            For i2 = 1 To cara(i).numero_de_vertices
                cara(i).vertice(i2).z = cara(i).vertice(i2).z - (z_min + z_max) / 2
            Next
        Next
    End Sub

    ''' <summary>
    ''' Mirrors the model across the YZ plane, so the built-in box goes from x -0.55..0 to 0..0.55,
    ''' and a second call restores it. The vertex order is kept, so each face's winding is reversed
    ''' as seen from a fixed side.
    ''' </summary>
    Public Sub invertirCajaEnX()

        For i = 1 To numero_de_caras

            For i2 = 1 To cara(i).numero_de_vertices
                cara(i).vertice(i2).x = -cara(i).vertice(i2).x
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rotates each point about X, then Y, then Z, then adds ubicacion. The faces get three full
    ''' passes, one per axis, which gives the same result as nesting the calls per point. Face
    ''' points are read from and written back to cara(i).p, so repeated calls compound;
    ''' centroDeGravedad and the overhang points are likewise transformed from their own current
    ''' values.
    ''' </summary>
    Public Sub actualizar_puntos()

        p_vector_laser = rotar_en_z(rotar_en_y(rotar_en_x(vector_laser, rotacion_x), rotacion_y), rotacion_z)
        centroDeGravedad = rotar_en_z(rotar_en_y(rotar_en_x(centroDeGravedad, rotacion_x), rotacion_y), rotacion_z)
        pEscuadraX = rotar_en_z(rotar_en_y(rotar_en_x(verticeEscuadraX, rotacion_x), rotacion_y), rotacion_z)
        pEscuadraY = rotar_en_z(rotar_en_y(rotar_en_x(verticeEscuadraY, rotacion_x), rotacion_y), rotacion_z)
        pEscuadraZ = rotar_en_z(rotar_en_y(rotar_en_x(verticeEscuadraZ, rotacion_x), rotacion_y), rotacion_z)

        pInferiorDeVolado = rotar_en_z(rotar_en_y(rotar_en_x(pInferiorDeVolado, rotacion_x), rotacion_y), rotacion_z)
        pSuperiorDeVolado = rotar_en_z(rotar_en_y(rotar_en_x(pSuperiorDeVolado, rotacion_x), rotacion_y), rotacion_z)

        'para cada cara
        For i = 1 To numero_de_caras
            For i2 = 1 To cara(i).numero_de_vertices
                cara(i).p(i2) = rotar_en_x(cara(i).p(i2), rotacion_x)

            Next
        Next

        For i = 1 To numero_de_caras
            For i2 = 1 To cara(i).numero_de_vertices
                cara(i).p(i2) = rotar_en_y(cara(i).p(i2), rotacion_y)
            Next
        Next

        For i = 1 To numero_de_caras
            For i2 = 1 To cara(i).numero_de_vertices
                cara(i).p(i2) = rotar_en_z(cara(i).p(i2), rotacion_z)
            Next
        Next

        For i = 1 To numero_de_caras
            For i2 = 1 To cara(i).numero_de_vertices
                cara(i).p(i2).x = cara(i).p(i2).x + ubicacion.x
                cara(i).p(i2).y = cara(i).p(i2).y + ubicacion.y
                cara(i).p(i2).z = cara(i).p(i2).z + ubicacion.z
            Next
        Next

        ' p_radiante is only shifted, not rotated, and the shift is added to its current value.
        p_radiante.x = p_radiante.x + ubicacion.x
        p_radiante.y = p_radiante.y + ubicacion.y
        p_radiante.z = p_radiante.z + ubicacion.z

        pEscuadraX.x = pEscuadraX.x + ubicacion.x
        pEscuadraX.y = pEscuadraX.y + ubicacion.y
        pEscuadraX.z = pEscuadraX.z + ubicacion.z

        pEscuadraY.x = pEscuadraY.x + ubicacion.x
        pEscuadraY.y = pEscuadraY.y + ubicacion.y
        pEscuadraY.z = pEscuadraY.z + ubicacion.z

        pEscuadraZ.x = pEscuadraZ.x + ubicacion.x
        pEscuadraZ.y = pEscuadraZ.y + ubicacion.y
        pEscuadraZ.z = pEscuadraZ.z + ubicacion.z

        pInferiorDeVolado.autoSumaPunto(ubicacion)
        pSuperiorDeVolado.autoSumaPunto(ubicacion)

        centroDeGravedad.autoSumaPunto(ubicacion)
    End Sub

    ''' <summary>
    ''' Rotates a copy about Z in polar form: k is the distance from the Z axis, and a is the XY
    ''' angle from +X, to which the rotation is added. Z is kept. Example: (1, 0, 5) by 90 gives k =
    ''' 1 and a = π/2, so about (0, 1, 5). A zero angle or a point on the axis returns the copy
    ''' unchanged. The return type is Object.
    ''' </summary>
    Private Function rotar_en_zDPRECATED(ByVal p__ As punto3d, ByVal angulo As Double)

        Dim k As Double
        Dim a As Double
        Dim p_ As New punto3d

        p_.x = p__.x
        p_.y = p__.y
        p_.z = p__.z

        If angulo = 0 Then Return p_
        If p_.y = 0 And p_.x = 0 Then Return p_

        k = distancia3d(p_.x, p_.y, p_.z, 0, 0, p_.z)
        a = Math.Atan2(p_.y, p_.x)
        a = radian(angulo) + a
        p_.x = k * Math.Cos(a)
        p_.y = k * Math.Sin(a)

        Return p_
    End Function

    ''' <summary>
    ''' Same polar rotation about Y, in the XZ plane from +X toward +Z, keeping Y: (1, 2, 0) by 90
    ''' gives about (0, 2, 1).
    ''' </summary>
    Private Function rotar_en_yDPRECATED(ByVal p__ As punto3d, ByVal angulo As Double)

        Dim k As Double
        Dim a As Double
        Dim p_ As New punto3d

        p_.x = p__.x
        p_.y = p__.y
        p_.z = p__.z

        If angulo = 0 Then Return p_
        If p_.x = 0 And p_.z = 0 Then Return p_

        k = distancia3d(p_.x, p_.y, p_.z, 0, p_.y, 0)
        a = Math.Atan2(p_.z, p_.x)
        a = a + radian(angulo)
        p_.x = k * Math.Cos(a)
        p_.z = k * Math.Sin(a)

        Return p_

    End Function

    ''' <summary>
    ''' Rotation about X in the YZ plane, but the angle is subtracted, so the sense is opposite to
    ''' the other two: (5, 1, 0) by 90 gives a = -π/2, about (5, 0, -1).
    ''' </summary>
    Private Function rotar_en_xDPRECATED(ByVal p__ As punto3d, ByVal angulo As Double)

        Dim k As Double
        Dim a As Double

        Dim p_ As New punto3d

        p_.x = p__.x
        p_.y = p__.y
        p_.z = p__.z

        If angulo = 0 Then Return p_
        If p_.y = 0 And p_.z = 0 Then Return p_

        k = distancia3d(p_.x, p_.y, p_.z, p_.x, 0, 0)
        a = Math.Atan2(p_.z, p_.y)
        a = a - radian(angulo)
        p_.y = k * Math.Cos(a)
        p_.z = k * Math.Sin(a)

        Return p_

    End Function

    ''' <summary>
    ''' Takes the vector from punto_radiante to p_ back into the box's frame by undoing Z, Y and X
    ''' in that order; 360 - rotacion_z is the same turn as -rotacion_z. It stores, in degrees, the
    ''' angle between that vector and the X axis, spread over 0..360 by the signs of Z and X.
    ''' </summary>
    Public Sub obtiene_angulo_yaw(ByVal p_ As punto3d, ByVal punto_radiante As punto3d)

        Dim angulo As Double
        Dim p2_ As New punto3d
        p2_.x = p_.x
        p2_.y = p_.y
        p2_.z = p_.z
        angulo = 0.0


        p2_.x = p2_.x - punto_radiante.x
        p2_.y = p2_.y - punto_radiante.y
        p2_.z = p2_.z - punto_radiante.z

        If rotacion_z <> 0 Then p2_ = rotar_en_z(p2_, 360 - rotacion_z)
        If rotacion_y <> 0 Then p2_ = rotar_en_y(p2_, -rotacion_y)
        If rotacion_x <> 0 Then p2_ = rotar_en_x(p2_, -rotacion_x)
        ' The 1e-7 nudge keeps components off exact zero, so the quadrant branches below usually
        ' decide; if none matches, angulo stays 0.
        p2_.x = p2_.x + 0.0000001
        p2_.y = p2_.y + 0.0000001
        p2_.z = p2_.z + 0.0000001


        ' n is the distance from the X axis. With Y = 0: (1,0,1) gives atan(1) = 45, (-1,0,1)
        ' gives 135, (-1,0,-1) gives 225, (1,0,-1) gives 315.
        Dim n As Double
        n = Math.Sqrt(p2_.z ^ 2 + p2_.y ^ 2)
        If p2_.x > 0 And p2_.z = 0 Then
            If p2_.y > 0 Then
                angulo = Math.Atan(Math.Abs(p2_.y) / Math.Abs(p2_.x))
            Else
                angulo = radian(360) - Math.Atan(Math.Abs(p2_.y) / Math.Abs(p2_.x))
            End If
        ElseIf p2_.z > 0 And p2_.x = 0 Then
            angulo = radian(90)
        ElseIf p2_.x < 0 And p2_.z = 0 Then
            If p2_.y > 0 Then
                angulo = radian(180) - Math.Atan(Math.Abs(p2_.y) / Math.Abs(p2_.x))
            Else
                angulo = radian(180) + Math.Atan(Math.Abs(p2_.y) / Math.Abs(p2_.x))
            End If

        ElseIf p2_.z < 0 And p2_.x = 0 Then
            angulo = radian(270)
        ElseIf p2_.z > 0 And p2_.x > 0 Then
            angulo = Math.Atan(Math.Abs(n) / Math.Abs(p2_.x))
        ElseIf p2_.z > 0 And p2_.x < 0 Then
            angulo = radian(180) - Math.Atan(Math.Abs(n) / Math.Abs(p2_.x))
        ElseIf p2_.z < 0 And p2_.x < 0 Then
            angulo = radian(180) + Math.Atan(Math.Abs(n) / Math.Abs(p2_.x))
        ElseIf p2_.z < 0 And p2_.x > 0 Then
            angulo = radian(360) - Math.Atan(Math.Abs(n) / Math.Abs(p2_.x))
        End If

        angulo = sexagesimal(angulo)
        ' Folds an exact 360, for example radian(360) minus a zero arctangent, back to 0.
        If angulo >= 360 Then
            angulo = angulo - 360
        End If
        angulo_yaw = angulo
    End Sub

    ''' <summary>
    ''' Undoes the rotations as obtiene_angulo_yaw does but without the nudge, then measures the YZ
    ''' direction from the Y axis as an undirected line in 0..180. Same-sign Y and Z give
    ''' atan(|z|/|y|), and mixed signs give 180 minus that. So (0,1,1) and (0,-1,-1) both give 45,
    ''' and (0,1,-1) gives 135. X never enters the result, and Y = Z = 0 leaves 0.
    ''' </summary>
    Public Sub obtiene_angulo_roll(ByVal p_ As punto3d, ByVal punto_radiante As punto3d)

        Dim angulo As Double
        Dim p2_ As New punto3d
        p2_.x = p_.x
        p2_.y = p_.y
        p2_.z = p_.z
        angulo = 0.0
        p2_.x = p2_.x - punto_radiante.x
        p2_.y = p2_.y - punto_radiante.y
        p2_.z = p2_.z - punto_radiante.z
        If rotacion_z <> 0 Then p2_ = rotar_en_z(p2_, 360 - rotacion_z)
        If rotacion_y <> 0 Then p2_ = rotar_en_y(p2_, -rotacion_y)
        If rotacion_x <> 0 Then p2_ = rotar_en_x(p2_, -rotacion_x)


        If p2_.y > 0 And p2_.z = 0 Then
            angulo = radian(0)
        ElseIf p2_.y < 0 And p2_.z = 0 Then
            angulo = radian(0)
        ElseIf p2_.z > 0 And p2_.y = 0 Then
            angulo = radian(90)
        ElseIf p2_.z < 0 And p2_.y = 0 Then
            angulo = radian(90)
        ElseIf p2_.y > 0 And p2_.z < 0 Then
            angulo = radian(180) - Math.Atan(Math.Abs(p2_.z) / Math.Abs(p2_.y))
        ElseIf p2_.y < 0 And p2_.z < 0 Then
            angulo = Math.Atan(Math.Abs(p2_.z) / Math.Abs(p2_.y))
        ElseIf p2_.y < 0 And p2_.z > 0 Then
            angulo = radian(180) - Math.Atan(Math.Abs(p2_.z) / Math.Abs(p2_.y))
        ElseIf p2_.y > 0 And p2_.z > 0 Then
            angulo = Math.Atan(Math.Abs(p2_.z) / Math.Abs(p2_.y))
        End If

        angulo = sexagesimal(angulo)
        If angulo >= 180 Then
            angulo = angulo - 180
        End If
        angulo_roll = angulo
    End Sub

    ''' <summary>
    ''' Each lower index is the floor of the angle over 5 and each upper index is one more: yaw 12.3
    ''' gives 2 and 3, and roll 37 gives 7 and 8.
    ''' </summary>
    Public Sub obtiene_indices_yaw_roll()
        indice_yaw_inferior = Math.Floor(angulo_yaw / 5.0) ' para 5 grados de separacion
        indice_roll_inferior = Math.Floor(angulo_roll / 5.0) ' para 5 grados de separacion

        'correcciones en los indices
        If indice_yaw_inferior = 72 Then
            indice_yaw_inferior = 0
        End If
        If indice_yaw_inferior = 73 Then
            indice_yaw_inferior = 1
        End If

        If indice_roll_inferior = 36 Then
            indice_roll_inferior = 0
        End If

        If indice_roll_inferior = 37 Then
            indice_roll_inferior = 1
        End If

        indice_yaw_superior = indice_yaw_inferior + 1
        indice_roll_superior = indice_roll_inferior + 1
    End Sub

    ''' <summary>
    ''' Like the other getters here it has no As clause, so callers receive Object.
    ''' </summary>
    Public Function getUbicacion()
        Return ubicacion
    End Function

    Public Function getUbicacionX()
        Return ubicacion.x
    End Function

    Public Function getUbicacionY()
        Return ubicacion.y
    End Function

    Public Function getUbicacionZ()
        Return ubicacion.z
    End Function

    Public Function getRotacion_z()
        Return rotacion_z
    End Function

    ''' <summary>
    ''' Folds with a single step of 360: 270 becomes -90 and -190 becomes 170, while ±180 stays.
    ''' Inputs beyond ±540 stay out of range, and X and Y are stored unfolded.
    ''' </summary>
    Public Sub setRotacion_z(ByVal d As Double)

        If d > 180 Then
            d = d - 360
        ElseIf d < -180 Then
            d = d + 360
        End If

        rotacion_z = d
    End Sub

    Public Function getRotacion_y()
        Return rotacion_y
    End Function

    Public Sub setRotacion_y(ByVal d As Double)

        rotacion_y = d
    End Sub

    Public Function getRotacion_x()
        Return rotacion_x
    End Function

    Public Sub setRotacion_x(ByVal d As Double)

        rotacion_x = d
    End Sub

    ''' <summary>
    ''' Writes into the existing ubicacion component by component, so ubicacion keeps its identity.
    ''' </summary>
    Public Sub setUbicacion(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        ubicacion.x = x
        ubicacion.y = y
        ubicacion.z = z
    End Sub

    ''' <summary>
    ''' Copies p's components, so ubicacion does not become p.
    ''' </summary>
    Public Sub setUbicacion(ByVal p As punto3d)
        ubicacion.x = p.x
        ubicacion.y = p.y
        ubicacion.z = p.z
    End Sub

    ''' <summary>
    ''' Single-component setters; in this class the new location takes effect only when
    ''' actualizar_puntos runs.
    ''' </summary>
    Public Sub setUbicacion_Z(ByVal z_ As Double)
        ubicacion.z = z_
    End Sub

    Public Sub setUbicacion_Y(ByVal y_ As Double)
        ubicacion.y = y_
    End Sub

    Public Sub setUbicacion_X(ByVal x_ As Double)
        ubicacion.x = x_
    End Sub
End Class
