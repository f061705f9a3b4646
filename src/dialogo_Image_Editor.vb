' Lets the user place, rotate, show or hide, and rescale a texture image inside an OpenGL sound
' field view, then optionally lay an audience area over it. Each control handler writes its value
' into textura, has it recompute its points with actualizarPuntos, and then repaints and notifies
' Manejador. Config.controles_deshabilitados is shared state: while it is set, the handlers do
' nothing, so code can fill the controls without writing back to the texture. Callers must assign
' textura and call inicializar before any handler or button runs.
Option Explicit On
Imports System.Windows.Forms
Imports System.Windows.Forms.Keys
Public Class dialogo_Image_Editor
    Public textura As WireframeParaTextura
    Public soundfield As SoundField_Open_Gl

    Private Sub jX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jX.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        ' The control holds display units and the texture holds internal units, so the value is
        ' multiplied by unidad_de_medida. For example, 3 with a unit of 2 stores 6.
        textura.ubicacion.x = Convert.ToDouble((jX.Value)) * Config.unidad_de_medida
        textura.actualizarPuntos()
        variacionEnElSistema()
    End Sub
    Public Sub actualizarControles()
        ' The flag is saved and restored rather than cleared, so a caller that had already
        ' disabled the handlers keeps them disabled afterwards.
        Dim estábamosEnModoDeEdicion As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jShowImage.Checked = textura.estado
        ' This is the inverse of the handlers' conversion: the internal coordinate is divided back
        ' into display units.
        jX.Value = textura.ubicacion.x / Config.unidad_de_medida
        jY.Value = textura.ubicacion.y / Config.unidad_de_medida
        jRotacion.Value = textura.rotacion
        jTransparencyRatio.Value = Config.transparencyRatio_forAudiences
        Config.controles_deshabilitados = estábamosEnModoDeEdicion
    End Sub
    Private Sub variacionEnElSistema()
        ' Invalidate followed by Refresh repaints the view immediately, before Manejador is told
        ' that the system changed.
        soundfield.Invalidate()
        soundfield.Refresh()

        Manejador.variacion_en_sistema()

    End Sub

    Private Sub jY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jY.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        textura.ubicacion.y = Convert.ToDouble((jY.Value)) * Config.unidad_de_medida
        textura.actualizarPuntos()
        variacionEnElSistema()

    End Sub

    Private Sub jZ_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Config.controles_deshabilitados Then Exit Sub

    End Sub

    Private Sub jEscala_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Config.controles_deshabilitados Then Exit Sub
        textura.actualizarPuntos()
        variacionEnElSistema()
    End Sub

    Private Sub jRotacion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jRotacion.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        textura.rotacion = Convert.ToDouble(jRotacion.Value)
        textura.actualizarPuntos()

        variacionEnElSistema()

    End Sub

    Private Sub ModificadorDeTextura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Public Sub inicializar()
        ' This creates the view that every button and handler uses. Until this runs, soundfield is
        ' Nothing.
        soundfield = New SoundField_Open_Gl

        soundfield.Width = 550
        soundfield.Height = 400
        soundfield.recibe_projecto(acceso.project)

        soundfield.Location = New Drawing.Point(300, 10)
        soundfield.Parent = Me
        Me.Width = 900
        Me.Height = 500
        soundfield.display()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel2.Visible = True

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        soundfield.Invalidate()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO)

        soundfield.Invalidate()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' A distance of zero means no two-point measurement has been taken yet in the floor-point
        ' mode.
        If datosModoPuntoPiso.ultimaDistanciaMedida = 0 Then
            MsgBox("Click 2 points of known distance")
            Exit Sub
        End If

        Dim measured_distance As Double = datosModoPuntoPiso.ultimaDistanciaMedida / Config.unidad_de_medida

        ' The distance is rounded to two decimals: 1.2345 becomes 123.45, then 123, then 1.23.
        measured_distance = Math.Round(measured_distance * 100) / 100

        ' Both boxes start at the measured value. The user then changes only the desired one in
        ' NumericUpDown2, which gets focus.
        NumericUpDown1.Value = measured_distance
        NumericUpDown2.Value = measured_distance


        Panel3.Visible = True
        NumericUpDown2.Focus()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Both values are converted back to internal units. Since only their ratio is used, the
        ' conversion cancels out.
        Dim medidaMedida As Double = CDbl(NumericUpDown1.Value) * Config.unidad_de_medida
        Dim medidaDeseada As Double = CDbl(NumericUpDown2.Value) * Config.unidad_de_medida
        If medidaMedida = 0 Or medidaDeseada = 0 Then
            MsgBox("Error. Distance can`t be 0")
            Exit Sub
        End If

        ' The width is scaled by desired over measured. For example, a width of 10, a measured 2
        ' and a desired 4 give 20. Only ancho is changed here.
        Dim nuevaEscala As Double = textura.ancho * medidaDeseada / medidaMedida


        'Aplicar factor de escala
        textura.ancho = nuevaEscala

        textura.actualizarPuntos()
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        soundfield.Invalidate()
        ' The measurement is cleared so the next calibration requires clicking two new points.
        datosModoPuntoPiso.reset()
        ' The controls are refilled from the texture with the handlers suppressed, so this cannot
        ' loop back into the handlers.
        actualizarControles()

        Panel2.Visible = False
        Panel3.Visible = False

        Manejador.variacion_en_sistema()
    End Sub

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        If coverCheckbox.Checked = True Then
            ' The audience is fitted only when both the width and the length are under the
            ' audience surface limits. Otherwise the user is told to place audiences by hand.
            If textura.ancho < Superficie_de_audiencia.maximoAncho And textura.largo < Superficie_de_audiencia.maximoL Then
                'cover the image with audience
                acceso.project.plano(1).adaptateATextura(textura)
                Controles.actualiza_controles_audiencias()
            Else
                MsgBox("The area to cover is too big. Place several audiences over the image manually.")
            End If
        End If

        Manejador.variacion_en_sistema()
        ' Manejador is notified whether or not the cover was applied, and the dialog then closes.
        Me.Close()
    End Sub

    Private Sub jShowImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jShowImage.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        textura.estado = jShowImage.Checked
        textura.actualizarPuntos()
        variacionEnElSistema()

    End Sub
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged

        ' This only warns; Button5 refuses the zero.
        If NumericUpDown2.Value = 0 Then
            MsgBox("Error. Distance can`t be 0")
        End If

    End Sub

    Private Sub jTransparencyRatio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jTransparencyRatio.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub

        Dim transparencia As Integer = Convert.ToInt32(jTransparencyRatio.Value)
        ' Values outside 10 to 100 are written back clamped and the handler exits. This relies on
        ' the reassignment raising ValueChanged again so the clamped value gets stored.
        If transparencia < 10 Then
            jTransparencyRatio.Value = 10
            Exit Sub
        End If

        If transparencia > 100 Then
            jTransparencyRatio.Value = 100
            Exit Sub
        End If

        ' Transparency is a global setting for audiences, not a property of this texture, which is
        ' why actualizarPuntos is not called.
        Config.transparencyRatio_forAudiences = transparencia

        Manejador.variacion_en_sistema()
    End Sub
End Class
