''' <summary>
''' Binds one Superficie_de_audiencia to a panel of input controls. setAudiencia attaches the
''' surface, actualizar pushes its fields into the controls, and each control handler writes the
''' edited value back, scaled by Config.unidad_de_medida. The handler then recomputes the surface
''' points and signals Manejador.variacion_en_sistema. The shared Config.controles_deshabilitados
''' flag separates code-driven updates from user edits: code that sets control values raises it so
''' the handlers return early, then restores the previous state. Range fixes write the corrected
''' value back into the control so the handler runs again with it, and menu and button actions copy,
''' paste, mirror, reset, recolor or locate the surface through acceso.project.
''' </summary>
Public Class ControlAudiencia
    ''' <summary>
    ''' Shared by every ControlAudiencia, so Shift held while any one jSelect has focus affects
    ''' selection clicks on all panels. It is set and cleared only by jSelect's key handlers.
    ''' </summary>
    Public shared Shadows shiftApretado As Boolean = False
    ''' <summary>
    ''' Id of the surface last copied with jCopyButton. Zero means nothing has been copied and makes
    ''' jPasteButton do nothing.
    ''' </summary>
    Private Shared indice_de_copy_paste As Integer = 0
    Dim plano As Superficie_de_audiencia
    Dim numero_de_id As Integer = 0
    ''' <summary>
    ''' Snapshot filled by jCopyButton and read by jPasteButton. Because it is shared, a copy taken
    ''' on one panel can be pasted on another.
    ''' </summary>
    Private Shared memoria_audiencia As Superficie_de_audiencia

    ''' <summary>
    ''' Must run before any handler fires, because every handler dereferences plano. The id labels
    ''' are filled from the surface's numero_propio.
    ''' </summary>
    Public Sub setAudiencia(ByVal plano_ As Superficie_de_audiencia)    'recibe un puntero referencia a la superficie real
        plano = plano_
        numero_de_id = plano.numero_propio
        jSet.Text = numero_de_id
        jlabel_de_n_para_properties.Text = numero_de_id
        jlabel_para_n_rotacion.Text = numero_de_id
    End Sub

    ''' <summary>
    ''' Every model change ends here, and it only forwards to Manejador.variacion_en_sistema.
    ''' </summary>
    Public Sub variacion_en_sistema()
        Manejador.variacion_en_sistema()
    End Sub
    Public Sub setBackgroundColor(ByVal color_ As Color)
        panelActions.BackColor = color_
        panel_de_dimensiones.BackColor = color_
        panel_de_rotacion.BackColor = color_
        panel_de_ubicacion.BackColor = color_
    End Sub
    Private Sub jOn_CheckedChanged(sender As Object, e As EventArgs) Handles jOn.CheckedChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        plano.estado = sender.checked
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jX_ValueChanged(sender As Object, e As EventArgs) Handles jX.ValueChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        ' Control values are in display units and the model stores value times unidad_de_medida.
        ' For example, 2.5 with a unit of 100 stores 250, and actualizar divides back.
        plano.ubicacion.x = sender.value * Config.unidad_de_medida
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jY_ValueChanged(sender As Object, e As EventArgs) Handles jY.ValueChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        plano.ubicacion.y = sender.value * Config.unidad_de_medida
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jZ_ValueChanged(sender As Object, e As EventArgs) Handles jZ.ValueChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        plano.ubicacion.z = sender.value * Config.unidad_de_medida
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jL_ValueChanged(sender As Object, e As EventArgs) Handles jL.ValueChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        plano.L = sender.value * Config.unidad_de_medida
        ' An out-of-range length is fixed by writing the corrected value into jL. With the guard
        ' off, that assignment raises this handler again, and that second pass runs the point
        ' update, which is why this pass returns early.
        If (plano.L <= 0) Then
            plano.L = 1
            jL.Value = 1 / Config.unidad_de_medida
            Return
        End If
        If (plano.L > Superficie_de_audiencia.maximoL) Then
            plano.L = Superficie_de_audiencia.maximoL
            jL.Value = Superficie_de_audiencia.maximoL / Config.unidad_de_medida
            Return
        End If
        plano.actualizar_puntos()
        ' Length changes the height shown in jH, so jH is recomputed from the new L.
        actualizaControl_h()
        variacion_en_sistema()
    End Sub

    Private Sub jAncho1_ValueChanged(sender As Object, e As EventArgs) Handles jAncho1.ValueChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If

        plano.ancho1 = sender.value * Config.unidad_de_medida
        If (plano.ancho1 < 0) Then
            plano.ancho1 = 0
            jAncho1.Value = 0
            Return
        End If
        If (plano.ancho1 > Superficie_de_audiencia.maximoAncho) Then
            plano.ancho1 = Superficie_de_audiencia.maximoAncho
            jAncho1.Value = Superficie_de_audiencia.maximoAncho / Config.unidad_de_medida
            Return
        End If
        ' With widths locked, the guard is raised so that setting jAncho2 does not run its own
        ' handler. ancho2 is then copied directly from ancho1.
        If (plano.locked_anchos) Then
            Config.controles_deshabilitados = True
            jAncho2.Value = sender.value
            plano.ancho2 = plano.ancho1
            Config.controles_deshabilitados = False
        End If
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jAncho2_ValueChanged(sender As Object, e As EventArgs) Handles jAncho2.ValueChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If

        plano.ancho2 = sender.value * Config.unidad_de_medida
        If (plano.ancho2 < 0) Then
            plano.ancho2 = 0
            jAncho2.Value = 0
            Return
        End If
        If (plano.ancho2 > Superficie_de_audiencia.maximoAncho) Then
            plano.ancho2 = Superficie_de_audiencia.maximoAncho
            jAncho2.Value = Superficie_de_audiencia.maximoAncho / Config.unidad_de_medida
            Return
        End If
        ' Mirror of the jAncho1 lock: jAncho1 is set under the guard and ancho1 is copied from
        ' ancho2.
        If (plano.locked_anchos) Then
            Config.controles_deshabilitados = True
            jAncho1.Value = sender.value
            plano.ancho1 = plano.ancho2
            Config.controles_deshabilitados = False
        End If
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jInclinationY_ValueChanged(sender As Object, e As EventArgs) Handles jInclinationY.ValueChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        ' Inclination is clamped to the range -90 to 90 degrees. For example, 95 becomes 90 and
        ' the re-raised event applies 90.
        If (jInclinationY.Value > 90) Then
            jInclinationY.Value = 90
            Return
        End If
        If (jInclinationY.Value < -90) Then
            jInclinationY.Value = -90
            Return
        End If
        plano.setAlfa(sender.value)
        plano.actualizar_puntos()
        ' Inclination changes the height shown in jH, so jH is refreshed here.
        actualizaControl_h()
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Derives the displayed height as h = sin(alfa) * L, so alfa 30 and L 10 give 5. The previous
    ''' guard state is restored rather than cleared, because actualizar calls this while it already
    ''' holds the guard.
    ''' </summary>
    Private Sub actualizaControl_h()
        Dim h As Double
        h = Math.Sin(Calculador.radian(CDbl(plano.getAlfa))) * plano.L
        Dim inhibir_anterior = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jH.Value = h / Config.unidad_de_medida
        Config.controles_deshabilitados = inhibir_anterior
    End Sub
    Private Sub jRotacionZ_ValueChanged(sender As Object, e As EventArgs) Handles jRotacionZ.ValueChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        ' Rotation is wrapped into the range -180 to 180 by adding or subtracting a full turn. For
        ' example, 190 becomes -170 and the re-raised event applies -170.
        If (jRotacionZ.Value > 180) Then
            jRotacionZ.Value = jRotacionZ.Value - 360
            Return
        End If
        If (jRotacionZ.Value < -180) Then
            jRotacionZ.Value = jRotacionZ.Value + 360
            Return
        End If
        plano.setRotacion(sender.value)
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jLockAnchos_CheckedChanged(sender As Object, e As EventArgs) Handles jLockAnchos.CheckedChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        ' Only records the flag; the widths are synced on the next width edit.
        plano.locked_anchos = sender.checked
    End Sub

    Private Sub ControlAudiencia_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub jCopyButton_Click(sender As Object, e As EventArgs) Handles jCopyButton.Click
        indice_de_copy_paste = numero_de_id
        ' A fresh snapshot keeps later edits to plano from changing what was copied. Color, layer
        ' and solo state are not part of it.
        memoria_audiencia = New Superficie_de_audiencia
        memoria_audiencia.setUbicacion(plano.ubicacion)
        memoria_audiencia.estado = plano.estado
        memoria_audiencia.nombre = plano.nombre
        memoria_audiencia.L = plano.L
        memoria_audiencia.ancho1 = plano.ancho1
        memoria_audiencia.ancho2 = plano.ancho2
        memoria_audiencia.locked_anchos = plano.locked_anchos
        memoria_audiencia.setAlfa(plano.getAlfa)
        memoria_audiencia.setRotacion(plano.getRotacion())
    End Sub

    Private Sub jPasteButton_Click(sender As Object, e As EventArgs) Handles jPasteButton.Click
        If (indice_de_copy_paste = 0) Then Return
        Dim I As Integer
        I = indice_de_copy_paste
        plano.estado = memoria_audiencia.estado
        ' Location is written component by component into plano's own ubicacion object.
        plano.ubicacion.x = memoria_audiencia.ubicacion.x
        plano.ubicacion.y = memoria_audiencia.ubicacion.y
        plano.ubicacion.z = memoria_audiencia.ubicacion.z
        plano.nombre = memoria_audiencia.nombre
        plano.L = memoria_audiencia.L
        plano.ancho1 = memoria_audiencia.ancho1
        plano.ancho2 = memoria_audiencia.ancho2
        plano.locked_anchos = memoria_audiencia.locked_anchos
        plano.setAlfa(memoria_audiencia.getAlfa)
        plano.setRotacion(memoria_audiencia.getRotacion())
        plano.actualizar_puntos()
        ' actualizar refreshes every control from the pasted values under the guard, so no handler
        ' applies them a second time.
        actualizar()
        variacion_en_sistema()
    End Sub
    ''' <summary>
    ''' Pushes every model field into the controls under the guard, so no assignment fires its
    ''' handler and writes rescaled values back into plano. The caller's guard state is restored at
    ''' the end.
    ''' </summary>
    Public Sub actualizar()
        Dim AUX As Color
        Dim inhibir_anterior = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        jOn.Checked = plano.estado
        jX.Value = plano.ubicacion.x / Config.unidad_de_medida
        jY.Value = plano.ubicacion.y / Config.unidad_de_medida
        jZ.Value = plano.ubicacion.z / Config.unidad_de_medida
        jName.Text = plano.nombre
        jL.Value = plano.L / Config.unidad_de_medida
        jAncho1.Value = plano.ancho1 / Config.unidad_de_medida
        jAncho2.Value = plano.ancho2 / Config.unidad_de_medida
        jLockAnchos.Checked = plano.locked_anchos
        jInclinationY.Value = plano.getAlfa
        jRotacionZ.Value = plano.getRotacion


        AUX = Me.BackColor
        ' Red marks the surface as soloed; otherwise the button takes the panel's background.
        If (plano.getSolo()) Then
            jSolo.BackColor = Color.Red
        Else
            jSolo.BackColor = AUX
        End If

        jlabel_de_n_para_properties.Text = plano.numero_propio
        jlabel_para_n_rotacion.Text = plano.numero_propio

        jLabelActions.Text = plano.numero_propio
        jSet.Text = plano.numero_propio

        jColorButton.BackColor = System.Drawing.Color.FromArgb(plano.colorR, plano.colorG, plano.colorB)

        actualizar_layer()

        actualizaControl_h()

        Config.controles_deshabilitados = inhibir_anterior
    End Sub
    ''' <summary>
    ''' Layers are numbered from 1 while list indices start at 0, so item i-1 shows layer i.
    ''' jLayer_SelectedIndexChanged adds 1 to map a selection back.
    ''' </summary>
    Public Sub actualizar_layer()
        Dim i As Integer
        Dim inhibir_anterior = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jLayer.Items.Clear()
        For i = 1 To acceso.project.numeroDeLayers
            jLayer.Items.Add(acceso.project.layer(i).getNombre)
        Next
        jLayer.Text = acceso.project.layer(plano.getLayer).getNombre
        Config.controles_deshabilitados = inhibir_anterior
    End Sub
    Public Sub New()
        InitializeComponent()

        panelOculto = New Panel            'el panel oculto sirve para mantener todos los controles que estan bajo un mismo panel.
        '                                   de esta manera puedo eliminar una audiencia sin perder todos los punteros
        jX.TabIndex = 100
        jY.TabIndex = 101
        jZ.TabIndex = 102
        jH.TabIndex = 103
        jInclinationY.TabIndex = 104
        jRotacionZ.TabIndex = 105
        jL.TabIndex = 106
        jAncho1.TabIndex = 107
        jAncho2.TabIndex = 108

    End Sub

    Public panelOculto As Panel

    ''' <summary>
    ''' Hands the camera the surface location and a target equal to the location plus 20 times the
    ''' normal, with 0.3 taken off its x. For example, normal (0,0,1) at the origin gives target
    ''' (-6,0,20).
    ''' </summary>
    Private Sub locate()
        Dim ubicacionPlano As punto3d
        ubicacionPlano = plano.ubicacion
        Dim objetivo, p As New punto3d
        ' The components are copied so the x offset below does not alter plano.vector_normal.
        p.x = plano.vector_normal.x
        p.y = plano.vector_normal.y
        p.z = plano.vector_normal.z


        If ((p.x <> 0) Or (p.y <> 0)) Then
            p.x = p.x - 0.3
            objetivo.x = 20 * p.x + ubicacionPlano.x
            objetivo.y = 20 * p.y + ubicacionPlano.y
            objetivo.z = 20 * p.z + ubicacionPlano.z
        Else
            p.x = p.x - 0.3
            objetivo.x = 20 * p.x + ubicacionPlano.x
            objetivo.y = 20 * p.y + ubicacionPlano.y
            objetivo.z = 20 * p.z + ubicacionPlano.z
        End If

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(ubicacionPlano, objetivo)

    End Sub

    Private Sub jBotonLocate_Click(sender As System.Object, e As System.EventArgs) Handles jBotonLocate.Click
        locate()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles jColorButton.Click

        Dim colorDialog = New System.Windows.Forms.ColorDialog()
        If (colorDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            plano.setColor(colorDialog.Color)
            ' The button color is rebuilt from the stored components rather than the dialog color,
            ' so it shows what setColor kept.
            jColorButton.BackColor = Color.FromArgb(plano.colorR, plano.colorG, plano.colorB)
            variacion_en_sistema()

        End If

    End Sub
    ''' <summary>
    ''' Takes the geometry of the audience drawn in audience mode, switches the surface on and
    ''' refreshes the controls. Name, color and layer stay as they were.
    ''' </summary>
    Private Sub autoAsignaAudienciaDibujada()
        Dim auxiliar = New Superficie_de_audiencia
        auxiliar = datosModoAudiencia.getAudienciaAuxiliar()

        plano.setUbicacion(auxiliar.ubicacion)
        plano.ancho1 = auxiliar.ancho1
        plano.ancho2 = auxiliar.ancho2
        plano.L = auxiliar.L
        plano.setAlfa(auxiliar.getAlfa)
        plano.setRotacion(auxiliar.getRotacion)
        plano.setOn(True)
        plano.actualizar_puntos()
        Me.actualizar()
        variacion_en_sistema()

    End Sub
    Private Sub jSet_Click(sender As System.Object, e As System.EventArgs) Handles jSet.Click
        ' The audience-mode flag decides whether Set takes a whole drawn surface or only a picked
        ' floor point.
        If (datosModoAudiencia.recibiendoAudienciaYNoPunto) Then
            autoAsignaAudienciaDibujada()
        Else
            autoAsignaUbicacionDePoint()
        End If


    End Sub
    ''' <summary>
    ''' Moves the surface to the point held in datosModoPuntoPiso.pMemoria and switches it on,
    ''' keeping its size and angles.
    ''' </summary>
    Private Sub autoAsignaUbicacionDePoint()
        plano.setUbicacion(datosModoPuntoPiso.pMemoria)
        plano.actualizar_puntos()
        plano.setOn(True)
        Me.actualizar()
        variacion_en_sistema()
    End Sub

    Private Sub jSolo_Click(sender As System.Object, e As System.EventArgs) Handles jSolo.Click
        If (Config.controles_deshabilitados) Then
            Return
        End If
        Dim aux As Boolean
        Dim aux2 As Color
        aux = plano.getSolo()
        aux2 = Me.BackColor
        If (aux) Then
            jSolo.BackColor = aux2
            plano.setSolo(False)
        Else
            jSolo.BackColor = Color.Red
            plano.setSolo(True)
        End If
        ' revisionDeSolos runs after the flag changes, so the project sees the new solo state of
        ' this surface.
        My.Forms.direct.project.revisionDeSolos()
        variacion_en_sistema()


    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        copyAudiencia()
    End Sub
    ''' <summary>
    ''' Menu paste copies, through the project, from the surface whose id is in
    ''' Projecto.copiedAudience into this one. It only does so when that id is nonzero and no larger
    ''' than numeroDePlanos.
    ''' </summary>
    Private Sub pasteAudiencia()
        Dim aux As Superficie_de_audiencia
        aux = acceso.project.plano(Projecto.copiedAudience)
        If (acceso.project.numeroDePlanos >= Projecto.copiedAudience And Projecto.copiedAudience <> 0) Then
            acceso.project.copyPasteAudiencia(Projecto.copiedAudience, plano.numero_de_id)
            actualizar()
            variacion_en_sistema()
        End If
    End Sub
    Private Sub copyAudiencia()
        ' Menu copy records only the id; the source data is read when pasting, so edits made to
        ' the source in between are pasted too.
        Projecto.copiedAudience = plano.numero_de_id
    End Sub

    Private Sub jSelect_Click(sender As Object, e As EventArgs) Handles jSelect.Click
        ' Selection is handled in Controles, which receives this surface's id and whether Shift is
        ' held.
        Controles.setSelectedControlAudiences(plano.numero_de_id, shiftApretado)
    End Sub

    Private Sub jSelect_MouseEnter(sender As Object, e As EventArgs) Handles jSelect.MouseEnter
        ' Focus moves to jSelect on hover so that its KeyDown and KeyUp receive the Shift key.
        jSelect.Focus()
    End Sub



    Private Sub jSelect_KeyDown(sender As Object, e As KeyEventArgs) Handles jSelect.KeyDown
        If e.KeyCode = Keys.ShiftKey Then
            shiftApretado = True
        End If
    End Sub

    Private Sub jSelect_KeyUp(sender As Object, e As KeyEventArgs) Handles jSelect.KeyUp
        If e.KeyCode = Keys.ShiftKey Then
            shiftApretado = False
        End If
    End Sub


    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        pasteAudiencia()
    End Sub

    Private Sub PasteToMultipleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToMultipleToolStripMenuItem.Click
        pasteAudienciaMultiple()
    End Sub
    Private Sub pasteAudienciaMultiple()
        ' Uses the same id check as the single paste. The project picks the destinations, then
        ' every audience panel is refreshed.
        If (acceso.project.numeroDePlanos >= Projecto.copiedAudience And Projecto.copiedAudience <> 0) Then
            acceso.project.copyPasteAudienciaMultiple()
            Controles.actualiza_controles_audiencias()
            variacion_en_sistema()
        End If
    End Sub


    Private Sub ResetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetToolStripMenuItem.Click
        resetAudiencia()
    End Sub
    Private Sub resetAudiencia()
        ' Resets this surface, then the project resets the selected audiences, and every panel is
        ' refreshed so other panels show the change.
        plano.resetAudiencia()
        acceso.project.resetAAudienciasSeleccionadas()
        Controles.actualiza_controles_audiencias()
        variacion_en_sistema()
    End Sub
    Private Sub jName_KeyUp(sender As Object, e As KeyEventArgs) Handles jName.KeyUp
        If (Config.controles_deshabilitados) Then
            Return
        End If
        ' The name is written on each key release, so the model follows typing without waiting for
        ' focus to leave.
        plano.setNombre(jName.Text)
    End Sub

    Private Sub jLayer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles jLayer.SelectedIndexChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        Dim solicitado As Integer
        ' Converts the 0-based list index to the 1-based layer number.
        solicitado = jLayer.SelectedIndex + 1
        plano.setLayer(solicitado)
        variacion_en_sistema()
    End Sub

    Private Sub LocateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LocateToolStripMenuItem.Click
        locate()
    End Sub

    ''' <summary>
    ''' Editing height keeps the horizontal run cabeza = L * cos(alfa) fixed and solves for a new
    ''' length and inclination. For example, L 10 at alfa 0 gives cabeza 10, and h 5 then yields L =
    ''' sqrt(125), about 11.18, and alfa = atan(0.5), about 26.57 degrees.
    ''' </summary>
    Private Sub jH_ValueChanged(sender As Object, e As EventArgs) Handles jH.ValueChanged
        If (Config.controles_deshabilitados) Then
            Return
        End If
        Dim h As Double = Convert.ToDouble(jH.Value) * Config.unidad_de_medida
        Dim alfa As Double = CDbl(plano.getAlfa)

        Dim L As Double = plano.L
        Dim cabeza As Double = L * Math.Cos(Calculador.radian(alfa))

        Dim L_calculado As Double = Math.Sqrt(cabeza * cabeza + h * h)
        Dim alfa_calculado As Double = Calculador.sexagesimal(Math.Atan(h / cabeza))

        plano.setAlfa(alfa_calculado)
        plano.setL(L_calculado)
        plano.actualizar_puntos()
        ' actualizar writes the new L and inclination back into jL and jInclinationY under the
        ' guard.
        actualizar()
        variacion_en_sistema()
    End Sub

    Private Sub jX_Enter(sender As Object, e As EventArgs) Handles jX.Enter, jY.Enter, jZ.Enter, jH.Enter, jInclinationY.Enter, jRotacionZ.Enter, jL.Enter, jAncho1.Enter, jAncho2.Enter
        ' Selects the field's text on entry, so typing replaces the value.
        sender.Select(0, 20)
    End Sub

    Private Sub jX_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles jX.MouseClick, jY.MouseClick, jZ.MouseClick, jH.MouseClick, jInclinationY.MouseClick, jRotacionZ.MouseClick, jL.MouseClick, jAncho1.MouseClick, jAncho2.MouseClick
        sender.Select(0, 20)
    End Sub

    ''' <summary>
    ''' Creates a copy reflected across the X axis by negating y and the rotation. For example,
    ''' location (3,2,0) at 40 degrees becomes (3,-2,0) at -40.
    ''' </summary>
    Private Sub mirrorToX()
        Dim punto As New punto3d

        punto.x = plano.ubicacion.x
        punto.y = -plano.ubicacion.y
        punto.z = plano.ubicacion.z

        Dim rotacion As Double
        rotacion = -plano.getRotacion()

        ' -1 means no free audience is available. A new one is added and, as the last index,
        ' becomes the destination.
        Dim destino As Integer = acceso.project.determinaSiguienteAudienciaDisponible()

        If destino = -1 Then
            acceso.mainForm.añadeUnaAudiencia()
            destino = acceso.project.numeroDePlanos
        End If
        ' The full copy comes first, then location and rotation are overwritten on the copy.
        acceso.project.copyPasteAudiencia(Me.plano.numero_de_id(), destino)

        acceso.project.plano(destino).setUbicacion(punto)
        acceso.project.plano(destino).setRotacion(rotacion)
        acceso.project.plano(destino).actualizar_puntos()

        Controles.actualiza_controles_audiencias()
        Manejador.variacion_en_sistema()
    End Sub
    ''' <summary>
    ''' Reflects across the Y axis by negating x and setting rotation to 180 minus the original,
    ''' wrapped to the range -180 to 180. For example, -30 gives 210, which wraps to -150, while 170
    ''' gives 10; the copy is also switched on.
    ''' </summary>
    Private Sub mirrorToY()
        Dim punto As New punto3d

        punto.x = -plano.ubicacion.x
        punto.y = plano.ubicacion.y
        punto.z = plano.ubicacion.z

        Dim rotacion As Double
        rotacion = 180 - plano.getRotacion()

        If rotacion < -180 Then
            rotacion = rotacion + 360
        End If
        If rotacion > 180 Then
            rotacion = rotacion - 360
        End If

        Dim destino As Integer = acceso.project.determinaSiguienteAudienciaDisponible()

        If destino = -1 Then
            acceso.mainForm.añadeUnaAudiencia()
            destino = acceso.project.numeroDePlanos
        End If
        acceso.project.copyPasteAudiencia(Me.plano.numero_de_id(), destino)

        acceso.project.plano(destino).setUbicacion(punto)
        acceso.project.plano(destino).setRotacion(rotacion)
        acceso.project.plano(destino).actualizar_puntos()
        acceso.project.plano(destino).setOn(True)
        Controles.actualiza_controles_audiencias()
        Manejador.variacion_en_sistema()
    End Sub

    Private Sub MirrorToXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MirrorToXToolStripMenuItem.Click
        mirrorToX()
    End Sub

    Private Sub MirrorToYToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MirrorToYToolStripMenuItem.Click

        mirrorToY()
    End Sub

    Private Sub TieToExternalImageToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If (acceso.project.textura.texturaIsCargada) Then
            plano.adaptateATextura(acceso.project.textura)
            actualizar()
            variacion_en_sistema()
        End If
    End Sub

    Private Sub TranparencyToogleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TranparencyToogleToolStripMenuItem.Click
        ' Flips transparency and notifies the system. actualizar is not called because no control
        ' shows this state.
        If (plano.isTransparente) Then
            plano.setTransparent(False)
        Else
            plano.setTransparent(True)
        End If
        variacion_en_sistema()
    End Sub
End Class
