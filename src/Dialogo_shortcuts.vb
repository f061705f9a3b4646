''' <summary>
''' Declares a class that adds no members or behavior of its own.
''' </summary>
Public Class Dialogo_shortcuts

End Class
