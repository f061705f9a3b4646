''' <summary>
''' Shared speaker number, starting at 1, reachable without an instance.
''' </summary>
Public Class datosModoAjustePosicionSpeaker
    Public Shared nDeSpeakerActual As Integer = 1
End Class
