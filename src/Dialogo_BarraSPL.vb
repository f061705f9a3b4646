''' <summary>
''' Lets the user tune the SPL colour and bar display settings held in Config and Colores_de_spl
''' through spinners and a checkbox. Each change handler exits while Config.controles_deshabilitados
''' is set, clamps the entered value and writes it to the shared settings. It then calls
''' Manejador.variacion_en_sistema and Manejador.variacion_en_BARRA_spl so the rest of the program
''' reacts. actualizarControles works the other way, copying the settings into the controls with
''' handlers suppressed so that those writes do not loop back. SPL levels are shown shifted down by
''' Config.reduccionRelativa, and the handlers add that offset back before storing.
''' </summary>
Public Class Dialogo_BarraSPL
    Private Sub load_()
    End Sub

    Private Sub Dialogo_BarraSPL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Public Sub actualizarControles()
        ' The flag is saved so that the caller's suppression state is restored at the end rather
        ' than always cleared, which lets handlers call this method and leave the flag as they
        ' found it.
        Dim antest As Boolean = Config.controles_deshabilitados
        Config.inhabilitarControles()
        jRangoGlobalColores.Value = CDec(Config.rangoDinamicoParaListaDeColoresSPL)
        ' Spinners show levels relative to the current offset: with minimoSplParaColores 40 and
        ' reduccionRelativa 10 the spinner shows 30, and the handler adds 10 back to store 40.
        controlMinimoSpl_COLORES.Value = Config.minimoSplParaColores - Config.reduccionRelativa
        controlMaximoSpl_BARRAS.Value = Config.maximoSplParaBarras - Config.reduccionRelativa
        controlMinimoSpl_BARRAS.Value = Config.minimoSplParaBarras - Config.reduccionRelativa
        ' The range spinner is derived, not stored: a maximum of 90 and a minimum of 30 display as
        ' 60.
        rangoBarras.Value = Config.maximoSplParaBarras - Config.minimoSplParaBarras
        jCheckRound.Checked = Colores_de_spl.redondearAMultiploDB
        jRoundAround.Value = Colores_de_spl.multiplodBParaRedondear
        ' The rounding step spinner is visible only while rounding is enabled.
        If jCheckRound.Checked = True Then : jRoundAround.Visible = True
        Else : jRoundAround.Visible = False
        End If
        ' jRelativo shows the offset as a difference from its default, the inverse of the
        ' calculation in jRelativo_ValueChanged.
        jRelativo.Value = Config.reduccionRelativa - Config.reduccionRelativaDEFAULT
        Config.controles_deshabilitados = antest
    End Sub

    Private Sub jRango_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jRangoGlobalColores.ValueChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        Dim MAX As Double, MIN As Double
        MIN = 6
        MAX = 1500
        ' The range is clamped to 6 through 1500 before storing, and the refresh afterwards puts
        ' the clamped value back into the spinner.
        Dim nuevoRango As Double = CDbl(jRangoGlobalColores.Value)
        If nuevoRango < MIN Then nuevoRango = MIN
        If nuevoRango > MAX Then nuevoRango = MAX
        Config.rangoDinamicoParaListaDeColoresSPL = nuevoRango

        Me.actualizarControles()
        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()
    End Sub


    Private Sub controlMinimoSpl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles controlMinimoSpl_COLORES.ValueChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        Dim tope_alto As Double = 10000000
        Dim tope_bajo As Double = -2000000
        ' sender is read late-bound, so this relies on it being the spinner that raised the event.
        Dim nivelActual As Double = sender.value
        ' Out-of-range values store the limit itself in both the spinner and Config, and only the
        ' in-range branch adds reduccionRelativa back. Unlike the bar handlers, this one does not
        ' call actualizarControles.
        If nivelActual > tope_alto Then
            controlMinimoSpl_COLORES.Value = CDec(tope_alto)
            Config.minimoSplParaColores = tope_alto

        ElseIf nivelActual < tope_bajo Then

            controlMinimoSpl_COLORES.Value = CDec(tope_bajo)
            Config.minimoSplParaColores = tope_bajo
        Else  'no supera el limite

            Config.minimoSplParaColores = nivelActual + Config.reduccionRelativa
        End If

        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jRoundAround.ValueChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        ' Step sizes below 1 are raised to 1. That assignment raises this handler again, and the
        ' second pass finds a valid value.
        If jRoundAround.Value < CDec(1) Then jRoundAround.Value = CDec(1)
        Dim valor As Double = CDbl(Me.jRoundAround.Value)
        Colores_de_spl.multiplodBParaRedondear = valor
        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()
    End Sub

    Private Sub jCheckRound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCheckRound.CheckedChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        Colores_de_spl.redondearAMultiploDB = jCheckRound.Checked
        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()
        ' Visibility is set here too because this handler does not call actualizarControles.
        If jCheckRound.Checked = True Then : jRoundAround.Visible = True
        Else : jRoundAround.Visible = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' There is no flag check and no Manejador call here. The controls are refreshed so they
        ' show whatever the reset wrote to Config.
        FuncionesGlobales.resetBarrasSpl()
        Me.actualizarControles()
    End Sub

    Private Sub controlMinimoSpl_BARRAS_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles controlMinimoSpl_BARRAS.ValueChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        Dim nivelActual As Double = sender.value
        ' The limits apply to the displayed value before the offset is added, so the stored
        ' minimum can fall outside -200 to 1500.
        If nivelActual > 1500 Then nivelActual = 1500
        If nivelActual < -200 Then nivelActual = -200
        Config.minimoSplParaBarras = nivelActual + Config.reduccionRelativa
        Me.actualizarControles()
        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()
    End Sub


    Private Sub NumericUpDown1_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles controlMaximoSpl_BARRAS.ValueChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        Dim nivelActual As Double = sender.value
        If nivelActual > 1500 Then nivelActual = 1500
        ' The lower limit here is -230, not the -200 used for the bar minimum.
        If nivelActual < -230 Then nivelActual = -230
        Config.maximoSplParaBarras = nivelActual + Config.reduccionRelativa
        Me.actualizarControles()
        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()
    End Sub

    Private Sub rangoBarras_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rangoBarras.ValueChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        Dim leido As Double = sender.value
        Dim MAX As Double = 15000, MIN As Double = 3
        Dim elRango As Double = leido
        If leido > MAX Then elRango = MAX
        If leido < MIN Then elRango = MIN
        ' The minimum stays fixed and the maximum moves: a minimum of 30 with an entered range of
        ' 2 is clamped to 3, which gives a maximum of 33.
        Config.maximoSplParaBarras = Config.minimoSplParaBarras + elRango
        Me.actualizarControles()
        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()
    End Sub

    Private Sub jRelativo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jRelativo.ValueChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        ' Changing the offset leaves the stored levels alone and shifts only how they are
        ' displayed, so the refresh below moves every level spinner.
        Config.reduccionRelativa = Config.reduccionRelativaDEFAULT + CDbl(jRelativo.Value)
        Me.actualizarControles()
        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' texto starts as Nothing, which VB string concatenation treats as an empty string.
        Dim texto As String
        ' The settings dump is written only while the UTILITARIO form is visible; otherwise the
        ' click does nothing.
        If UTILITARIO.Visible Then
            texto += "minimoSplParaColores " & Config.minimoSplParaColores & vbCrLf
            texto += "rangoDinamicoParaListaDeColoresSPL" & Config.rangoDinamicoParaListaDeColoresSPL & vbCrLf
            texto += "minimoSplParaBarras" & Config.minimoSplParaBarras & vbCrLf
            texto += "maximoSplParaBarras" & Config.maximoSplParaBarras & vbCrLf
            texto += "reduccionRelativa" & Config.reduccionRelativa & vbCrLf
            UTILITARIO.TextBox1.Text = texto
        End If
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
