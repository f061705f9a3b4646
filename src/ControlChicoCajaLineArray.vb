''' <summary>
''' Displays a line-array box's model name and tilt angle, and pushes a newly picked angle back to
''' the box, then notifies the system.
''' </summary>
Public Class ControlChicoCajaLineArray

    Public caja As Speakers

    Public Sub actualizar()
        TextBox1.Text = caja.modelo.getName()
        jAngulo.Text = caja.forma.inclinacionDeCajaLineArray.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub jAngulo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles jAngulo.SelectedIndexChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        Dim nuevoAngulo As Double
        ' Val uses a period separator, matching the invariant text in actualizar; "7.5" gives 7.5.
        nuevoAngulo = Val(jAngulo.Text)
        caja.forma.inclinacionDeCajaLineArray = nuevoAngulo
        variacionEnSistema()
    End Sub
    Private Sub variacionEnSistema()
        Manejador.variacion_en_sistema()
    End Sub
End Class
