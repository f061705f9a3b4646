''' <summary>
''' Keeps a flat textured rectangle's placement and turns it into four corner points. Callers set
''' the public fields (ubicacion, rotacion, ancho, bitmap size), then call actualizarPuntos. It
''' derives largo from the bitmap's proportions, places the corners at z -0.1, rotates them by
''' rotacion, shifts them by ubicacion and stores them in p. Nothing else recomputes p, so p goes
''' stale until actualizarPuntos runs again.
''' </summary>
Public Class WireframeParaTextura
    Public estado As Boolean = True
    Public texturaIsCargada As Boolean

    Public id_textura As Integer
    Public texturePath As String

    Public textureFileName As String = ""


    Public ubicacion As punto3d
    Public rotacion As Double
    Public escala As Double
    Public ancho As Double = 20.0#
    Public largo As Double = 20.0#

    Public anchoBitmap As Double
    Public largoBitmap As Double

    ''' <summary>
    ''' Indices 1 to 4 hold the corners; index 0 stays Nothing.
    ''' </summary>
    Public p(4) As punto3d

    Public Sub New()
        ubicacion = New punto3d

        For i = 1 To 4
            p(i) = New punto3d
        Next

        actualizarPuntos()

    End Sub

    ''' <summary>
    ''' Leaves rotacion, p and the bitmap size untouched; call actualizarPuntos afterwards to
    ''' refresh the corners.
    ''' </summary>
    Public Sub resetTEXTURA()
        texturaIsCargada = False
        ubicacion.x = 0
        ubicacion.y = 0
        ubicacion.z = 0
        ancho = 20.0#
        estado = True
    End Sub

    Public Sub actualizarPuntos()
        Dim puntos(4) As punto3d

        ' Keeps the bitmap's aspect ratio: ancho 20 with anchoBitmap 400 and largoBitmap 300 gives
        ' largo 15. With anchoBitmap 0, as after New, largo is NaN or infinite.
        largo = ancho * largoBitmap / anchoBitmap

        For i = 1 To 4
            puntos(i) = New punto3d
        Next

        puntos(1).y = -ancho / 2
        puntos(1).x = 0
        puntos(2).y = ancho / 2
        puntos(2).x = 0
        puntos(3).y = ancho / 2
        puntos(3).x = largo
        puntos(4).y = -ancho / 2
        puntos(4).x = largo

        puntos(1).z = -0.1
        puntos(2).z = -0.1
        puntos(3).z = -0.1
        puntos(4).z = -0.1

        For i = 1 To 4
            ' Rotation runs before the shift by ubicacion, so the rectangle turns about ubicacion,
            ' not the world origin.
            puntos(i) = rotar_en_z(puntos(i), rotacion)
        Next

        For i = 1 To 4
            puntos(i).x = puntos(i).x + ubicacion.x
            puntos(i).y = puntos(i).y + ubicacion.y
            puntos(i).z = puntos(i).z + ubicacion.z
        Next

        ' Corners end as (largo, +ancho/2), (0, +ancho/2), (0, -ancho/2), (largo, -ancho/2) around
        ' ubicacion, before rotation.
        p(1) = puntos(3)
        p(2) = puntos(2)
        p(3) = puntos(1)
        p(4) = puntos(4)
    End Sub

End Class
