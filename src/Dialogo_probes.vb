''' <summary>
''' The probe settings that Config holds and the 3D view reads: SPL probes on the mics and on the
''' audiences, and their weighting (Z or A).
''' </summary>
Public Class Dialogo_probes
    Inherits Form

    Friend WithEvents jMics As New CheckBox With {.Text = "Probes on mics", .Left = 10, .Top = 10, .Width = 200}
    Friend WithEvents jAudiencias As New CheckBox With {.Text = "Probes on audiences", .Left = 10, .Top = 35, .Width = 200}
    Friend WithEvents jPonderacion As New ComboBox With {.Left = 10, .Top = 65, .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}

    Public Sub New()
        Text = "Probes"
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ClientSize = New Size(220, 100)
        ' Index 1 stands for A weighting and index 0 for Z. actualizarControles and cambio both
        ' rely on this item order.
        jPonderacion.Items.AddRange({"Z (unweighted)", "A weighting"})
        Controls.AddRange({jMics, jAudiencias, jPonderacion})
    End Sub

    Public Sub actualizarControles()
        ' The flag is raised so that setting Checked and SelectedIndex does not make cambio write
        ' the values back. The saved value, not False, is restored, so a caller that had already
        ' raised the flag keeps it raised.
        Dim bloqueo As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jMics.Checked = Config.probeOnMics
        jAudiencias.Checked = Config.probeOnAudiences
        ' Any weighting other than A is shown as Z, index 0.
        jPonderacion.SelectedIndex = If(Config.probeTipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_A, 1, 0)
        Config.controles_deshabilitados = bloqueo
    End Sub

    ''' <summary>
    ''' A single handler serves all three controls. It rewrites all three Config settings from the
    ''' current state of the controls and then starts the recalculation.
    ''' </summary>
    Private Sub cambio(sender As Object, e As EventArgs) Handles jMics.CheckedChanged, jAudiencias.CheckedChanged, jPonderacion.SelectedIndexChanged
        If Config.controles_deshabilitados Then Exit Sub
        Config.probeOnMics = jMics.Checked
        Config.probeOnAudiences = jAudiencias.Checked
        Config.probeTipoDePonderacion = If(jPonderacion.SelectedIndex = 1, Constantes.ANCHO_BANDA_PONDERACION_A, Constantes.ANCHO_BANDA_PONDERACION_Z)
        Manejador.variacion_en_sistema()
    End Sub
End Class
