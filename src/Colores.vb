''' <summary>
''' Shared colours for the whole display. Each stays Color.Empty until inicializar runs, so it must
''' run before anything reads them.
''' </summary>
Public Class Colores
    Public Shared controlBackgroundSeleccionado As System.Drawing.Color
    Public Shared controlBackgroundNormal As System.Drawing.Color
    Public Shared botonBackgroundSeleccionado As System.Drawing.Color

    Public Shared colorForegroundNormal As System.Drawing.Color
    Public Shared colorForegroundSeleccionado As System.Drawing.Color

    Public Shared colorDeFacesSpeaker_NORMAL As System.Drawing.Color
    Public Shared colorDeFacesSpeaker_SELECCIONANDO As System.Drawing.Color

    Public Shared colorNormalDeLineasSpeaker As System.Drawing.Color
    Public Shared colorSeleccionadoDeLineasSpeaker As System.Drawing.Color

    Public Shared FRrejillas As System.Drawing.Color
    Public Shared FRfondo As System.Drawing.Color
    Public Shared FRletras As System.Drawing.Color
    Public Shared FRfondoDeTexto As System.Drawing.Color
    Public Shared audienciasColorPorDefecto As System.Drawing.Color
    Public Shared micsColorPorDefecto As System.Drawing.Color


    Public Shared colorTextoNormalEnOpenGl As System.Drawing.Color

    Public Shared sombraTrue As System.Drawing.Color
    Public Shared sombraFalse As System.Drawing.Color

    ''' <summary>
    ''' Eleven slots, 0 to 10. inicializar fills 1 to 10, so microphone colours are indexed from 1
    ''' and slot 0 stays Color.Empty.
    ''' </summary>
    Public Shared coloresDeMics(10) As System.Drawing.Color

    ''' <summary>
    ''' Every shared field, including mic slots 1 to 10, is reassigned on each call, so calling this
    ''' again puts back these defaults and drops any colour changed at runtime.
    ''' </summary>
    Public Shared Sub inicializar()

        botonBackgroundSeleccionado = System.Drawing.Color.LightGray
        controlBackgroundSeleccionado = System.Drawing.Color.Gray
        ' SystemColors.Control takes the current Windows theme colour, so the normal background
        ' follows the system while the selected backgrounds above stay fixed greys.
        controlBackgroundNormal = System.Drawing.SystemColors.Control

        ' New Color is the same as Color.Empty, and every one of these slots is then given a named
        ' colour below.
        For i As Integer = 1 To 10
            coloresDeMics(i) = New Color
        Next
        ' Mic n reads slot n, so mic 3 draws in Lime; an eleventh mic would need the array bound
        ' raised, because index 11 throws IndexOutOfRangeException.
        coloresDeMics(1) = Color.Red
        coloresDeMics(2) = Color.Blue
        coloresDeMics(3) = Color.Lime
        coloresDeMics(4) = Color.Cyan
        coloresDeMics(5) = Color.Black
        coloresDeMics(6) = Color.White
        coloresDeMics(7) = Color.Pink
        coloresDeMics(8) = Color.Magenta
        coloresDeMics(9) = Color.Orange
        coloresDeMics(10) = Color.Yellow

        ' The three-argument FromArgb gives full alpha, so this is opaque black.
        colorDeFacesSpeaker_NORMAL = System.Drawing.Color.FromArgb(0, 0, 0)
        colorDeFacesSpeaker_SELECCIONANDO = System.Drawing.Color.Red

        ' Face and line colours swap between states: lines go from white to black when selected,
        ' while faces go from black to red.
        colorNormalDeLineasSpeaker = System.Drawing.Color.FromArgb(255, 255, 255)
        colorSeleccionadoDeLineasSpeaker = System.Drawing.Color.Black

        colorForegroundNormal = System.Drawing.Color.Black
        colorForegroundSeleccionado = System.Drawing.Color.Red

        ' The grid at grey 128 is a little darker than the background at 150, so grid lines stay
        ' visible on it.
        FRrejillas = Color.FromArgb(128, 128, 128)
        FRfondo = Color.FromArgb(150, 150, 150)
        FRletras = Color.FromArgb(0, 0, 0)
        FRfondoDeTexto = Color.LightGray
        audienciasColorPorDefecto = Color.FromArgb(100, 220, 100)

        micsColorPorDefecto = Color.FromArgb(0, 0, 250)

        colorTextoNormalEnOpenGl = Color.Blue

        ' This pair is told apart by hue as well as brightness: a very dark blue for True and a
        ' bright green for False.
        sombraTrue = Color.FromArgb(0, 0, 50)
        sombraFalse = Color.FromArgb(0, 240, 0)

    End Sub

End Class
