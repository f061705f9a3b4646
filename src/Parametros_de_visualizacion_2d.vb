''' <summary>
''' Maps a world rectangle, xizquierdo..xderecho by yabajo..yarriba, onto a canvas of
''' ancho_de_canvas by alto_de_canvas pixels at factorzoom * factor_de_zoom_inicial pixels per unit,
''' and zooms it around a point. ordenada and absisa give the pixel column and row of a world x and
''' y, with rows counted down from the top, and the _invertida functions undo them. The caller sets
''' x_inmediato and y_inmediato to the pointed world position before calling zoomin or zoomout.
''' Those change ancho by one unit, rescale alto to match and place the rectangle so that point
''' keeps its pixel, then push it back inside xminimo..xmaximo and yminimo..ymaximo.
''' </summary>
Public Class Parametros_de_visualizacion_2d

    Public x_inmediato, y_inmediato As Double
    Public ancho_de_canvas, alto_de_canvas As Integer

    Public factor_de_zoom_inicial As Double = 10
    Public anchomaximo As Double = 1500
    Public anchominimo As Double = 2
    Public altomaximo As Double = 900
    Public altominimo As Double = 15

    Public xmaximo As Double = 15000
    Public xminimo As Double = -5000
    Public ymaximo As Double = 9000
    Public yminimo As Double = -5000

    Public ancho_inicial As Double = 30
    Public alto_inicial As Double = 50

    Public xizquierdo_inicial As Double = 0
    ''' <summary>
    ''' The _inicial bounds keep their initializer values (0 to 30 and 0 to 50); New resets
    ''' ancho_inicial and alto_inicial but not these.
    ''' </summary>
    Public xderecho_inicial As Double = xizquierdo_inicial + ancho_inicial
    Public yabajo_inicial As Double = 0
    Public yarriba_inicial As Double = yabajo_inicial + alto_inicial

    Public xizquierdo As Double = xizquierdo_inicial
    Public xderecho As Double = xizquierdo_inicial + ancho_inicial
    Public yabajo As Double = yabajo_inicial
    Public yarriba As Double = yabajo_inicial + alto_inicial

    Public ancho As Double = ancho_inicial
    Public alto As Double = alto_inicial

    ''' <summary>
    ''' This is 1 at the start and above 1 after zooming in, since it is the starting width over the
    ''' current width.
    ''' </summary>
    Public factorzoom As Double = ancho_inicial / ancho

    Public cantidad_de_variacion_de_ancho_asociada_a_zoom As Double = 1



    Public xizquierdo__, yabajo__ As Double

    Public xinicio, yinicio As Double

    Public Function ordenada(ByVal x As Double)
        Dim rrr As Integer

        ' After New on an 800-pixel canvas, xizquierdo is -40 at 10 px per unit, so x = 0 gives
        ' round(10 · 40) = 400, the centre column; Math.Round sends halves to the even neighbour.
        rrr = Math.Round(factorzoom * factor_de_zoom_inicial * (x - xizquierdo))
        ordenada = rrr
    End Function

    Public Function ordenada_invertida(ByVal xx As Integer)
        Dim r As Double = xx / (factorzoom * factor_de_zoom_inicial) + xizquierdo
        Return r
    End Function


    Public Function absisa(ByVal y As Double)
        Dim rrr As Integer
        ' With 600 rows and yabajo = -30, y = 0 gives 600 - 10 · 30 = 300.
        rrr = Math.Round(alto_de_canvas - (factor_de_zoom_inicial * factorzoom * (y - yabajo)))
        absisa = rrr
    End Function
    Public Function absisa_invertida(ByVal yy As Integer)
        Dim r As Double = ((yy - alto_de_canvas) / (-factor_de_zoom_inicial * factorzoom)) + yabajo
        Return r
    End Function


    Public Sub New(ByVal ancho_de_contenedor As Integer, ByVal alto_de_contenedor As Integer)

        ancho_de_canvas = ancho_de_contenedor
        alto_de_canvas = alto_de_contenedor

        ' At factorzoom 1 a unit spans 10 pixels, so the visible width is a tenth of the pixel
        ' width, centred on the origin.
        ancho_inicial = ancho_de_canvas / 10
        alto_inicial = alto_de_canvas / 10

        ancho = ancho_inicial
        xizquierdo = -ancho / 2
        xderecho = xizquierdo + ancho
        alto = alto_inicial
        yabajo = -alto / 2
        yarriba = yabajo + alto

        factorzoom = ancho_inicial / ancho

        factor_de_zoom_inicial = 10

    End Sub

    Public Sub zoomin()

        Dim x, y, factorx, factory As Double

        x = x_inmediato
        y = y_inmediato

        ' This is the pixel position of the zoom point before the change; the new edges are solved
        ' from it.
        factorx = ((x - xizquierdo) * factor_de_zoom_inicial * factorzoom)
        factory = (alto_de_canvas - (y - yabajo) * factorzoom * factor_de_zoom_inicial)

        Dim elanchoesmodificablehaciaadentro As Boolean = False
        If ancho <= anchominimo Then
            elanchoesmodificablehaciaadentro = False
        Else
            elanchoesmodificablehaciaadentro = True
        End If

        If elanchoesmodificablehaciaadentro = True Then
            ancho = ancho - cantidad_de_variacion_de_ancho_asociada_a_zoom
            factorzoom = ancho_inicial / ancho
            alto = alto_inicial / factorzoom
            ' Example, 800 pixels, pointer at x = 0 (factorx 400): ancho 80 becomes 79 and
            ' factorzoom 80/79, so xizquierdo = -400 / 10.127 ≈ -39.5.
            xizquierdo = x - (factorx / (factor_de_zoom_inicial * factorzoom))
            xderecho = xizquierdo + ancho
            yabajo = y - ((alto_de_canvas - factory) / (factor_de_zoom_inicial * factorzoom))
            yarriba = yabajo + alto

            ' Clamping moves the rectangle without resizing it, so near a limit the zoom point
            ' leaves its pixel.
            If xizquierdo < xminimo Then
                xizquierdo = xminimo
                xderecho = xminimo + ancho
            End If

            If xderecho > xmaximo Then
                xderecho = xmaximo
                xizquierdo = xmaximo - ancho
            End If

            If yabajo < yminimo Then
                yabajo = yminimo
                yarriba = yabajo + alto
            End If

            If yarriba > ymaximo Then
                yarriba = ymaximo
                yabajo = ymaximo - alto
            End If

        End If


    End Sub

    Public Sub zoomout()

        Dim x, y, factorx, factory As Double

        x = x_inmediato
        y = y_inmediato

        factorx = ((x - xizquierdo) * factor_de_zoom_inicial * factorzoom)
        factory = (alto_de_canvas - (y - yabajo) * factorzoom * factor_de_zoom_inicial)

        Dim elanchoesmodificablehaciaafuera As Boolean = False
        ' Zooming out stops at anchomaximo; otherwise it mirrors zoomin, with ancho growing by
        ' one.
        If ancho >= anchomaximo Then
            elanchoesmodificablehaciaafuera = False
        Else
            elanchoesmodificablehaciaafuera = True
        End If

        If elanchoesmodificablehaciaafuera = True Then
            ancho = ancho + cantidad_de_variacion_de_ancho_asociada_a_zoom
            factorzoom = ancho_inicial / ancho
            alto = alto_inicial / factorzoom
            xizquierdo = x - (factorx / (factor_de_zoom_inicial * factorzoom))
            xderecho = xizquierdo + ancho
            yabajo = y - ((alto_de_canvas - factory) / (factor_de_zoom_inicial * factorzoom))
            yarriba = yabajo + alto

            If xizquierdo < xminimo Then
                xizquierdo = xminimo
                xderecho = xminimo + ancho
            End If

            If xderecho > xmaximo Then
                xderecho = xmaximo
                xizquierdo = xmaximo - ancho
            End If

            If yabajo < yminimo Then
                yabajo = yminimo
                yarriba = yabajo + alto
            End If

            If yarriba > ymaximo Then
                yarriba = ymaximo
                yabajo = ymaximo - alto
            End If

        End If

    End Sub

End Class
