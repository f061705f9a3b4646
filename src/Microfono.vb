''' <summary>
''' Models a microphone: its on/off and solo state, a 10-line drawing, an RGB colour, and two stored
''' response curves. Each new instance raises a shared counter and takes it as numero_propio. That
''' number picks its colour from a 10-entry palette. capturarMemoria fills both curves from the
''' project's SPL calculation at the drawing's position.
''' </summary>
<Serializable()> Public Class Microfono
    ''' <summary>
    ''' Slots 1 to 10 are used. They are copied again from Colores.coloresDeMics by every
    ''' constructor call.
    ''' </summary>
    Public Shared coloresMics(10) As Color
    Public estado As Boolean ' true "caliente", false "apagado"
    Public image As ImagenAntigua
    Private solo As Boolean
    Public autorizado As Boolean = 0
    Public Shared numero_de_microfonos_creados As Integer = 0
    Public numero_propio As Integer = 0
    Public colorR As Integer
    Public colorG As Integer
    Public colorB As Integer
    Public memoria(1000) As Double
    Public flagDebesMostrarFRGrabada As Boolean
    Public memoriaCurvaNormal As curva_de_respuesta
    Public memoriaCurvaSmooth As curva_de_respuesta
    Public puntoParaIndicador2d As Point
    Sub New()
        flagDebesMostrarFRGrabada = 0

        estado = 0
        image = New ImagenAntigua
        numero_de_microfonos_creados += 1
        ' numero_propio starts at 0, so it ends up equal to the counter: the third microphone
        ' built gets 3.
        numero_propio += numero_de_microfonos_creados
        memoriaCurvaNormal = New curva_de_respuesta
        memoriaCurvaSmooth = New curva_de_respuesta
        coloresMics(1) = Colores.coloresDeMics(1)
        coloresMics(2) = Colores.coloresDeMics(2)
        coloresMics(3) = Colores.coloresDeMics(3)
        coloresMics(4) = Colores.coloresDeMics(4)
        coloresMics(5) = Colores.coloresDeMics(5)
        coloresMics(6) = Colores.coloresDeMics(6)
        coloresMics(7) = Colores.coloresDeMics(7)
        coloresMics(8) = Colores.coloresDeMics(8)
        coloresMics(9) = Colores.coloresDeMics(9)
        coloresMics(10) = Colores.coloresDeMics(10)

        ' Numbers 1 to 10 take their palette colour. The eleventh microphone and later ones are
        ' blue.
        If numero_propio <= 10 Then
            colorR = coloresMics(numero_propio).R
            colorG = coloresMics(numero_propio).G
            colorB = coloresMics(numero_propio).B
        Else
            colorR = Color.Blue.R
            colorG = Color.Blue.G
            colorB = Color.Blue.B
        End If

        ' The first four lines draw a crossbar from x 0 to 0.3 and a stem at x 0.15 running down
        ' to z −1.7. At z −1.7 there are two crossing bars, one along x and one along y.
        image.numero_de_lineas = 10
        image.linea(1).vertice1.x = 0
        image.linea(1).vertice1.y = 0
        image.linea(1).vertice1.z = 0

        image.linea(1).vertice2.x = 0.3
        image.linea(1).vertice2.y = 0
        image.linea(1).vertice2.z = 0
        ' altura del microfono
        image.linea(2).vertice1.x = 0.15
        image.linea(2).vertice1.y = 0
        image.linea(2).vertice1.z = 0

        image.linea(2).vertice2.x = 0.15
        image.linea(2).vertice2.y = 0
        image.linea(2).vertice2.z = -1.7
        ' pie del Microfono

        image.linea(3).vertice1.x = -0.1
        image.linea(3).vertice1.y = 0
        image.linea(3).vertice1.z = -1.7

        image.linea(3).vertice2.x = 0.4
        image.linea(3).vertice2.y = 0
        image.linea(3).vertice2.z = -1.7

        ' cabeza del Microfono
        image.linea(4).vertice1.x = 0.15
        image.linea(4).vertice1.y = 0.25
        image.linea(4).vertice1.z = -1.7

        image.linea(4).vertice2.x = 0.15
        image.linea(4).vertice2.y = -0.25
        image.linea(4).vertice2.z = -1.7

        'un poquito en el aire, porque sino me lo engulle el suelo
        image.linea(5).vertice1.x = 0.025
        image.linea(5).vertice1.y = 0.0
        image.linea(5).vertice1.z = 0.025

        image.linea(5).vertice2.x = -0.025
        image.linea(5).vertice2.y = 0.0
        image.linea(5).vertice2.z = 0.025

        image.linea(6).vertice1.x = -0.025
        image.linea(6).vertice1.y = 0.0
        image.linea(6).vertice1.z = 0.025

        image.linea(6).vertice2.x = -0.025
        image.linea(6).vertice2.y = 0.0
        image.linea(6).vertice2.z = -0.025

        image.linea(7).vertice1.x = -0.025
        image.linea(7).vertice1.y = 0.0
        image.linea(7).vertice1.z = -0.025

        image.linea(7).vertice2.x = 0.025
        image.linea(7).vertice2.y = 0.0
        image.linea(7).vertice2.z = -0.025


        image.linea(8).vertice1.x = 0.025
        image.linea(8).vertice1.y = 0.0
        image.linea(8).vertice1.z = -0.025

        image.linea(8).vertice2.x = 0.025
        image.linea(8).vertice2.y = 0.0
        image.linea(8).vertice2.z = 0.025

        image.linea(9).vertice1.x = -0.025
        image.linea(9).vertice1.y = 0.0
        image.linea(9).vertice1.z = 0.025

        image.linea(9).vertice2.x = 0.025
        image.linea(9).vertice2.y = 0.0
        image.linea(9).vertice2.z = -0.025

        image.linea(10).vertice1.x = 0.025
        image.linea(10).vertice1.y = 0.0
        image.linea(10).vertice1.z = 0.025

        image.linea(10).vertice2.x = -0.025
        image.linea(10).vertice2.y = 0.0
        image.linea(10).vertice2.z = -0.025

    End Sub
    Public Sub setSolo(ByVal valor As Boolean)
        solo = valor
    End Sub
    Public Function getSolo()
        Return solo
    End Function
    ''' <summary>
    ''' For each point from 0 to numero_de_frecuencias inclusive, reads its frecuencia and writes
    ''' the SPL at image.ubicacion into nivel. The third argument is 0 for the normal curve and 1
    ''' for the smooth curve. acceso.project must already be set.
    ''' </summary>
    Public Sub capturarMemoria()

        For ix As Integer = 0 To memoriaCurvaNormal.numero_de_frecuencias
            With memoriaCurvaNormal.dato(ix)
                .nivel = acceso.project.calculaSplLentoPara_R_F(image.ubicacion, .frecuencia, 0)
            End With
        Next
        For ix As Integer = 0 To memoriaCurvaSmooth.numero_de_frecuencias
            With memoriaCurvaSmooth.dato(ix)
                .nivel = acceso.project.calculaSplLentoPara_R_F(image.ubicacion, .frecuencia, 1)
            End With
        Next

    End Sub
    ''' <summary>
    ''' Color.FromArgb with three arguments gives a fully opaque colour. Each component must be from
    ''' 0 to 255, or it throws ArgumentException.
    ''' </summary>
    Public Function getColorListoWindows()
        Dim a As Color
        a = Color.FromArgb(colorR, colorG, colorB)
        Return a
    End Function
    Public Function isOn()
        Return estado
    End Function
    Public Function getImage()
        Return image
    End Function
    ''' <summary>
    ''' Beyond number 10 this uses Colores.micsColorPorDefecto, while the constructor uses blue.
    ''' </summary>
    Public Sub setDefaultColor()
        If numero_propio <= 10 Then
            colorR = coloresMics(numero_propio).R
            colorG = coloresMics(numero_propio).G
            colorB = coloresMics(numero_propio).B
        Else
            colorR = Colores.micsColorPorDefecto.R
            colorG = Colores.micsColorPorDefecto.G
            colorB = Colores.micsColorPorDefecto.B

        End If


    End Sub
    Public Sub setOn(ByVal bool As Boolean)
        estado = bool
    End Sub
    Public Function get_numero_propio()
        Return numero_propio
    End Function
    ''' <summary>
    ''' The value is not range-checked; a bad value shows up only when getColorListoWindows builds
    ''' the Color.
    ''' </summary>
    Public Sub setColorR(ByVal valor As Integer)
        colorR = valor
    End Sub
    Public Sub setColorG(ByVal valor As Integer)
        colorG = valor
    End Sub
    Public Sub setColorB(ByVal valor As Integer)
        colorB = valor
    End Sub
    ''' <summary>
    ''' Only R, G and B are copied, so the alpha of color_ is dropped.
    ''' </summary>
    Public Sub setColor(ByVal color_ As Color)

        colorR = color_.R
        colorG = color_.G
        colorB = color_.B

    End Sub

    Public Sub setColor(ByVal R As Integer, ByVal G As Integer, ByVal B As Integer)

        colorR = R
        colorG = G
        colorB = B


    End Sub
End Class
