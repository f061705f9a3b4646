' Draws the scene elements of an OpenTK GL control: the floor grid, speakers as filled faces with
' outlines when the camera is near, line arrays with their rotated bumper meshes, an SPL-coloured
' sphere, laser rays from speakers to the nearest surface they hit, and a test text label. Shapes
' stored in app coordinates go through punto3d_a_orientacion_open_gl, which turns app z (up) into
' GL y before each vertex is sent. The floor quad and the sphere triangles are sent as they are.
' calculaEsfera has to run before dibuja_MODO_ESFERA, because it fills the per-triangle colours
' that dibuja_MODO_ESFERA reads. dibuja_laser_cajas adds the line-array boxes to the project only
' for the length of its ray test.
Imports OpenTK.Graphics.OpenGL

Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl

    'GRILLA
    Private Sub dibuja_grilla()
        'METODO NUEVO PARA DIBUJAR LA GRILLA
        '1 CREO UNA LINEA
        '2 EN 4 ENSAMBLO LAS 4 PAREDES DE LA GRILLA CON LA LINEA
        '3 LUEGO DIBUJO TODAS LAS LINEAS DE mi imagen_grilla

        Dim indice As Integer
        ' Collects the grid lines in app coordinates, where z = 0 is the floor, before they are
        ' converted and drawn. Lines are filled from index 1.
        Dim imagen_grilla As ImagenAntigua

        ' When the grid is off nothing is drawn, not even the floor quad.
        If Config.grilla_encendida.Equals(False) Then Exit Sub

        ' The floor quad is given directly in GL coordinates (y up) and spans -50..50 on x and z,
        ' so it matches the 50-unit grid built below.
        GL.Color3(Convert.d_255(176), Convert.d_255(226), Convert.d_255(255))
        GL.Begin(PrimitiveType.Quads)

        GL.Vertex3(-50, 0, -50)
        GL.Vertex3(-50, 0, 50)
        GL.Vertex3(50, 0, 50)
        GL.Vertex3(50, 0, -50)

        GL.End()

        imagen_grilla = New ImagenAntigua

        ' With 50 and 10, each loop yields 6 values (0, 10, ..., 50), so the four loops add 24
        ' lines. The line at 0 on each axis is added by both of its loops.
        Dim tamaño_de_grilla As Double = 50
        Dim distancia_entre_lineas As Double = 10

        indice = 0

        Dim x, y As Double

        ' Lines parallel to app y, one at each x, first across the positive half and then the
        ' negative half.
        For x = 0 To tamaño_de_grilla Step distancia_entre_lineas
            indice = indice + 1
            imagen_grilla.linea(indice).vertice1.x = x
            imagen_grilla.linea(indice).vertice1.y = -tamaño_de_grilla
            imagen_grilla.linea(indice).vertice1.z = 0
            imagen_grilla.linea(indice).vertice2.x = x
            imagen_grilla.linea(indice).vertice2.y = tamaño_de_grilla
            imagen_grilla.linea(indice).vertice2.z = 0
        Next
        For x = 0 To -tamaño_de_grilla Step -distancia_entre_lineas
            indice = indice + 1
            imagen_grilla.linea(indice).vertice1.x = x
            imagen_grilla.linea(indice).vertice1.y = -tamaño_de_grilla
            imagen_grilla.linea(indice).vertice1.z = 0
            imagen_grilla.linea(indice).vertice2.x = x
            imagen_grilla.linea(indice).vertice2.y = tamaño_de_grilla
            imagen_grilla.linea(indice).vertice2.z = 0
        Next

        ' Lines parallel to app x, one at each y, laid out the same way as the loops above.
        For y = 0 To tamaño_de_grilla Step distancia_entre_lineas
            indice = indice + 1
            imagen_grilla.linea(indice).vertice1.x = -tamaño_de_grilla
            imagen_grilla.linea(indice).vertice1.y = y
            imagen_grilla.linea(indice).vertice1.z = 0
            imagen_grilla.linea(indice).vertice2.x = tamaño_de_grilla
            imagen_grilla.linea(indice).vertice2.y = y
            imagen_grilla.linea(indice).vertice2.z = 0
        Next

        For y = 0 To -tamaño_de_grilla Step -distancia_entre_lineas
            indice = indice + 1
            imagen_grilla.linea(indice).vertice1.x = -tamaño_de_grilla
            imagen_grilla.linea(indice).vertice1.y = y
            imagen_grilla.linea(indice).vertice1.z = 0
            imagen_grilla.linea(indice).vertice2.x = tamaño_de_grilla
            imagen_grilla.linea(indice).vertice2.y = y
            imagen_grilla.linea(indice).vertice2.z = 0
        Next

        ' numero_de_lineas bounds the drawing loop below, so it has to equal the last index
        ' written.
        imagen_grilla.numero_de_lineas = indice

        Dim a1, a2 As punto3d
        a1 = New punto3d
        a2 = New punto3d

        GL.Color3(Color.Gray)
        GL.LineWidth(2)
        For i As Integer = 1 To imagen_grilla.numero_de_lineas
            ' Each line gets its own Begin/End, and its two vertices form one GL_LINES segment.
            GL.Begin(PrimitiveType.Lines)

            a1 = punto3d_a_orientacion_open_gl(imagen_grilla.linea(i).vertice1)
            a2 = punto3d_a_orientacion_open_gl(imagen_grilla.linea(i).vertice2)
            ' After conversion the lines sit at GL y = app z = 0, the same height as the floor
            ' quad. Raising them to 0.001 keeps them from fighting the quad in the depth test.
            a1.y = 0.001
            a2.y = 0.001
            GL.Vertex3(a1.x, a1.y, a1.z)
            GL.Vertex3(a2.x, a2.y, a2.z)
            GL.End()
        Next

    End Sub

    'CAJAS MODO SPL
    Private Sub dibujaUnSpeakerCARAS(ByVal caja As Speakers, ByVal col As Color)

        ' Fills every face of the shape with one colour, each face as its own GL polygon, reading
        ' faces and vertices from index 1 and converting them to GL orientation. GL polygons
        ' render correctly only for convex, planar faces.
        Dim aa As New punto3d

        GL.Color3(col)

        For cara As Integer = 1 To caja.forma.numero_de_caras
            GL.Begin(PrimitiveType.Polygon)
            For v As Integer = 1 To caja.forma.cara(cara).numero_de_vertices
                aa = punto3d_a_orientacion_open_gl(caja.forma.cara(cara).p(v))
                GL.Vertex3(aa.x, aa.y, aa.z)

            Next
            GL.End()
        Next

    End Sub
    ''' <summary>
    ''' Colours each sphere triangle by the SPL at its first vertex only, at frecuencia_f1, and
    ''' stores the result in esfera.colores for dibuja_MODO_ESFERA. The point passed to
    ''' calcula_spl_en is the GL-oriented vertex with y and z negated. App (1, 2, 3) becomes (1, 3,
    ''' -2) and then (1, -3, 2).
    ''' </summary>
    Public Sub calculaEsfera()
        Dim nivelDeSPL As Double
        Dim p, pOriginal As punto3d
        p = New punto3d
        pOriginal = New punto3d
        For n As Integer = 1 To esfera.numeroDeTriangulos
            p = punto3d_a_orientacion_open_gl(esfera.triangulo(n).v1)
            ' pOriginal holds a copy so that the negation below reads the unmodified GL
            ' coordinates.
            pOriginal.x = p.x
            pOriginal.y = p.y
            pOriginal.z = p.z
            p.x = pOriginal.x
            p.y = -pOriginal.y
            p.z = -pOriginal.z
            nivelDeSPL = calcula_spl_en(p, frecuencia_f1)
            esfera.colores(n) = Colores_de_spl.get_color_from_spl(nivelDeSPL)

        Next
    End Sub
    ''' <summary>
    ''' Draws the sphere with one flat colour per triangle from esfera.colores, so calculaEsfera
    ''' must have filled that first. Vertices are sent as stored, with no orientation conversion.
    ''' </summary>
    Private Sub dibuja_MODO_ESFERA()
        Dim p As New punto3d
        ' This red is replaced by the first triangle's colour before any vertex is drawn.
        GL.Color3(Color.Red)
        Dim a_, b_, c_ As New punto3d

        a_.setXYZ(0, 0, 0)
        b_.setXYZ(0, 1, 0)
        c_.setXYZ(0, 0, 1)
        For n As Integer = 1 To esfera.numeroDeTriangulos
            GL.Color3(esfera.colores(n))

            GL.Begin(PrimitiveType.Triangles)

            p = esfera.triangulo(n).v1
            GL.Vertex3(p.x, p.y, p.z)
            p = esfera.triangulo(n).v2
            GL.Vertex3(p.x, p.y, p.z)
            p = esfera.triangulo(n).v3
            GL.Vertex3(p.x, p.y, p.z)

            GL.End()
        Next
    End Sub

    ''' <summary>
    ''' For each authorised speaker, casts its laser vector against every authorised plane and keeps
    ''' the nearest hit that lies ahead of the speaker and on the surface. It draws a black line to
    ''' that hit with a red cross, or, when nothing is hit, a 200-unit line along the laser
    ''' direction. The boxes added at the start are removed at the end.
    ''' </summary>
    Private Sub dibuja_laser_cajas()
        'USADO PARA DETECTAR SUPERFICIES DOBLES
        añadeCajasLineArraysAProyecto()
        Dim vector_laser As New punto3d
        Dim punto_mas_cercano_traslucido, extremo_del_laser As New punto3d
        Dim hubo_choque As Boolean = False
        ' choque and puntos_extremos are indexed 1..numeroDePlanos, one slot per plane, and slot 0
        ' is not used.
        Dim choque(project.numeroDePlanos) As Boolean
        Dim vector_al_punto_mas_cercano_traslucido As New punto3d
        Dim distancia_normal As Double = 200
        ' Starts far above any real distance, so the first hit always becomes the nearest.
        Dim distancia_mas_corta As Double = 10000000
        Dim indice_de_la_superficie_mas_cercana As Integer
        Dim cajaUbicacionGL As punto3d
        ' Called before the loops, which then read each speaker's and each plane's autorizado
        ' flag.
        project.autorizacionDeSuperficies()
        project.autorizacionDeCajas()
        Dim puntos_extremos(project.numeroDePlanos) As punto3d
        cajaUbicacionGL = New punto3d
        For a As Integer = 1 To project.numeroDePlanos
            puntos_extremos(a) = New punto3d
        Next
        For a As Integer = 1 To project.numeroDeSpeakers
            If project.speaker(a).autorizado = True Then

                vector_laser = project.speaker(a).forma.p_vector_laser

                For n As Integer = 1 To project.numeroDePlanos
                    If project.plano(n).autorizado = True Then
                        ' A near-zero x component is replaced by 0.00001 so that the intersection
                        ' below, which divides by vector_laser.x, stays finite.
                        If vector_laser.x = 0 Or Math.Abs(vector_laser.x) < 0.0000000001 Then vector_laser.x = 0.00001

                        If vector_laser.x = 0 Or Math.Abs(vector_laser.x) < 0.0000000001 Then
                            punto_mas_cercano_traslucido.y = ((project.plano(n).B * vector_laser.x * project.speaker(a).forma.ubicacion.y) _
                               + (project.plano(n).C * vector_laser.z * project.speaker(a).forma.ubicacion.y) _
                               - (project.plano(n).B * project.speaker(a).forma.ubicacion.x * vector_laser.y) _
                                - (project.plano(n).C * project.speaker(a).forma.ubicacion.z * vector_laser.y) _
                                - (project.plano(n).D * vector_laser.y))
                            punto_mas_cercano_traslucido.y = punto_mas_cercano_traslucido.y / ((project.plano(n).A * vector_laser.y) + (project.plano(n).B * vector_laser.x) + (project.plano(n).C * vector_laser.z))

                            punto_mas_cercano_traslucido.x = vector_laser.x _
                                                * (punto_mas_cercano_traslucido.y - project.speaker(a).forma.ubicacion.y) / vector_laser.y _
                                                + project.speaker(a).forma.ubicacion.x

                            punto_mas_cercano_traslucido.z = vector_laser.z _
                                                * (punto_mas_cercano_traslucido.y - project.speaker(a).forma.ubicacion.y) / vector_laser.y _
                                                + project.speaker(a).forma.ubicacion.z
                        Else
                            ' Solves for the x where the ray from ubicacion along vector_laser
                            ' meets the plane, by writing y and z as linear functions of x and
                            ' substituting them into the plane equation. In this formula A
                            ' multiplies the y term and B the x term. The hit's y and z then
                            ' follow from the ray at that x.
                            punto_mas_cercano_traslucido.x = _
                                 ((project.plano(n).A * vector_laser.y * project.speaker(a).forma.ubicacion.x) _
                                + (project.plano(n).C * vector_laser.z * project.speaker(a).forma.ubicacion.x) _
                                - (project.plano(n).A * project.speaker(a).forma.ubicacion.y * vector_laser.x) _
                                     - (project.plano(n).C * project.speaker(a).forma.ubicacion.z * vector_laser.x) _
                                     - (project.plano(n).D * vector_laser.x))
                            punto_mas_cercano_traslucido.x = punto_mas_cercano_traslucido.x / ((project.plano(n).A * vector_laser.y) + (project.plano(n).B * vector_laser.x) + (project.plano(n).C * vector_laser.z))
                            punto_mas_cercano_traslucido.y = vector_laser.y _
                                                * (punto_mas_cercano_traslucido.x - project.speaker(a).forma.ubicacion.x) / vector_laser.x _
                                                + project.speaker(a).forma.ubicacion.y

                            punto_mas_cercano_traslucido.z = vector_laser.z _
                                                * (punto_mas_cercano_traslucido.x - project.speaker(a).forma.ubicacion.x) / vector_laser.x _
                                                + project.speaker(a).forma.ubicacion.z
                        End If
                        ' extremo_del_laser lies one laser vector ahead of the speaker, and a hit
                        ' counts only if it is nearer to this end than to the speaker. With a unit
                        ' vector, a point 5 ahead gives 5 > 4 and is kept, while a point 5 behind
                        ' gives 5 < 6 and is dropped.
                        extremo_del_laser.x = (project.speaker(a).forma.getUbicacionX + vector_laser.x)
                        extremo_del_laser.y = (project.speaker(a).forma.getUbicacionY + vector_laser.y)
                        extremo_del_laser.z = (project.speaker(a).forma.getUbicacionZ + vector_laser.z)
                        If distancia_3d(project.speaker(a).forma.ubicacion, punto_mas_cercano_traslucido) > distancia_3d(extremo_del_laser, punto_mas_cercano_traslucido) Then

                            ' pertenece decides whether the point on the infinite plane falls on
                            ' the bounded surface itself.
                            If project.plano(n).pertenece(punto_mas_cercano_traslucido) Then
                                hubo_choque = True

                                puntos_extremos(n).x = punto_mas_cercano_traslucido.x
                                puntos_extremos(n).y = punto_mas_cercano_traslucido.y
                                puntos_extremos(n).z = punto_mas_cercano_traslucido.z
                                choque(n) = True
                            End If
                        End If
                    End If

                Next

                ' Among the planes that were hit, keeps the one closest to the speaker and records
                ' its index.
                For n As Integer = 1 To project.numeroDePlanos
                    If choque(n) = True Then
                        If distancia_3d(project.speaker(a).forma.ubicacion, puntos_extremos(n)) < distancia_mas_corta Then
                            distancia_mas_corta = distancia_3d(project.speaker(a).forma.ubicacion, puntos_extremos(n))
                            vector_al_punto_mas_cercano_traslucido.x = puntos_extremos(n).x
                            vector_al_punto_mas_cercano_traslucido.y = puntos_extremos(n).y
                            vector_al_punto_mas_cercano_traslucido.z = puntos_extremos(n).z

                            indice_de_la_superficie_mas_cercana = n

                        End If
                    End If
                Next
                If hubo_choque = True Then
                    ' Both endpoints are converted to GL orientation only for drawing; the
                    ' distances above are measured in app coordinates.
                    vector_al_punto_mas_cercano_traslucido = punto3d_a_orientacion_open_gl(vector_al_punto_mas_cercano_traslucido)
                    cajaUbicacionGL = punto3d_a_orientacion_open_gl(project.speaker(a).forma.ubicacion)

                    GL.Color3(Color.Black)
                    GL.LineWidth(1)
                    GL.Begin(PrimitiveType.LineLoop)
                    GL.Vertex3(vector_al_punto_mas_cercano_traslucido.x, vector_al_punto_mas_cercano_traslucido.y, vector_al_punto_mas_cercano_traslucido.z)
                    GL.Vertex3(cajaUbicacionGL.x, cajaUbicacionGL.y, cajaUbicacionGL.z)
                    GL.End()

                    GL.Color3(Color.Red)
                    GL.LineWidth(4)
                    ' aci is half the arm length of the red cross, which is drawn along GL x and
                    ' GL z (app x and y) through the hit point.
                    Dim aci As Double = 0.1
                    GL.Begin(PrimitiveType.LineLoop)
                    GL.Vertex3(vector_al_punto_mas_cercano_traslucido.x + aci, vector_al_punto_mas_cercano_traslucido.y, vector_al_punto_mas_cercano_traslucido.z)
                    GL.Vertex3(vector_al_punto_mas_cercano_traslucido.x - aci, vector_al_punto_mas_cercano_traslucido.y, vector_al_punto_mas_cercano_traslucido.z)
                    GL.End()
                    GL.Begin(PrimitiveType.LineLoop)
                    GL.Vertex3(vector_al_punto_mas_cercano_traslucido.x, vector_al_punto_mas_cercano_traslucido.y, vector_al_punto_mas_cercano_traslucido.z + aci)
                    GL.Vertex3(vector_al_punto_mas_cercano_traslucido.x, vector_al_punto_mas_cercano_traslucido.y, vector_al_punto_mas_cercano_traslucido.z - aci)
                    GL.End()

                Else
                    cajaUbicacionGL.x = project.speaker(a).forma.ubicacion.x
                    cajaUbicacionGL.y = project.speaker(a).forma.ubicacion.y
                    cajaUbicacionGL.z = project.speaker(a).forma.ubicacion.z

                    ' Reads p_vector_laser again and scales it by distancia_normal, so the miss
                    ' ray reaches 200 units per unit of vector length.
                    vector_al_punto_mas_cercano_traslucido.x = (project.speaker(a).forma.ubicacion.x + project.speaker(a).forma.p_vector_laser.x * distancia_normal)
                    vector_al_punto_mas_cercano_traslucido.y = (project.speaker(a).forma.ubicacion.y + project.speaker(a).forma.p_vector_laser.y * distancia_normal)
                    vector_al_punto_mas_cercano_traslucido.z = (project.speaker(a).forma.ubicacion.z + project.speaker(a).forma.p_vector_laser.z * distancia_normal)

                    cajaUbicacionGL = punto3d_a_orientacion_open_gl(cajaUbicacionGL)
                    vector_al_punto_mas_cercano_traslucido = punto3d_a_orientacion_open_gl(vector_al_punto_mas_cercano_traslucido)

                    GL.Color3(Color.Black)
                    GL.LineWidth(1)
                    GL.Begin(PrimitiveType.LineLoop)
                    GL.Vertex3(vector_al_punto_mas_cercano_traslucido.x, vector_al_punto_mas_cercano_traslucido.y, vector_al_punto_mas_cercano_traslucido.z)
                    GL.Vertex3(cajaUbicacionGL.x, cajaUbicacionGL.y, cajaUbicacionGL.z)
                    GL.End()

                End If
                ' Resets the per-speaker state so the next speaker's search starts clean.
                ' puntos_extremos keeps old values, but only slots whose choque is set are read.
                hubo_choque = False
                distancia_mas_corta = 10000000
                For n As Integer = 1 To project.numeroDePlanos
                    choque(n) = False
                Next

            End If
        Next

        ' Pairs with the call at the top, so the project is left without the added line-array
        ' boxes.
        quitaCajasLineArrayDeProyecto()
    End Sub

    'CAJAS MODO SURFACE
    Private Sub dibujaUnSpeaker(ByVal caja As Speakers)
        ' actualizar_wireframe runs before the faces are read, so the drawing uses whatever it
        ' leaves in forma.
        Dim p As New punto3d
        caja.actualizar_wireframe()

        If caja.isSelected Then
            dibujaUnSpeakerCARAS(caja, Colores.colorDeFacesSpeaker_SELECCIONANDO)
        Else
            dibujaUnSpeakerCARAS(caja, Colores.colorDeFacesSpeaker_NORMAL)
        End If

        ' Outlines are drawn only when the box is within 30 units of the camera; farther boxes
        ' show faces only. Each outline loop re-sends the first vertex after the last one.
        If distancia_3d(caja.forma.getUbicacion, camara.getUbicacion) < 30 Then
            GL.Color3(Colores.colorNormalDeLineasSpeaker)
            GL.LineWidth(2)
            For cara As Integer = 1 To caja.forma.numero_de_caras
                GL.Begin(PrimitiveType.LineLoop)
                For v As Integer = 1 To caja.forma.cara(cara).numero_de_vertices
                    p = punto3d_a_orientacion_open_gl(caja.forma.cara(cara).p(v))
                    GL.Vertex3(p.x, p.y, p.z)
                Next
                p = punto3d_a_orientacion_open_gl(caja.forma.cara(cara).p(1))
                GL.Vertex3(p.x, p.y, p.z)
                GL.End()
            Next
        End If

    End Sub

    'SURFACES
    Private Sub dibujaUnMesh(ByVal m As Mesh, c As Color)
        ' Draws all mesh lines in colour c as one GL_LINES batch, two vertices per line, and then
        ' every triangle filled in blue whatever c is. Both sets are converted to GL orientation.
        GL.Color3(c)
        GL.LineWidth(2)
        Dim p As New punto3d
        GL.Begin(PrimitiveType.Lines)
        For linea As Integer = 1 To m.numeroDeLineas
            p = punto3d_a_orientacion_open_gl(m.linea(linea).vertice1)
            GL.Vertex3(p.x, p.y, p.z)
            p = punto3d_a_orientacion_open_gl(m.linea(linea).vertice2)
            GL.Vertex3(p.x, p.y, p.z)

        Next
        GL.End()
        GL.Color3(Color.Blue)
        GL.Begin(PrimitiveType.Triangles)
            For linea As Integer = 1 To m.numeroDeTriangulos
                p = punto3d_a_orientacion_open_gl(m.tr(linea).p(1))
                GL.Vertex3(p.x, p.y, p.z)
                p = punto3d_a_orientacion_open_gl(m.tr(linea).p(2))
                GL.Vertex3(p.x, p.y, p.z)
                p = punto3d_a_orientacion_open_gl(m.tr(linea).p(3))
                GL.Vertex3(p.x, p.y, p.z)
            Next
        GL.End()
    End Sub
    Private Sub dibujaUnBumper(ByVal l As Line_array)
        ' Builds a new Mesh and copies the bumper of the first box's model into it coordinate by
        ' coordinate. The rotations and translation below work on this mesh, and l.caja(1) must
        ' exist.
        Dim m As Mesh = New Mesh
        Dim modelo As Model = l.caja(1).modelo
        Dim bumper As Mesh = modelo.bumperMesh
        m.numeroDeLineas = bumper.numeroDeLineas
        For c As Integer = 1 To m.numeroDeLineas
            m.linea(c).vertice1.x = bumper.linea(c).vertice1.x
            m.linea(c).vertice1.y = bumper.linea(c).vertice1.y
            m.linea(c).vertice1.z = bumper.linea(c).vertice1.z
            m.linea(c).vertice2.x = bumper.linea(c).vertice2.x
            m.linea(c).vertice2.y = bumper.linea(c).vertice2.y
            m.linea(c).vertice2.z = bumper.linea(c).vertice2.z
        Next

        m.numeroDeTriangulos = bumper.numeroDeTriangulos
        For tr As Integer = 1 To m.numeroDeTriangulos
            For v As Integer = 1 To 3
                m.tr(tr).p(v).x = bumper.tr(tr).p(v).x
                m.tr(tr).p(v).y = bumper.tr(tr).p(v).y
                m.tr(tr).p(v).z = bumper.tr(tr).p(v).z
            Next
        Next
        Dim inclinacion, rotacion As Double
        inclinacion = l.inclinacionBumper
        rotacion = l.rotacionBumper

        ' Rotates each vertex about y by inclinacionBumper and then about z by rotacionBumper. The
        ' order matters because rotations do not commute, and translating afterwards keeps the
        ' rotation centred on the model's origin.
        For linea As Integer = 1 To m.numeroDeLineas
            m.linea(linea).vertice1 = rotar_en_y(m.linea(linea).vertice1, inclinacion)
            m.linea(linea).vertice1 = rotar_en_z(m.linea(linea).vertice1, rotacion)
            m.linea(linea).vertice2 = rotar_en_y(m.linea(linea).vertice2, inclinacion)
            m.linea(linea).vertice2 = rotar_en_z(m.linea(linea).vertice2, rotacion)
        Next
        For tr As Integer = 1 To m.numeroDeTriangulos
            For v As Integer = 1 To 3
                m.tr(tr).p(v) = rotar_en_y(m.tr(tr).p(v), inclinacion)
                m.tr(tr).p(v) = rotar_en_z(m.tr(tr).p(v), rotacion)

            Next
        Next

        ' Moves the rotated bumper to the line array's location, for lines and triangles alike.
        For linea As Integer = 1 To m.numeroDeLineas
            m.linea(linea).vertice1.x = m.linea(linea).vertice1.x + l.ubicacion.x
            m.linea(linea).vertice1.y = m.linea(linea).vertice1.y + l.ubicacion.y
            m.linea(linea).vertice1.z = m.linea(linea).vertice1.z + l.ubicacion.z
            m.linea(linea).vertice2.x = m.linea(linea).vertice2.x + l.ubicacion.x
            m.linea(linea).vertice2.y = m.linea(linea).vertice2.y + l.ubicacion.y
            m.linea(linea).vertice2.z = m.linea(linea).vertice2.z + l.ubicacion.z

        Next

        For tr As Integer = 1 To m.numeroDeTriangulos
            For v As Integer = 1 To 3
                m.tr(tr).p(v).x = m.tr(tr).p(v).x + l.ubicacion.x
                m.tr(tr).p(v).y = m.tr(tr).p(v).y + l.ubicacion.y
                m.tr(tr).p(v).z = m.tr(tr).p(v).z + l.ubicacion.z

            Next
        Next

        ' The lines take the speaker line colour, and dibujaUnMesh always fills the triangles in
        ' blue.
        dibujaUnMesh(m, Colores.colorNormalDeLineasSpeaker)


        Dim puntos As Mesh = l.puntosBumperMesh
        Dim p1 As New punto3d
        Dim p2 As New punto3d
        ' An offset of 0.1 in app z, which the GL conversion turns into GL y, so the marker is a
        ' short upright tick.
        p2.z = 0.1
        ' A value of 0 or less means no point is selected; otherwise it indexes a line of
        ' puntosBumperMesh whose first vertex is the point. The tick is wrapped in a one-line Mesh
        ' with no triangles so dibujaUnMesh can draw it in red.
        If l.puntoDeBumperSeleccionado > 0 Then
            Dim linea As New Mesh
            linea.numeroDeLineas = 1
            linea.linea(1).vertice1.setPoint3d(l.puntosBumperMesh.linea(l.puntoDeBumperSeleccionado).vertice1)
            p1.setPoint3d(linea.linea(1).vertice1)
            p1.autoSumaPunto(p2)
            linea.linea(1).vertice2.setPoint3d(p1)
            dibujaUnMesh(linea, Color.Red)
        End If
    End Sub

    Private Sub dibujaPuntosBumper(ByVal l As Line_array)
        Dim caja As Model = l.caja(1).modelo

    End Sub

    'UNIFICADO
    Private Sub dibujaUnLineArray(ByVal line As Line_array)
        ' actualizarPuntos runs before anything of the array is drawn; then come the bumper, the
        ' boxes and the subs.
        line.actualizarPuntos()
        dibujaUnBumper(line)
        For c As Integer = 1 To line.numeroDeCajas
            dibujaUnSpeaker(line.caja(c))
        Next
        For s As Integer = 1 To line.numeroDeSubs
            dibujaUnSpeaker(line.subbajo(s))
        Next

    End Sub
    Private Sub dibujaLineArrays()
        ' Only line arrays whose isOn is True are drawn, indexed from 1.
        For n As Integer = 1 To project.numeroDeLineArrays
            If project.lineArray(n).isOn Then dibujaUnLineArray(project.lineArray(n))
        Next


    End Sub

    Private Sub dibujaSpeakers()
        Dim p, p2 As New punto3d
        Dim l As New Linea
        Dim laser As Double = 100
        For c As Integer = 1 To project.numeroDeSpeakers
            ' A speaker is drawn only if estado is True and its layer is on. And evaluates both
            ' sides, so the layer lookup happens even when estado is False.
            If project.speaker(c).estado And project.layer(project.speaker(c).getLayer).isOn Then
                dibujaUnSpeaker(project.speaker(c))
            End If
        Next

    End Sub

    'FONT
    Private fuenteTexto As QuickFont.QFont
    ''' <summary>
    ''' Prints two labels at the screen projection of world point (-50, 0, -50), a corner of the
    ''' floor quad. One is fixed text and the other shows the computed screen coordinates.
    ''' </summary>
    Public Sub DrawText()
        QuickFont.QFont.InvalidateViewport()
        ' The font is loaded on the first call and reused afterwards.
        If fuenteTexto Is Nothing Then fuenteTexto = New QuickFont.QFont("Fonts/arial.ttf", 10)
        Dim f As QuickFont.QFont = fuenteTexto
        Dim v2 As OpenTK.Vector2
        Dim v3 As New OpenTK.Vector3(-50, 0, -50)
        v2 = Util.WorldToScreen(v3)

        ' Mirrors the projected y against the control height; 100 on a 600-pixel control becomes
        ' 500.
        v2.Y = Me.Height - v2.Y


        ' Push/Pop restores the matrix after the translations used to place the text.
        GL.PushMatrix()
        f.Options.Colour = Color.Black
        QuickFont.QFont.Begin()

        GL.Translate(v2.X, v2.Y, 0)
        f.Print("(-50,hooola 0, -50)")
        QuickFont.QFont.End()
        QuickFont.QFont.Begin()
        GL.Translate(10, 10, 0)
        f.Print("Conversion (" + v2.X.ToString + " , " + v2.Y.ToString + ")")
        QuickFont.QFont.End()
        GL.PopMatrix()
        ' Texturing is turned off after the text so the geometry drawn afterwards is not textured.
        GL.Disable(EnableCap.Texture2D)
    End Sub
    'TF
    Public Function punto3d_a_orientacion_open_gl(ByVal p_ As punto3d)
        ' Maps app coordinates (z up) to GL (y up): x stays, GL y = app z and GL z = -app y, so
        ' (1, 2, 3) becomes (1, 3, -2). A new point is returned and the input is left unchanged.
        ' With no As clause the function returns Object, which callers assign to punto3d.
        Dim f As New punto3d
        f.x = p_.x
        f.y = p_.z
        f.z = -p_.y

        Return f

    End Function
    Public Function punto3dEquivalenteAPartirDePantalla(ByVal p As Point)
        Dim v2 As OpenTK.Vector2
        Dim v3 As OpenTK.Vector3d
        v2 = New OpenTK.Vector2(0, 0)
        v3 = Util.ScreenToWorld(v2, 1)

        Dim v As Object
        Return v
    End Function

End Class
