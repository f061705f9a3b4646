''' <summary>
''' The 3D view's floor grid. Its settings (on/off, spacing) live in Config and the view builds
''' the grid lines on every paint, so there is nothing to prepare at start.
''' </summary>
Public Class Grillas3d
    ''' <summary>
    ''' Called once at start, before Config.inicializar; leaves Config's grid settings as they are.
    ''' </summary>
    Public Shared Sub inicializar()
    End Sub
End Class
