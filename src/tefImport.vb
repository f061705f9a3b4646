''' <summary>
''' Opened by typing "corregir" in the 3D view's view list (Contenedor_opengl2). Its callers only
''' show it and keep it on top; it holds no controls.
''' </summary>
Public Class tefImport
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Name = "tefImport"
        Me.Text = "tefImport"
    End Sub

End Class
