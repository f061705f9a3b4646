''' <summary>
''' State of the 3D view's point-on-wireframe mode: how many pickable points the view listed, the
''' point under the cursor and the clicked point. Shared, so one state for the whole process.
''' </summary>
Public Class datosModoPuntoEnWireframe
    ''' <summary>
    ''' Set by the view when it lists the pickable points; reset leaves it alone.
    ''' </summary>
    Public Shared numeroDePuntos As Integer = 0
    ''' <summary>
    ''' The view assigns its hovered point here, which may be a real model point, so it is only
    ''' read, never written through.
    ''' </summary>
    Public Shared pCandidato As New punto3d
    Public Shared pElegido As New punto3d
    Public Shared booleanP1Elegido As Boolean = False

    ''' <summary>
    ''' Keeps a copy of the candidate as the chosen point.
    ''' </summary>
    Public Shared Sub guardaCandidatoEnMemoria()
        pElegido.setPoint3d(pCandidato)
        booleanP1Elegido = True
    End Sub

    Public Shared Sub reset()
        booleanP1Elegido = False
    End Sub
End Class
