Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl

    ''' <summary>
    ''' Attached to the FormClosed event of an extra 3D view's window (direct.crea_new_3d): the
    ''' view leaves Manejador's list when its window closes.
    ''' </summary>
    Public Sub handls_soundfield_close_event(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        destruccion()
    End Sub

End Class
