''' <summary>
''' The running project and main window, reachable from every form and control. Set once in
''' direct.Form1_Load; the project is reset in place, never replaced.
''' </summary>
Public Class acceso
    Public Shared project As Projecto
    Public Shared mainForm As direct
End Class
