''' <summary>
''' Binds a control to one Layer_ object: actualizar copies the layer's name, on state and principal
''' flag into the controls, and the name and on-state handlers write user edits back to the layer.
''' </summary>
Public Class ControlLayer_

    Private layer As Layer_

    ''' <summary>
    ''' Must run before actualizar or any handler, since they all dereference layer.
    ''' </summary>
    Public Sub inicializar(laller As Layer_)
        layer = laller
    End Sub

    Public Sub actualizar()
        ' The previous flag is restored at the end rather than cleared, so a caller that had
        ' already disabled the controls keeps them disabled.
        Dim controlesDeshabilitados_estado_anterior As Boolean
        controlesDeshabilitados_estado_anterior = controles_deshabilitados
        ' Set so jNombre_TextChanged and jIsOn_CheckedChanged ignore the values written below instead
        ' of pushing them back to the layer.
        controles_deshabilitados = True

        jNombre.Text = layer.getNombre
        jEstado.Checked = layer.isOn
        jEsPrincipal.Checked = layer.isPrincipal
        controles_deshabilitados = controlesDeshabilitados_estado_anterior
    End Sub

    Private Sub ControlLayer__Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub jIsOn_CheckedChanged(sender As Object, e As EventArgs) Handles jEstado.CheckedChanged
        If controles_deshabilitados = True Then Exit Sub
        Dim ison As Boolean
        ison = jEstado.Checked
        layer.setOn(ison)
        variacion_en_sistema()
    End Sub

    Private Sub jNombre_TextChanged(sender As Object, e As EventArgs) Handles jNombre.TextChanged
        If controles_deshabilitados = True Then Exit Sub
        Dim nn As String
        nn = jNombre.Text
        layer.setNombre(nn)
        actualiza_controles_layers_EN_ELEMENTOS()
    End Sub
End Class
