''' <summary>
''' Frequency-response window content: the viewer Contenedor_de_visor_respuesta_frecuencia (the
''' plot of every active mic and its labels) as Manejador keeps it. Manejador gives it its number
''' and redraws it after every change; when its window closes it leaves Manejador's list.
''' </summary>
Public Class Respuesta_de_frecuencia
    Inherits Contenedor_de_visor_respuesta_frecuencia

    Private numero_de_identificacion As Integer = 0
    Private ventana As Form

    Public Sub set_numero_de_identificacion(ByVal i As Integer)
        numero_de_identificacion = i
    End Sub

    ''' <summary>
    ''' Redraws the plot. Skipped while the plot has no area (a minimised window), where no image
    ''' can be made.
    ''' </summary>
    Public Sub dibuja_respuesta()
        If canvas.Width > 0 And canvas.Height > 0 Then
            canvas.dibuja_respuesta()
        End If
    End Sub

    ''' <summary>
    ''' The window is known only once this control is placed in it, so its FormClosed event is
    ''' attached here.
    ''' </summary>
    Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
        MyBase.OnParentChanged(e)
        Dim f As Form = FindForm()
        If f Is ventana Then Exit Sub
        If ventana IsNot Nothing Then RemoveHandler ventana.FormClosed, AddressOf ventanaCerrada
        ventana = f
        If ventana IsNot Nothing Then AddHandler ventana.FormClosed, AddressOf ventanaCerrada
    End Sub

    ''' <summary>
    ''' Leaves Manejador's list. Manejador shifts later entries down without renumbering them, so
    ''' the slot that holds this viewer now is looked up; a viewer never registered (number 0) is
    ''' in no slot.
    ''' </summary>
    Private Sub ventanaCerrada(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        If numero_de_identificacion = 0 Then Exit Sub
        For i As Integer = 1 To Manejador.numero_de_respuesta
            If Manejador.respuesta(i) Is Me Then
                Manejador.destruye_respuesta(i)
                Exit For
            End If
        Next
    End Sub

End Class
