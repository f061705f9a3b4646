''' <summary>
''' Holds one loudspeaker model: a measurement array `patron` with three indices, a table of 31
''' third-octave centre frequencies from 19 Hz to 20 kHz, a wireframe cabinet shape, line-array
''' bumper geometry, and scalar data such as price, weight, power, maximum SPL, radiator type and
''' cluster type. The constructor creates the wireframe and the bumper meshes and fills the
''' frequency and angle tables, so it runs before either shape builder writes faces into `forma`.
''' The tables and point arrays are used from index 1, and slot 0 is left unused. Most getters are
''' declared without a return type, so they return Object.
''' </summary>
Public Class Model
    Private name As String '                                                           name of the file where it is saved, it is the key for diagonal searchinc 
    Public patron(31, 36, 72) As Double '                                              patron  mediciones
    Public marca As String
    ''' <summary>
    ''' Shared radiator-type codes; `setTipoRadiador` stores 0 and 1 as they are and maps any other
    ''' input to `TIPO_RADIADOR_LINEARRAY`.
    ''' </summary>
    Public Shared TIPO_RADIADOR_SPEAKER As Integer = 0
    Public Shared TIPO_RADIADOR_SUBBAJO As Integer = 1
    Public Shared TIPO_RADIADOR_LINEARRAY As Integer = 2
    Private tipoRadiador As Integer = 0
    Public numeroDeListaEnDirect As Integer = 0 ' para reconocer cual es en la lista que lee el html, el nro del item de la lista
    ''' <summary>
    ''' Shared cluster codes; `setTipoCluster` stores its argument without checking it against these
    ''' values.
    ''' </summary>
    Public Shared CLUSTER_NO As Integer = 0
    Public Shared CLUSTER_2 As Integer = 1
    Public Shared CLUSTER_3 As Integer = 2
    Public Shared CLUSTER_SHDFA As Integer = 3
    Public Shared CLUSTER_SHDFA2 As Integer = 4
    Public Shared CLUSTER_SHDFA3 As Integer = 5
    Public tipoCluster As Integer = 0
    Public nombreModeloBaseDeCluster As String = ""
    Private precio As Double = 1000
    ''' <summary>
    ''' Upper limit of the search in `get_indice_de_frecuencia`; it matches the upper bound of
    ''' `frecuencia` and `reduccion_frecuencia`, whose slots 1 to 31 are used.
    ''' </summary>
    Private numero_de_frecuencias As Integer = 31
    Public reduccion_frecuencia(31) As Double
    Public frecuencia(31) As Double
    Public forma As Wireframe
    Private max_spl As Double = 130
    Private pesoKg As Double = 30
    Private powerRating As Double = 1000.0
    Private urlInfo As String = "http://www.google.com"
    ''' <summary>
    ''' Declared with upper bound 20, but the constructor fills only slots 1 to
    ''' `numeroDeAngulamientos`.
    ''' </summary>
    Public angulacionLineArray(20) As Double
    Public numeroDeAngulamientos As Integer
    Public pesoDeBumper As Double = 10
    ''' <summary>
    ''' Declared without a type, so this is an Object that starts as the Integer 5.
    ''' </summary>
    Public consumo = 5
    Public nombreDeMiSubAsociado_cajaTipoLineArray As String = ""
    Public pesoMaximo_lineArray As Double = 200
    Public bumperMesh As Mesh '                                                        aristas de peso del "bumper"  del L array que sirve para aguantar el pes.. 
    ''' <summary>
    ''' The constructor fills slots 1 to 50, so slot 0 stays Nothing; `numeroDePuntosBumper` starts
    ''' at 0.
    ''' </summary>
    Public puntoBumper(50) As punto3d '                                                conjunto de puntos del bumper"
    Public numeroDePuntosBumper As Integer '                                           contador de puntos del bumper
    Public puntosBumperMesh As Mesh
    Public nombreDeBumper As String

    Sub New(ByVal nombre As String)
        name = nombre
        forma = New Wireframe
        bumperMesh = New Mesh
        puntosBumperMesh = New Mesh
        numeroDePuntosBumper = 0
        For i = 1 To 50
            puntoBumper(i) = New punto3d '                                          la matriz bumper del cuerpo 
        Next
        numeroDeAngulamientos = 9
        ' Angles step down by one from zero: i = 1 gives 0, i = 2 gives -1, and i = 9 gives -8.
        For i = 1 To numeroDeAngulamientos
            angulacionLineArray(i) = -i + 1
        Next
        ' The third-octave series starts at 19 rather than 20 in slot 1;
        ' `get_indice_de_frecuencia` compares against these exact values.
        frecuencia(1) = 19
        frecuencia(2) = 25
        frecuencia(3) = 31
        frecuencia(4) = 40
        frecuencia(5) = 50
        frecuencia(6) = 63
        frecuencia(7) = 80
        frecuencia(8) = 100
        frecuencia(9) = 125
        frecuencia(10) = 160
        frecuencia(11) = 200
        frecuencia(12) = 250
        frecuencia(13) = 315
        frecuencia(14) = 400
        frecuencia(15) = 500
        frecuencia(16) = 630
        frecuencia(17) = 800
        frecuencia(18) = 1000
        frecuencia(19) = 1250
        frecuencia(20) = 1600
        frecuencia(21) = 2000
        frecuencia(22) = 2500
        frecuencia(23) = 3150
        frecuencia(24) = 4000
        frecuencia(25) = 5000
        frecuencia(26) = 6300
        frecuencia(27) = 8000
        frecuencia(28) = 10000
        frecuencia(29) = 12500
        frecuencia(30) = 16000
        frecuencia(31) = 20000
    End Sub
    ''' <summary>
    ''' Builds a single front face only: a rectangle centred on the origin in the y-z plane, with
    ''' its corners taken in order around the edge. For ancho 0.6 and alto 1.0, the (y, z) corners
    ''' are (0.3, 0.5), (0.3, -0.5), (-0.3, -0.5) and (-0.3, 0.5). `numero_de_caras` becomes 1.
    ''' </summary>
    Sub autoCrearForma_Sub(ByVal ancho As Double, ByVal alto As Double, ByVal profundidad As Double)
        Dim k As Integer
        Dim vec(8) As punto3d
        For i = 1 To 8
            vec(i) = New punto3d
        Next
        'medidas restringidas 
        'frontal y zoom metros 
        vec(1).y = ancho / 2
        vec(1).z = alto / 2
        vec(2).y = ancho / 2
        vec(2).z = -alto / 2

        vec(3).y = -ancho / 2
        vec(3).z = -alto / 2
        vec(4).y = -ancho / 2
        vec(4).z = alto / 2
        ' The overhang top and bottom markers take the z of the front face's upper and lower
        ' edges.
        forma.verticeSuperiorDeVolado.z = alto / 2
        forma.verticeInferiorDeVolado.z = -alto / 2
      
        k = 1
        forma.cara(1).numero_de_vertices = 4

        forma.cara(1).vertice(1).setPoint3d(vec(1))
        forma.cara(1).vertice(2).setPoint3d(vec(2))
        forma.cara(1).vertice(3).setPoint3d(vec(3))
        forma.cara(1).vertice(4).setPoint3d(vec(4))
        forma.numero_de_caras = k

    End Sub
    ''' <summary>
    ''' Builds a six-face box with the front face at x = 0 and height alto, and the back face at x =
    ''' -profundidad and height altoTrasero, so unequal heights give a tapered cabinet. For ancho
    ''' 0.6, alto 1.0, profundidad 0.5 and altoTrasero 0.6, the back corners are x = -0.5, y = ±0.3,
    ''' z = ±0.3.
    ''' </summary>
    Sub autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(ByVal ancho As Double, ByVal alto As Double, ByVal profundidad As Double, ByVal altoTrasero As Double)
        Dim k As Integer
        Dim vec(8) As punto3d
        For i = 1 To 8
            vec(i) = New punto3d
        Next
        'medidas restringidas 
        'frontal y zoom metros 
        vec(1).y = ancho / 2
        vec(1).z = alto / 2
        vec(2).y = ancho / 2
        vec(2).z = -alto / 2

        vec(3).y = -ancho / 2
        vec(3).z = -alto / 2
        vec(4).y = -ancho / 2
        vec(4).z = alto / 2

        'trasera 
        vec(5).x = -profundidad

        ' Back corners 5 and 6 share the +y side with front corner 1; corners 7 and 8 mirror 6 and
        ' 5 across y = 0.
        vec(5).y = vec(1).y
        vec(5).z = altoTrasero / 2
        vec(6).x = vec(5).x

        vec(6).y = vec(1).y
        vec(6).z = -altoTrasero / 2

        vec(7).x = vec(6).x
        vec(7).y = -vec(6).y
        vec(7).z = vec(6).z

        vec(8).x = vec(5).x
        vec(8).y = -vec(5).y
        vec(8).z = vec(5).z
        'aqui marco los vertices superior e inferior del volado para que sea facil encontrarlos 
        forma.verticeSuperiorDeVolado.z = alto / 2
        forma.verticeInferiorDeVolado.z = -alto / 2
        'frontal
        forma.cara(1).numero_de_vertices = 4

        forma.cara(1).vertice(1).setPoint3d(vec(1))
        forma.cara(1).vertice(2).setPoint3d(vec(2))
        forma.cara(1).vertice(3).setPoint3d(vec(3))
        forma.cara(1).vertice(4).setPoint3d(vec(4))

        'trasera
        forma.cara(2).numero_de_vertices = 4
        forma.cara(2).vertice(1).setPoint3d(vec(5))
        forma.cara(2).vertice(2).setPoint3d(vec(6))
        forma.cara(2).vertice(3).setPoint3d(vec(7))
        forma.cara(2).vertice(4).setPoint3d(vec(8))
        'superior
        k = 3
        forma.cara(k).numero_de_vertices = 4
        forma.cara(k).vertice(1).setPoint3d(vec(1))
        forma.cara(k).vertice(2).setPoint3d(vec(2))
        forma.cara(k).vertice(3).setPoint3d(vec(6))
        forma.cara(k).vertice(4).setPoint3d(vec(5))
        'inferior
        k = 4
        forma.cara(k).numero_de_vertices = 4
        forma.cara(k).vertice(1).setPoint3d(vec(4))
        forma.cara(k).vertice(2).setPoint3d(vec(3))
        forma.cara(k).vertice(3).setPoint3d(vec(7))
        forma.cara(k).vertice(4).setPoint3d(vec(8))
        'derecha 
        k = 5
        forma.cara(k).numero_de_vertices = 4
        forma.cara(k).vertice(1).setPoint3d(vec(1))
        forma.cara(k).vertice(2).setPoint3d(vec(4))
        forma.cara(k).vertice(3).setPoint3d(vec(8))
        forma.cara(k).vertice(4).setPoint3d(vec(5))
        'izquierda 
        k = 6
        forma.cara(k).numero_de_vertices = 4
        forma.cara(k).vertice(1).setPoint3d(vec(2))
        forma.cara(k).vertice(2).setPoint3d(vec(3))
        forma.cara(k).vertice(3).setPoint3d(vec(7))
        forma.cara(k).vertice(4).setPoint3d(vec(6))
        forma.numero_de_caras = 6

    End Sub
    Sub setTipoCluster(ByVal valor As Integer)
        tipoCluster = valor
    End Sub
    Sub setPrecio(ByVal valor As Double)
        precio = valor
    End Sub
    Function getPrecio()
        Return precio
    End Function
    Sub setUrlInfo(ByVal s As String)
        urlInfo = s
    End Sub
    Function getUrlInfo()
        Return urlInfo
    End Function
    ''' <summary>
    ''' Only 0 and 1 are kept as they are; any other value, negative ones included, becomes the
    ''' line-array type.
    ''' </summary>
    Sub setTipoRadiador(ByVal i As Integer)
        If i = 0 Then
            tipoRadiador = TIPO_RADIADOR_SPEAKER
        ElseIf i = 1 Then
            tipoRadiador = TIPO_RADIADOR_SUBBAJO
        Else
            tipoRadiador = TIPO_RADIADOR_LINEARRAY
        End If
    End Sub
    Sub setPowerRating(ByVal valor As Double)
        powerRating = valor
    End Sub
    Function getTipoRadiador()
        Return tipoRadiador
    End Function
    Function getPesoKg()
        Return pesoKg
    End Function
    Sub setPesoKg(ByVal valor As Double)
        pesoKg = valor
    End Sub

    ''' <summary>
    ''' Linear search with exact Double equality, where the last match wins. If nothing matches, the
    ''' result is 2, the 25 Hz slot. For example, 1000 returns 18, while 1001 returns 2.
    ''' </summary>
    Function get_indice_de_frecuencia(ByVal f As Double)
        Dim mk As Integer = 2
        For i = 1 To numero_de_frecuencias
            If frecuencia(i) = f Then
                mk = i
            End If
        Next
        Return mk
    End Function
    Function getName()
        Return name
    End Function
    Function getWireframe()
        Return forma
    End Function
    Function getMaxSpl()
        Return max_spl
    End Function
   
    Function get_numero_de_frecuencias()
        Return numero_de_frecuencias
    End Function
    Function getTipoCluster()
        Return tipoCluster
    End Function
    Function getPowerRating()
        Return powerRating
    End Function
    ''' <summary>
    ''' No bounds check: i must be 0..31, j 0..36 and k 0..72, otherwise the array access throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Function getPatron(ByVal i As Integer, ByVal j As Integer, ByVal k As Integer)
        Return patron(i, j, k)
    End Function
    Sub setMaxSpl(ByVal spl As Double)
        max_spl = spl
    End Sub

End Class
''' <summary>
''' Holds only a flag, which is False until it is set.
''' </summary>
Public Class Modelo_de_line_array
    Public tieneSub As Boolean = False

End Class
