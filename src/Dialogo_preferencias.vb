''' <summary>
''' Preferences dialog that mirrors shared global settings into its controls and writes user edits
''' back to them. The shared flag controles_deshabilitados lets code set controls without triggering
''' handlers; actualizarControles and the constructor raise it and then restore the earlier value.
''' When the flag is down, each handler copies a control's value into its global. Most handlers then
''' call guardarPreferencias to persist and variacion_en_sistema or a related routine to recompute
''' the system, though which calls each one makes, and in what order, varies.
''' </summary>
Public Class Dialogo_preferencias

    Sub actualizarControles()
        ' The previous flag value is restored at the end rather than being reset to False. A
        ' caller that had already suppressed handlers therefore stays suppressed after this method
        ' returns.
        Dim controles_deshabilitados_guardado As Boolean = controles_deshabilitados
        ' Suppression matters because assigning SelectedIndex, Checked or Value below raises each
        ' control's change event. Without it, every refresh would persist preferences and
        ' recompute the system once per control.
        controles_deshabilitados = True

        If unidad_de_medida = METRO Then
            Button5.Text = "meters"
        Else
            Button5.Text = "feet"
        End If

        Dim combo2 As Integer = 0
        Dim combo1 As Integer = 0
        'Resolucion - Auto

        If Ancho_de_cuadrilatero = 0.5 Then
            combo1 = RESOLUTION_LOW_05M
        ElseIf Ancho_de_cuadrilatero = 1 Then
            combo1 = RESOLUTION_LOW_1M
        ElseIf Ancho_de_cuadrilatero = 2 Then
            combo1 = RESOLUTION_LOW_2M
        ElseIf Ancho_de_cuadrilatero = 3 Then
            combo1 = RESOLUTION_LOW_3M
        ElseIf Ancho_de_cuadrilatero = 4 Then
            combo1 = RESOLUTION_LOW_4M
        ElseIf Ancho_de_cuadrilatero = 5 Then
            combo1 = RESOLUTION_LOW_5M
        Else
            combo1 = RESOLUTION_LOW_1M
        End If

        ComboBoxResolucionAuto.SelectedIndex = combo1

        'Resolucion - HD 
        If Ancho_de_cuadrilatero_HD = 0.25 Then
            combo2 = RESOLUTION_HI_025M
        ElseIf Ancho_de_cuadrilatero_HD = 0.5 Then
            combo2 = RESOLUTION_HI_05M
        ElseIf Ancho_de_cuadrilatero_HD = 0.75 Then
            combo2 = RESOLUTION_HI_075M
        ElseIf Ancho_de_cuadrilatero_HD = 1 Then
            combo2 = RESOLUTION_HI_1M
        Else
            combo2 = RESOLUTION_HI_025M
        End If
        ComboBoxResolucionHD.SelectedIndex = combo2

        jComboAudiencesColor.SelectedIndex = audienciasColoreadas

        jLasers.Checked = laserEnabled

        jLookUpdates.Checked = lookForUpdates

        jTransparencyRatio.Value = transparencyRatio_forAudiences

        jTipoDeZoom.SelectedIndex = tipoDeZoom
        controles_deshabilitados = controles_deshabilitados_guardado
    End Sub

    Private Sub jLookUpdates_CheckedChanged(sender As Object, e As EventArgs) Handles jLookUpdates.CheckedChanged
        If controles_deshabilitados Then Exit Sub
        lookForUpdates = jLookUpdates.Checked
        guardarPreferencias()
    End Sub

    Private Sub jLasers_CheckedChanged(sender As Object, e As EventArgs) Handles jLasers.CheckedChanged
        If controles_deshabilitados Then Exit Sub
        laserEnabled = jLasers.Checked
        guardarPreferencias()
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' This handler has no suppression check, so it always toggles between METRO and PIE. It saves
    ''' the preference before refreshing the controls and the unit-dependent values.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        If unidad_de_medida = METRO Then
            unidad_de_medida = PIE
            Button5.Text = "feet"
        Else
            unidad_de_medida = METRO
            Button5.Text = "meters"
        End If
        guardarPreferencias()
        actualiza_controles()
        actualizaPorCambioUnidad()

    End Sub

    Private Sub jComboAudiencesColor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles jComboAudiencesColor.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub

        Dim selected_index As Integer = jComboAudiencesColor.SelectedIndex
        audienciasColoreadas = selected_index
        guardarPreferencias()
        variacionEnAudiencias()
    End Sub

    Private Sub ComboBoxResolucionHD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxResolucionHD.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub

        Dim selected_index As Integer = Me.ComboBoxResolucionHD.SelectedIndex
        ' If the index matches none of the constants, for example -1 when nothing is selected,
        ' resolucion keeps the Double default of 0 and that value is stored.
        Dim resolucion As Double
        If selected_index = RESOLUTION_HI_025M Then
            resolucion = 0.25
        ElseIf selected_index = RESOLUTION_HI_05M Then
            resolucion = 0.5
        ElseIf selected_index = RESOLUTION_HI_075M Then
            resolucion = 0.75
        ElseIf selected_index = RESOLUTION_HI_1M Then
            resolucion = 1
        End If
        Ancho_de_cuadrilatero_HD = resolucion
        variacion_en_sistema()
        guardarPreferencias()
    End Sub

    Private Sub ComboBoxResolucionAuto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxResolucionAuto.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub

        Dim selected_index As Integer = ComboBoxResolucionAuto.SelectedIndex
        Dim resolucion As Double
        If selected_index = System.Math.Round(RESOLUTION_LOW_05M) Then
            resolucion = 0.5
        ElseIf selected_index = System.Math.Round(RESOLUTION_LOW_1M) Then
            resolucion = 1
        ElseIf selected_index = RESOLUTION_LOW_2M Then
            resolucion = 2
        ElseIf selected_index = RESOLUTION_LOW_3M Then
            resolucion = 3
        ElseIf selected_index = RESOLUTION_LOW_4M Then
            resolucion = 4
        ElseIf selected_index = RESOLUTION_LOW_5M Then
            resolucion = 5
        End If
        Ancho_de_cuadrilatero = resolucion
        ' Planes are indexed from 1 through numeroDePlanos. Only planes that are on rebuild their
        ' points for the new cell width, and this happens before variacion_en_sistema runs on the
        ' result.
        For i = 1 To acceso.project.numeroDePlanos
            If acceso.project.plano(i).isOn Then
                acceso.project.plano(i).actualizar_puntos()
            End If
        Next
        variacion_en_sistema()
        guardarPreferencias()
    End Sub

    Private Sub jSignalType_SelectedIndexChanged(sender As Object, e As EventArgs)
        If controles_deshabilitados Then Exit Sub

        variacion_en_sistema()
    End Sub

    Private Sub jTransparencyRatio_ValueChanged(sender As Object, e As EventArgs) Handles jTransparencyRatio.ValueChanged
        If controles_deshabilitados Then Exit Sub

        Dim ratio As Integer = Convert.ToInt32(jTransparencyRatio.Value)

        ' Writing a clamped Value raises ValueChanged again. For example, 5 becomes 10, and the
        ' re-raised event passes the check and stores 10. Exit Sub keeps the out-of-range value
        ' from being stored.
        If ratio < 10 Then jTransparencyRatio.Value = 10 : Exit Sub
        If ratio > 100 Then jTransparencyRatio.Value = 100 : Exit Sub

        transparencyRatio_forAudiences = ratio
        variacion_en_sistema()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles jTipoDeZoom.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub

        Dim ZOOM_TYPE = jTipoDeZoom.SelectedIndex

        ' Any index other than the simple zoom type maps to directional zoom.
        If ZOOM_TYPE = CamaraDeVideo.TIPO_DE_ZOOM_SIMPLE Then
            tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_SIMPLE
        Else
            tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_DIRECCIONAL
        End If
        guardarPreferencias()
    End Sub

    Sub New()

        Dim controles_deshabilitados_guardado As Boolean = controles_deshabilitados
        controles_deshabilitados = True

        InitializeComponent()

        ' controles deshabilitados = True , aún cuando no se llama el evento de LOAD( no se abre el form) necesitamos en primer lugar incializar los controles y en segundo leer las preferencias de usuario. permite modificar controles pero no aplica cambios asociados a código que provacan calculos en el sistema.
        controles_deshabilitados = controles_deshabilitados_guardado
    End Sub

    Private Sub Dialogo_preferencias_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
