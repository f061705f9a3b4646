''' <summary>
''' Dialog that edits the air-attenuation settings (on/off, humidity and temperature) held in
''' Config, showing temperature in both Celsius and Fahrenheit. actualizarControles copies Config
''' into the controls, and each change handler writes the new value back to Config and then calls
''' variacion_en_sistema. Every handler exits while controles_deshabilitados is set, so values
''' written by code are not taken as user edits.
''' </summary>
Public Class Dialogo_atenuacionAire

#Region "actualizarControles"

    Public Sub actualizarControles()
        ' The flag is saved before inhabilitarControles and restored at the end, so the caller's
        ' flag state is the same after the controls are filled.
        Dim control_off As Boolean = controles_deshabilitados
        inhabilitarControles()

        jAirAttenuation.Checked = Config.atenuacionDelAire

        jHumedad.Value = Config.humedad
        jTempCelcius.Value = Config.temperatura
        Dim temperatura_Celcius As Single = jTempCelcius.Value
        ' For example, 20 °C gives 9/5 × 20 + 32 = 68 °F.
        Dim temperatura_Fahrenheit As Single = (9 / 5) * temperatura_Celcius + 32
        jTempFaren.Value = temperatura_Fahrenheit

        controles_deshabilitados = control_off
    End Sub

#End Region

    Private Sub jAirAttenuation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jAirAttenuation.CheckedChanged
        If controles_deshabilitados Then Exit Sub
        Config.atenuacionDelAire = sender.checked
        variacion_en_sistema()
    End Sub

    Private Sub jTempFaren_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jTempFaren.ValueChanged
        If controles_deshabilitados Then Exit Sub
        ' The limits 14 and 122 °F match the Celsius limits: (5/9) × (14 − 32) = −10 and (5/9) ×
        ' (122 − 32) = 50. An out-of-range value is only moved to the limit here; Config changes
        ' only in the Else branch.
        If sender.value < 14 Then 'Convierte la temp F a celcius ---- Pueden existir problemas por precision
            sender.value = 14
        ElseIf sender.value > 122 Then
            sender.value = 122
        Else
            Dim temperatura_Fahrenheit As Single = sender.value
            Dim temperatura_Celcius As Single = (5 / 9) * (temperatura_Fahrenheit - 32)
            ' The flag is held so that setting the Celsius control does not run its handler, which
            ' would convert back and rewrite this Fahrenheit value.
            controles_deshabilitados = True
            jTempCelcius.Value = temperatura_Celcius
            controles_deshabilitados = False
            Config.temperatura = temperatura_Celcius
            variacion_en_sistema()
        End If
    End Sub

    Private Sub jTempCelcius_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jTempCelcius.ValueChanged
        If controles_deshabilitados Then Exit Sub
        If sender.value < -10 Then
            sender.value = -10
        ElseIf sender.value > 50 Then
            sender.value = 50
        Else
            Config.temperatura = sender.value
            Dim temperatura_Celcius As Single = jTempCelcius.Value
            ' The flag is held so that setting the Fahrenheit control does not run its handler.
            controles_deshabilitados = True
            Dim temperatura_Fahrenheit As Single = (9 / 5) * temperatura_Celcius + 32 '--- Pueden existir problemas por precision
            jTempFaren.Value = temperatura_Fahrenheit
            controles_deshabilitados = False
            variacion_en_sistema()
        End If
    End Sub

    Private Sub jHumedad_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jHumedad.ValueChanged
        If controles_deshabilitados Then Exit Sub
        Config.humedad = sender.value
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' The designer code sets the spinners' values, which raise their handlers; they are held
    ''' until InitializeComponent has finished, so building the form changes no setting.
    ''' </summary>
    Sub New()
        Dim guardado As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        InitializeComponent()
        Config.controles_deshabilitados = guardado
    End Sub
End Class
