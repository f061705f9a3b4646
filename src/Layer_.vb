''' <summary>
''' A drawing layer: on/off, name and colour. Speakers and audiences name theirs by index.
''' </summary>
<Serializable()> Public Class Layer_
    ''' <summary>
    ''' A new layer is on, has an empty name and a colour of 0, 0, 0, and is not principal.
    ''' </summary>
    Dim estado As Boolean = True
    Dim nombre As String = ""
    Dim colorR As Integer
    Dim colorG As Integer
    Dim colorB As Integer
    Dim principal As Boolean = False

    Public Sub setOn(b As Boolean)
        estado = b
    End Sub
    Public Function isOn() As Boolean
        Return estado
    End Function
    Public Sub setNombre(s As String)
        nombre = s
    End Sub
    Public Function getNombre() As String
        Return nombre
    End Function
    ''' <summary>
    ''' The components are stored as given, with no clamping to 0 to 255.
    ''' </summary>
    Public Sub setColorR(c As Integer)
        colorR = c
    End Sub
    Public Sub setColorG(c As Integer)
        colorG = c
    End Sub
    Public Sub setColorB(c As Integer)
        colorB = c
    End Sub
    Public Function getColorR() As Integer
        Return colorR
    End Function
    Public Function getColorG() As Integer
        Return colorG
    End Function
    Public Function getColorB() As Integer
        Return colorB
    End Function
    ''' <summary>
    ''' Nothing in this class sets principal, so a layer made with New returns False here.
    ''' </summary>
    Public Function isPrincipal() As Boolean
        Return principal
    End Function
End Class
