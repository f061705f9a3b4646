''' <summary>
''' State of the 3D view's measuring mode: how many pickable points the view listed and the
''' clicked start point; the view shows the distance from it to the cursor. Shared, so one state
''' for the whole process.
''' </summary>
Public Class datosModoMidiendo
    ''' <summary>
    ''' Set by the view when it lists the pickable points; reset leaves it alone.
    ''' </summary>
    Public Shared numeroDePuntos As Integer = 0
    Public Shared booleanP1Elegido As Boolean = False
    Public Shared p1 As New punto3d

    ''' <summary>
    ''' Each click keeps a copy of the clicked point as the start, so the next measure runs from
    ''' the last click.
    ''' </summary>
    Public Shared Sub recibe_punto(p As punto3d)
        p1.setPoint3d(p)
        booleanP1Elegido = True
    End Sub

    Public Shared Sub reset()
        booleanP1Elegido = False
    End Sub
End Class
