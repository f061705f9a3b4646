''' <summary>
''' Shows and edits one Microfono: on/off state, X/Y/Z position, colour, solo and whether its
''' recorded FR is shown. setMic must be called first, since every handler reads the mic field.
''' actualizar copies the model into the widgets while the shared Config.controles_deshabilitados
''' flag is True, so the change handlers exit early instead of writing back. Each edit handler
''' writes to the mic, refreshes its image points where position or state changed, and then calls
''' variacion_en_sistema to notify Manejador and record this mic as the last one used.
''' </summary>
Public Class Control_Microfono
    Private mic As Microfono
    Private numero_de_id As Integer

    Public panelOculto As Panel

    Public Sub setMic(ByVal mic_ As Microfono)
        Me.mic = mic_
        Me.numero_de_id = mic.numero_propio
        ' The jSet button's caption shows the mic's own number.
        Me.jSet.Text = Me.numero_de_id
    End Sub


    Public Sub variacion_en_sistema()
        Manejador.variacion_en_Mics()
        Controles.setUltimoControlUtilizadoMics(mic.numero_propio)
    End Sub

    Public Sub actualizar()
        ' The previous flag value is restored at the end rather than set to False, so a call made
        ' while the flag is already True leaves it True.
        Dim anterior As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        jOn.Checked = mic.isOn()

        Dim img As ImagenAntigua = mic.getImage()
        ' Positions are stored in model units and shown divided by Config.unidad_de_medida; the
        ' X/Y/Z handlers multiply back. With a unit of 100, x = 250 shows as 2.5.
        Me.jX.Value = img.ubicacion.x / Config.unidad_de_medida
        Me.jY.Value = img.ubicacion.y / Config.unidad_de_medida
        Me.jZ.Value = img.ubicacion.z / Config.unidad_de_medida
        Me.jSet.Text = mic.numero_propio

        jColorButton.BackColor = Color.FromArgb(mic.colorR, mic.colorG, mic.colorB)

        jCheckMuestraFRGrabada.Checked = mic.flagDebesMostrarFRGrabada

        Config.controles_deshabilitados = anterior
    End Sub

    Private Sub jOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jOn.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        mic.estado = sender.checked
        mic.image.actualizar_puntos()
        variacion_en_sistema()
    End Sub


    Public Sub setBackgroundColor(ByVal color_ As Color)
        panelUbicacion.BackColor = color_
    End Sub

    Private Sub jX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jX.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        mic.image.setUbicacion_X(sender.value * Config.unidad_de_medida)
        mic.image.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jY.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        mic.image.setUbicacion_Y(sender.value * Config.unidad_de_medida)
        mic.image.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jZ_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jZ.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        mic.image.setUbicacion_Z(sender.value * Config.unidad_de_medida)
        mic.image.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSet.Click
        If Config.controles_deshabilitados Then Exit Sub
        ' Moves the mic to the point held in datosModoPuntoPiso.pMemoria and turns it on.
        ' actualizar then refreshes the widgets, because these values changed in code rather than
        ' through them.
        mic.image.setUbicacionXYZ(datosModoPuntoPiso.pMemoria.x, datosModoPuntoPiso.pMemoria.y, datosModoPuntoPiso.pMemoria.z)
        mic.image.actualizar_puntos()
        mic.setOn(True)
        Me.actualizar()
        variacion_en_sistema()
    End Sub

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        panelOculto = New Panel()

    End Sub

    Private Sub jBotonLocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jBotonLocate.Click
        ' Aims the camera at the mic from a spot 10 units further out along the normalized
        ' direction of its position and 5 units above it. For a mic at (3,4,0), the unit vector is
        ' (0.6,0.8,0) and the camera goes to (9,12,5).
        Dim posicionActual As punto3d = mic.image.ubicacion
        Dim nuevaPosicion As New punto3d
        Dim copiaRelUltPos As New punto3d
        If posicionActual.x <> 0 Or posicionActual.y <> 0 Then
            copiaRelUltPos.x = posicionActual.x
            copiaRelUltPos.y = posicionActual.y
            copiaRelUltPos.z = posicionActual.z
            copiaRelUltPos = Calculador.normalizaVector(copiaRelUltPos)
            nuevaPosicion.x = posicionActual.x + copiaRelUltPos.x * 10
            nuevaPosicion.y = posicionActual.y + copiaRelUltPos.y * 10
            nuevaPosicion.z = posicionActual.z + 5
        Else
            ' A mic with x and y both zero has no horizontal direction to follow, so a fixed
            ' offset of -10 on both axes is used.
            nuevaPosicion.x = posicionActual.x - 10
            nuevaPosicion.y = posicionActual.y - 10
            nuevaPosicion.z = posicionActual.z + 5
        End If
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(posicionActual, nuevaPosicion)
        Manejador.ultimaVentana3dOcupada.IrDondeHayQueIr(20, 1000)
    End Sub

    Private Sub jColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jColorButton.Click
        ' Using disposes the dialog. Cancelling leaves the colour unchanged.
        Using d As New ColorDialog

            If d.ShowDialog() = DialogResult.OK Then
                mic.setColor(d.Color)
                ' The button colour is rebuilt from the mic's stored components rather than taken
                ' from the dialog colour.
                jColorButton.BackColor = Color.FromArgb(mic.colorR, mic.colorG, mic.colorB)
                variacion_en_sistema()
            End If
        End Using

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jGrabaMemoria.Click
        ' The flag is set before capturing and is not guarded by controles_deshabilitados.
        ' actualizar then ticks the checkbox without its handler writing back.
        mic.flagDebesMostrarFRGrabada = True
        mic.capturarMemoria()
        actualizar()
        variacion_en_sistema()
    End Sub


    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCheckMuestraFRGrabada.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        mic.flagDebesMostrarFRGrabada = jCheckMuestraFRGrabada.Checked
        variacion_en_sistema()
    End Sub


    Private Sub jSolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSolo.Click
        If Config.controles_deshabilitados Then Exit Sub
        Dim previoMostrar As Boolean
        Dim anteriorColor As Color
        previoMostrar = mic.getSolo
        ' Turning solo off gives the button this control's own back colour, and turning it on
        ' paints it red. The project then re-evaluates which mics are authorized.
        anteriorColor = Me.BackColor
        If previoMostrar Then
            jSolo.BackColor = anteriorColor
            mic.setSolo(False)
        Else
            jSolo.BackColor = Color.Red
            mic.setSolo(True)
        End If
        acceso.project.autorizacionDeMicrofonos()
        variacion_en_sistema()
    End Sub
End Class
