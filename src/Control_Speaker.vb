''' <summary>
''' Windows Forms user control that edits one Speakers object: its position, rotation, on/off, mute,
''' polarity, solo, gain, delay, crossover, model and layer. recibe_speaker hands in the speaker,
''' and actualizar copies its state into the widgets. Each widget handler writes the change back
''' into the speaker and ends in variacion_en_sistema, which notifies Manejador. The shared
''' controles_deshabilitados flag makes every handler exit early, so values written by code are not
''' treated as user edits. Context menu items copy, paste, reset, delete, reorder and mirror
''' speakers through the project object, then rebuild all speaker controls.
''' </summary>
Public Class Control_Speaker

    ''' <summary>
    ''' The speaker edited by this control, set only by recibe_speaker; actualizar and every handler
    ''' dereference it, so it must be assigned before the control is refreshed or used.
    ''' </summary>
    Public speaker As Speakers
    Private numero_de_id As Integer
    ''' <summary>
    ''' Created in New without being placed in any layout; deleteSpeaker reparents panels into the
    ''' hidden panel of a control.
    ''' </summary>
    Public panelOculto As Panel


    ''' <summary>
    ''' Only stores the reference and refreshes no widget, so callers follow it with actualizar.
    ''' </summary>
    Public Sub recibe_speaker(ByVal spk As Speakers)
        speaker = spk
    End Sub


    ''' <summary>
    ''' Common tail of every edit handler: Manejador is notified first, then a floating instance
    ''' also refreshes the control registered in c_speaker under this speaker's id, so that control
    ''' shows the edit made here.
    ''' </summary>
    Public Sub variacion_en_sistema()
        Manejador.variacion_en_sistema()

        If tipoControlSpeaker = TIPO_CONTROL_SPEAKER_FLOTANTE Then
            c_speaker(speaker.getId).actualizar()
        End If
    End Sub

    ''' <summary>
    ''' Starts as normal and changes only through setTipoDeControlSpeaker_normal_o_flotante.
    ''' </summary>
    Private tipoControlSpeaker As Integer = TIPO_CONTROL_SPEAKER_NORMAL

    Public Shared TIPO_CONTROL_SPEAKER_NORMAL As Integer = 0
    Public Shared TIPO_CONTROL_SPEAKER_FLOTANTE As Integer = 1
    

    ''' <summary>
    ''' Any value other than the two type constants leaves the current type unchanged.
    ''' </summary>
    Public Sub setTipoDeControlSpeaker_normal_o_flotante(ByVal valor As Integer)

        If valor = TIPO_CONTROL_SPEAKER_FLOTANTE Then
            tipoControlSpeaker = TIPO_CONTROL_SPEAKER_FLOTANTE
        End If

        If valor = TIPO_CONTROL_SPEAKER_NORMAL Then
            tipoControlSpeaker = TIPO_CONTROL_SPEAKER_NORMAL
        End If

    End Sub

    ''' <summary>
    ''' The spinner is in display units and the shape stores internal units, so the value is
    ''' multiplied by unidad_de_medida; with unidad_de_medida = 2, a value of 3 stores 6. The
    ''' wireframe is rebuilt before notification, so the shape is current when the system reacts.
    ''' </summary>
    Private Sub jX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jX.ValueChanged

        If controles_deshabilitados = True Then Exit Sub

        speaker.forma.ubicacion.x = jX.Value * unidad_de_medida
        speaker.actualizar_wireframe()
        variacion_en_sistema()

    End Sub
    ''' <summary>
    ''' speakerModel is read from 1 to numero_de_modelos_speaker, and only models whose radiator
    ''' type is TIPO_RADIADOR_SUBBAJO are listed. List positions therefore do not match speakerModel
    ''' indexes, so jModel_SelectedIndexChanged looks models up by name.
    ''' </summary>
    Public Sub carga_modelos_a_jModel()
        With jModel
            .Items.Clear()

            Dim a As Integer

            For a = 1 To numero_de_modelos_speaker
                If speakerModel(a).getTipoRadiador() = Model.TIPO_RADIADOR_SUBBAJO Then
                    .Items.Add(speakerModel(a).getName)
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Does not raise controles_deshabilitados itself; callers must have it set, otherwise the
    ''' value assignments below fire the crossover handlers, which write into the local crossover.
    ''' </summary>
    Public Sub actualizar_crossovers()

        jCrossover_On.Checked = speaker.getCrossoverIsOn
        

        ' Combo index 0 means global and 1 means local, the same mapping
        ' jCrossover_global_local_SelectedIndexChanged uses.
        If speaker.isUseGlobalCrossover = True Then
            jCrossover_global_local.SelectedIndex = 0
         Else
            jCrossover_global_local.SelectedIndex = 1
        End If


        Dim cs As Cross_over
        Dim cp As Cross_over

        cs = speaker.get_local_crossover
        cp = project.getCrossover

        ' In global mode the fields show the project crossover but are disabled, because the edit
        ' handlers write only to the speaker's local crossover.
        If speaker.isUseGlobalCrossover = True Then
            jCrossover_frec.Enabled = False
            jCrossover_pendiente.Enabled = False
            jCrossover_tipo.Enabled = False


            ' getTipo and getOrden are used directly as combo indexes, so they must fall within
            ' the item count of those combos.
            jCrossover_frec.Value = cp.getFreq_de_corte
            jCrossover_tipo.SelectedIndex = cp.getTipo
            jCrossover_pendiente.SelectedIndex = cp.getOrden
        Else
            jCrossover_frec.Enabled = True
            jCrossover_pendiente.Enabled = True
            jCrossover_tipo.Enabled = True


            jCrossover_frec.Value = cs.getFreq_de_corte
            jCrossover_tipo.SelectedIndex = cs.getTipo
            jCrossover_pendiente.SelectedIndex = cs.getOrden
        End If





    End Sub

    ''' <summary>
    ''' Saves the flag, raises it while every widget is loaded from the speaker, then restores the
    ''' saved value, so nested calls keep the caller's state.
    ''' </summary>
    Public Sub actualizar()

        Dim guarda As Boolean

        guarda = controles_deshabilitados
        controles_deshabilitados = True

        jOn.Checked = speaker.isOn
        ' Divides by unidad_de_medida, the inverse of the jX, jY and jZ handlers.
        jX.Value = speaker.forma.ubicacion.x / unidad_de_medida
        jY.Value = speaker.forma.ubicacion.y / unidad_de_medida
        jZ.Value = speaker.forma.ubicacion.z / unidad_de_medida
        ' X and Z rotations are shown negated and Y is not; the rotation handlers negate X and Z
        ' back, so a stored X rotation of 30 shows as -30 and saving -30 stores 30 again.
        jrotacion_X.Value = -speaker.forma.getRotacion_x
        jrotacion_Y.Value = speaker.forma.getRotacion_y
        jrotacion_Z.Value = -speaker.forma.getRotacion_z

        Dim colorFondo As Color
        colorFondo = Me.BackColor

        ' This local hides the field of the same name; only the local is used in this method.
        Dim numero_de_id As Integer

        ' Red marks an active mute, polarity or solo; otherwise the button takes the control's own
        ' BackColor.
        If speaker.get_mute = True Then jMute.BackColor = Color.Red Else jMute.BackColor = colorFondo
        If speaker.getPolarity = True Then jPolaridad.BackColor = Color.Red Else jPolaridad.BackColor = colorFondo
        If speaker.getSolo = True Then jSolo.BackColor = Color.Red Else jSolo.BackColor = colorFondo

        jGain.Value = speaker.getGain
        jDelay.Value = speaker.getDelay

        actualizar_crossovers()

        jModel.Text = speaker.modelo.getName

        numero_de_id = speaker.getId


        ' The id is shown on jSet and on each panel label; the Integer converts implicitly to
        ' Text.
        jSet.Text = numero_de_id
        jlabel_para_rotacion.Text = numero_de_id
        jlabel_para_process.Text = numero_de_id
        jLabel_para_crossover.Text = numero_de_id
        jLabel_para_modelo.Text = numero_de_id
        jLabel_para_actions.Text = numero_de_id


        actualizar_layer()
        actualizarColorDeFondoSegunSeleccionado()

        controles_deshabilitados = guarda

    End Sub

    Public Sub actualizarColorDeFondoSegunSeleccionado()
        If speaker.isSelected = True Then
            setBackgroundColor(Colores.controlBackgroundSeleccionado)
        Else
            setBackgroundColor(Colores.controlBackgroundNormal)
        End If
    End Sub

    

    ''' <summary>
    ''' Rebuilds the layer list from the project's 1-based layers; getLayer is also 1-based, the
    ''' same offset jLayer_SelectedIndexChanged applies when it adds 1 to SelectedIndex.
    ''' </summary>
    Public Sub actualizar_layer()

        Dim guarda As Boolean

        guarda = controles_deshabilitados
        controles_deshabilitados = True

        jLayer.Items.Clear()

        For i = 1 To project.numeroDeLayers
            jLayer.Items.Add(project.layer(i).getNombre)
        Next

        ' Setting Text selects the item with the matching layer name.
        jLayer.Text = project.layer(speaker.getLayer).getNombre

        controles_deshabilitados = guarda

    End Sub


    Private Sub jY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jY.ValueChanged

        If controles_deshabilitados = True Then Exit Sub

        speaker.forma.ubicacion.y = jY.Value * unidad_de_medida
        speaker.actualizar_wireframe()
        variacion_en_sistema()

    End Sub

    Private Sub jZ_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jZ.ValueChanged

        If controles_deshabilitados = True Then Exit Sub

        speaker.forma.ubicacion.z = jZ.Value * unidad_de_medida
        speaker.actualizar_wireframe()

        variacion_en_sistema()

    End Sub

    ''' <summary>
    ''' Values outside -180..180 are shifted by 360 and the handler exits. The assignment raises
    ''' ValueChanged again, and that second call stores the value: typing 190 shows -170, and the
    ''' re-entry stores setRotacion_z(170).
    ''' </summary>
    Private Sub jrotacion_Z_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jrotacion_Z.ValueChanged

        If controles_deshabilitados = True Then Exit Sub


        If jrotacion_Z.Value > 180 Then
            jrotacion_Z.Value = (jrotacion_Z.Value - 360)
            Exit Sub
        End If


        If jrotacion_Z.Value < -180 Then
            jrotacion_Z.Value = (jrotacion_Z.Value + 360)
            Exit Sub
        End If

        ' sender is typed Object, so .value is late-bound to the spinner's Value.
        speaker.forma.setRotacion_z(-sender.value)

        speaker.actualizar_wireframe()
        variacion_en_sistema()

    End Sub

    ''' <summary>
    ''' Same wrap as the Z handler, but Y is stored without negation; 200 becomes -160 and is stored
    ''' as -160.
    ''' </summary>
    Private Sub jrotacion_Y_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jrotacion_Y.ValueChanged

        If controles_deshabilitados = True Then Exit Sub

        If jrotacion_Y.Value > 180 Then
            jrotacion_Y.Value = (jrotacion_Y.Value - 360)
            Exit Sub
        End If

        If jrotacion_Y.Value < -180 Then
            jrotacion_Y.Value = (jrotacion_Y.Value + 360)
            Exit Sub
        End If


        speaker.forma.setRotacion_y(sender.value)
        speaker.actualizar_wireframe()
        variacion_en_sistema()

    End Sub

    Private Sub jrotacion_X_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jrotacion_X.ValueChanged

        If controles_deshabilitados = True Then Exit Sub

        ' para asegurarnos de que si rotamos mas de 360, volvemos a cero
        If jrotacion_X.Value > 180 Then
            jrotacion_X.Value = (jrotacion_X.Value - 360)
            Exit Sub
        End If
        If jrotacion_X.Value < -180 Then
            jrotacion_X.Value = (jrotacion_X.Value + 360)
            Exit Sub
        End If

        ' Stored negated, matching the negation in actualizar.
        speaker.forma.setRotacion_x(-sender.value)
        speaker.actualizar_wireframe()
        variacion_en_sistema()

    End Sub


    Private Sub jOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jOn.CheckedChanged

        If controles_deshabilitados = True Then Exit Sub

        ' The checkbox state is written straight into estado.
        speaker.estado = (sender.checked)
        speaker.actualizar_wireframe()
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Moves the speaker to pMemoria, switches it on, then reloads every widget. actualizar raises
    ''' the flag, so the new X, Y and Z values do not re-enter the position handlers.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSet.Click

        If controles_deshabilitados = True Then Exit Sub

        speaker.forma.setUbicacion(pMemoria)
        speaker.actualizar_wireframe()
        speaker.setOn(True)
        actualizar()
        variacion_en_sistema()
    End Sub


    Private Sub jPolaridad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jPolaridad.Click

        If controles_deshabilitados = True Then Exit Sub

        ' The current state is read through getInvertedPolarityBoolean and the opposite value is
        ' set; red marks polarity set to True.
        Dim state As Boolean
        state = speaker.getInvertedPolarityBoolean

        Select Case state
            Case True
                speaker.setPolarity(False)
                jPolaridad.BackColor = Me.BackColor
            Case False
                speaker.setPolarity(True)
                jPolaridad.BackColor = Color.Red
        End Select

        variacion_en_sistema()

    End Sub
    Private Sub jMute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jMute.Click

        If controles_deshabilitados = True Then Exit Sub

        Dim backColor_ As Color
        Dim state As Boolean

        ' Toggles mute from the current state and colors the button to match, so the model and
        ' display stay in step without a full actualizar.
        state = speaker.get_mute
        backColor_ = Me.BackColor

        Select Case state
            Case True
                jMute.BackColor = backColor_
                speaker.setMute(False)

            Case False
                jMute.BackColor = Color.Red
                speaker.setMute(True)
        End Select

        variacion_en_sistema()

    End Sub

    Private Sub jCrossover_Set_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCrossover_On.CheckedChanged

        If controles_deshabilitados = True Then Exit Sub

        speaker.set_crossover_On(sender.checked)
        variacion_en_sistema()

    End Sub

    ''' <summary>
    ''' Raises the flag during its own widget writes, so the frequency, order and type handlers do
    ''' not copy project values into the local crossover. The flag is restored before notification.
    ''' </summary>
    Private Sub jCrossover_global_local_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCrossover_global_local.SelectedIndexChanged

        If controles_deshabilitados = True Then Exit Sub

        Dim guarda As Boolean
        guarda = controles_deshabilitados
        controles_deshabilitados = True

        Dim n As Integer
        n = sender.selectedindex

        Dim ps As Cross_over
        Dim cs As Cross_over

        ' The project crossover is reached through the Speakers type here and through project
        ' elsewhere.
        ps = Speakers.project.getCrossover
        cs = speaker.get_local_crossover

        If n = 0 Then ' global
            speaker.setUseGlobalCrossover(True)
            jCrossover_frec.Enabled = False
            jCrossover_pendiente.Enabled = False
            jCrossover_tipo.Enabled = False

            jCrossover_frec.Value = ps.getFreq_de_corte
            jCrossover_pendiente.SelectedIndex = ps.getOrden
            jCrossover_tipo.SelectedIndex = ps.getTipo
        Else
            speaker.setUseGlobalCrossover(False)
            jCrossover_frec.Enabled = True
            jCrossover_pendiente.Enabled = True
            jCrossover_tipo.Enabled = True

            jCrossover_frec.Value = cs.getFreq_de_corte
            jCrossover_pendiente.SelectedIndex = cs.getOrden
            jCrossover_tipo.SelectedIndex = cs.getTipo

        End If

        controles_deshabilitados = guarda

        variacion_en_sistema()

    End Sub

    ''' <summary>
    ''' Index 0 selects Linkwitz-Riley and 1 selects Butterworth; any other index changes nothing,
    ''' and only the local crossover is written.
    ''' </summary>
    Private Sub jCrossover_tipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCrossover_tipo.SelectedIndexChanged

        If controles_deshabilitados = True Then Exit Sub

        Dim n As Integer
        n = sender.selectedindex
        Dim c As Cross_over

        c = speaker.get_local_crossover

        If n = 0 Then c.setType(Cross_over.TYPE_LINKWITZ_RILEY)
        If n = 1 Then c.setType(Cross_over.TYPE_BUTTERWORTH)

        variacion_en_sistema()

    End Sub

    Private Sub jCrossover_frec_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCrossover_frec.ValueChanged

        If controles_deshabilitados = True Then Exit Sub

        Dim c As Cross_over
        c = speaker.get_local_crossover
        c.setFreq_de_corte(sender.value)

        variacion_en_sistema()

    End Sub

    Private Sub jCrossover_pendiente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCrossover_pendiente.SelectedIndexChanged

        If controles_deshabilitados = True Then Exit Sub

        Dim c As Cross_over
        c = speaker.get_local_crossover
        ' The order is stored as the raw combo index.
        c.setOrden(sender.selectedindex)

        variacion_en_sistema()

    End Sub

    Private Sub jGain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jGain.ValueChanged

        If controles_deshabilitados = True Then Exit Sub

        ' Gain is capped at 0: a positive entry is reset to 0 and the handler exits, and the
        ' re-entered handler stores 0. Typing 3 therefore stores 0.
        If jGain.Value > 0 Then
            jGain.Value = 0
            Exit Sub
        End If

        speaker.setGain(sender.value)

        variacion_en_sistema()
    End Sub

    Private Sub jDelay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jDelay.ValueChanged

        If controles_deshabilitados = True Then Exit Sub

        ' Delay is floored at 0 in the same way; -5 becomes 0 and is stored by the re-entry.
        If jDelay.Value < 0 Then
            jDelay.Value = 0
            Exit Sub
        End If


        speaker.setDelay(sender.value)
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' The model list is filled after InitializeComponent, since jModel exists only then. The
    ''' numeric fields receive tab indexes 100 to 107 in that order.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        carga_modelos_a_jModel()

        Me.panelOculto = New System.Windows.Forms.Panel()


        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        jX.TabIndex = 100
        jY.TabIndex = 101
        jZ.TabIndex = 102
        jrotacion_Z.TabIndex = 103
        jrotacion_Y.TabIndex = 104
        jrotacion_X.TabIndex = 105
        jGain.TabIndex = 106
        jDelay.TabIndex = 107

    End Sub

    Private Sub jModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jModel.SelectedIndexChanged

        If controles_deshabilitados = True Then Exit Sub

        Dim b As ComboBox
        b = sender

        Dim c As Model
        ' The model is found by its displayed name, because list positions do not match
        ' speakerModel indexes.
        c = getModelByName(b.SelectedItem)

        ' With Shift held, the model goes to every selected speaker in the project, 1 to
        ' numeroDeSpeakers, and all speaker controls are rebuilt. Otherwise only this speaker
        ' changes, and its wireframe is rebuilt here.
        If My.Computer.Keyboard.ShiftKeyDown Then

            Dim p As Projecto
            p = project
            Dim i As Integer
            For i = 1 To p.numeroDeSpeakers
                If p.speaker(i).isSelected() Then
                    p.speaker(i).modelo = c
                End If
            Next

            Controles.actualiza_controles_speaker()
        Else
            speaker.modelo = c
            speaker.actualizar_wireframe()
        End If


        variacion_en_sistema()

    End Sub

   

    ''' <summary>
    ''' Colors the five panels rather than the control itself, which is why the toggle buttons reset
    ''' to Me.BackColor.
    ''' </summary>
    Public Sub setBackgroundColor(ByVal color_ As Color)
        panelactions.BackColor = color_
        panelcrossover.BackColor = color_
        panelprocess.BackColor = color_
        panelrotacion.BackColor = color_
        panelubicacion.BackColor = color_
    End Sub


    ''' <summary>
    ''' Aims the camera at the speaker and places it 7 units farther along the normalized direction
    ''' from the origin and 3 units above. For a speaker at (3,4,0), the unit vector is (0.6,0.8,0)
    ''' and the camera goes to (7.2,9.6,3).
    ''' </summary>
    Public Sub irALocate()

        Dim ubicacion As New punto3d
        Dim apunta_a As punto3d
        Dim vectorQueApunta As New punto3d

        apunta_a = speaker.forma.ubicacion

        ' When x and y are both 0 the direction is not normalized, and a fixed offset of
        ' (-7,-7,+3) is used instead.
        If apunta_a.x <> 0 Or apunta_a.y <> 0 Then

            vectorQueApunta.x = apunta_a.x
            vectorQueApunta.y = apunta_a.y
            vectorQueApunta.z = apunta_a.z
            vectorQueApunta = Calculador.normalizaVector(vectorQueApunta) ' obtenemos un vector normalizado

            ubicacion.x = apunta_a.x + vectorQueApunta.x * 7
            ubicacion.y = apunta_a.y + vectorQueApunta.y * 7
            ubicacion.z = apunta_a.z + 3
        Else
            ubicacion.x = apunta_a.x - 7
            ubicacion.y = apunta_a.y - 7
            ubicacion.z = apunta_a.z + 3
        End If


        ' The target and camera position are handed to CamaraDeVideo, then the move is started on
        ' the last 3D window used.
        Call CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(apunta_a, ubicacion)

        ultimaVentana3dOcupada.IrDondeHayQueIr(20, 1000)

    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jLocate.Click
        irALocate()
    End Sub

    Private Sub panelubicacion_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panelubicacion.MouseClick
    End Sub

    Private Sub jSolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSolo.Click

        If controles_deshabilitados = True Then Exit Sub

        Dim backColor_ As Color
        Dim state As Boolean

        state = speaker.getSolo
        backColor_ = Me.BackColor

        ' Toggles solo, then project.revisionDeSolos re-evaluates solos across the project before
        ' notification.
        Select Case state
            Case True
                jSolo.BackColor = backColor_
                speaker.setSolo(False)

            Case False
                jSolo.BackColor = Color.Red
                speaker.setSolo(True)
        End Select

        project.revisionDeSolos()

        variacion_en_sistema()
    End Sub

    Private Sub jSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSelect.Click
        ' Selection uses shiftApretado to decide how this speaker joins the selection; Manejador
        ' is called directly, so the floating refresh in variacion_en_sistema is skipped.
        Controles.setSelectedControlSpeakers(speaker.getId(), shiftApretado)
        Manejador.variacion_en_sistema()
    End Sub
    ''' <summary>
    ''' Shared by every instance and set only by key events on a jSelect; jSelect_MouseEnter gives
    ''' jSelect focus so those key events arrive.
    ''' </summary>
    Public Shared shiftApretado As Boolean = False

    Private Sub jSelect_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jSelect.KeyDown
        If e.KeyCode = Keys.ShiftKey Then
            shiftApretado = True
        End If
    End Sub

    Private Sub jSelect_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jSelect.KeyUp

        If e.KeyCode = Keys.ShiftKey Then
            shiftApretado = False
        End If

    End Sub

    Private Sub jSelect_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSelect.MouseEnter
        jSelect.Focus()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        copySpeaker()
    End Sub
    Private Sub copySpeaker()
        ' Only the id is stored, so paste reads whichever speaker holds that id at paste time.
        Projecto.copiedSpeaker = speaker.getId
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        pasteSpeaker()
    End Sub
    Private Sub pasteSpeaker()

        Dim copiedspk As Speakers
        copiedspk = project.speaker(Projecto.copiedSpeaker)

        ' 0 means nothing has been copied, and the id must not exceed numeroDeSpeakers;
        ' copyPasteSpeaker takes the source id first and the target id second.
        If project.numeroDeSpeakers >= Projecto.copiedSpeaker And Projecto.copiedSpeaker <> 0 Then
            project.copyPasteSpeaker(Projecto.copiedSpeaker, speaker.getId)
            actualizar()
            variacion_en_sistema()
        End If

    End Sub

    Private Sub PasteToMultipleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToMultipleToolStripMenuItem.Click
        pasteSpeakerMultiple()
    End Sub

    Private Sub pasteSpeakerMultiple()

        ' Same copied-id check as pasteSpeaker; several speakers may change, so every speaker
        ' control is rebuilt.
        If project.numeroDeSpeakers >= Projecto.copiedSpeaker And Projecto.copiedSpeaker <> 0 Then
            project.copyPasteSpeakerMultiple()
            actualiza_controles_speaker()
            variacion_en_sistema()
        End If

    End Sub

    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem.Click
        resetSpeaker()
    End Sub

    Private Sub resetSpeaker()
        
        ' Resets this speaker, then the project resets the selected speakers, and every control is
        ' rebuilt.
        speaker.resetSpeaker()
        project.resetASpeakersSeleccionados()

        actualiza_controles_speaker()
        variacion_en_sistema()
    End Sub

    Public Sub mueveControlesParaFlotar()
        ' Reparents the main widgets into jPanelFlotante, 1100 wide, and sets each at a top of 35,
        ' so they sit on one row while keeping their Left positions.
        jPanelFlotante.Width = 1100

        jSet.Parent = jPanelFlotante
        jOn.Parent = jPanelFlotante
        jSolo.Parent = jPanelFlotante
        jMute.Parent = jPanelFlotante
        jPolaridad.Parent = jPanelFlotante

        jX.Parent = jPanelFlotante
        jY.Parent = jPanelFlotante
        jZ.Parent = jPanelFlotante
        jModel.Parent = jPanelFlotante

        jrotacion_X.Parent = jPanelFlotante
        jrotacion_Y.Parent = jPanelFlotante
        jrotacion_Z.Parent = jPanelFlotante

        jGain.Parent = jPanelFlotante
        jDelay.Parent = jPanelFlotante

        jLayer.Parent = jPanelFlotante
        jSelect.Parent = jPanelFlotante

        Dim altura As Integer = 35


        jSet.Top = altura
        jOn.Top = altura
        jSolo.Top = altura
        jMute.Top = altura
        jPolaridad.Top = altura

        jX.Top = altura
        jY.Top = altura
        jZ.Top = altura
        jModel.Top = altura

        jrotacion_X.Top = altura
        jrotacion_Y.Top = altura
        jrotacion_Z.Top = altura

        jGain.Top = altura
        jDelay.Top = altura

        jLayer.Top = altura
        jSelect.Top = altura

    End Sub

    Private Sub jLayer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jLayer.SelectedIndexChanged
        If controles_deshabilitados = True Then Exit Sub

        Dim layer_ As Integer
        ' The combo is 0-based and layers are 1-based, so index 0 stores layer 1.
        layer_ = jLayer.SelectedIndex + 1

        speaker.setLayer(layer_)

        variacion_en_sistema()

    End Sub

    Private Sub LocateToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocateToolStripMenuItem.Click
        irALocate()
    End Sub

    Private Sub jX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles jX.Enter, jY.Enter, jZ.Enter, jrotacion_X.Enter, jrotacion_Y.Enter, jrotacion_Z.Enter, jGain.Enter, jDelay.Enter
        ' Selects the first 20 characters on focus or click, so typing replaces the shown number.
        sender.Select(0, 20)
    End Sub

    Private Sub jX_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles jX.MouseClick, jY.MouseClick, jZ.MouseClick, jrotacion_X.MouseClick, jrotacion_Y.MouseClick, jrotacion_Z.MouseClick, jGain.MouseClick, jDelay.MouseClick
        sender.Select(0, 20)
    End Sub
    Private Sub deleteSpeaker()
        Dim result As DialogResult
        result = MessageBox.Show("Delete strip?", "Direct", MessageBoxButtons.YesNo)
        ' DialogResult.Yes converts to the string "Yes", so only that answer deletes.
        Select Case result.ToString
            Case "Yes"
                ' Before the speaker is removed, the panels of the control at the last index are
                ' reparented into that control's hidden panel.
                c_speaker(project.numeroDeSpeakers).panelubicacion.Parent = c_speaker(project.numeroDeSpeakers).panelOculto
                c_speaker(project.numeroDeSpeakers).panelcrossover.Parent = c_speaker(project.numeroDeSpeakers).panelOculto
                project.deleteSpeaker(speaker.getId)
                actualiza_controles_speaker()

                Manejador.variacion_en_sistema()
        End Select
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        deleteSpeaker()
    End Sub
    Private Sub moveUpSpeaker()

        Dim n As Integer

        n = speaker.getId

        ' Ids are list positions, so the first speaker cannot move up; the swap is with id - 1.
        If n > 1 Then
            project.intercambiarSpeaker(speaker.getId(), speaker.getId() - 1)
            actualiza_controles_speaker()
            Manejador.variacion_en_sistema()
        End If

    End Sub

    Private Sub moveDownSpeaker()

        Dim n As Integer

        n = speaker.getId

        ' The last speaker, id numeroDeSpeakers, cannot move down.
        If n < project.numeroDeSpeakers Then
            project.intercambiarSpeaker(speaker.getId(), speaker.getId() + 1)
            actualiza_controles_speaker()
            Manejador.variacion_en_sistema()
        End If

    End Sub


    Private Sub MoveUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpToolStripMenuItem.Click
        moveUpSpeaker()
    End Sub

    Private Sub MoveDownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownToolStripMenuItem.Click
        moveDownSpeaker()
    End Sub

    ''' <summary>
    ''' Creates a copy mirrored across the X axis by negating y and the Z rotation: (2,3,1) at 40
    ''' becomes (2,-3,1) at -40.
    ''' </summary>
    Private Sub MirrorToX()

        Dim punto As New punto3d

        punto.x = speaker.forma.getUbicacionX
        punto.y = -speaker.forma.getUbicacionY
        punto.z = speaker.forma.getUbicacionZ

        Dim Rotacion_z As Double

        Rotacion_z = -speaker.forma.getRotacion_z

        Dim ultimoSpeaker As Integer

        project.instalaUnSpeakerEnPunto(punto, Rotacion_z)

        ultimoSpeaker = project.idDeUltimoSpeakerInstaladoAlVuelo

        ' Settings are copied from this speaker, then position and rotation are set again, so the
        ' mirrored values are what remain after the copy.
        project.copyPasteSpeaker(speaker.getId(), ultimoSpeaker)
        project.speaker(ultimoSpeaker).forma.setUbicacion(punto)
        project.speaker(ultimoSpeaker).forma.setRotacion_z(Rotacion_z)
        project.speaker(ultimoSpeaker).forma.actualizar_puntos()

        actualiza_controles_speaker()
        Manejador.variacion_en_sistema()

    End Sub

    ''' <summary>
    ''' Creates a copy mirrored across the Y axis by negating x and taking 180 minus the Z rotation.
    ''' </summary>
    Private Sub MirrorToY()

        Dim punto As New punto3d

        punto.x = -speaker.forma.getUbicacionX
        punto.y = speaker.forma.getUbicacionY
        punto.z = speaker.forma.getUbicacionZ

        Dim Rotacion_z As Double

        Rotacion_z = 180 - speaker.forma.getRotacion_z

        ' Brings the angle back into -180..180: a rotation of -30 gives 210, which becomes -150,
        ' while 60 gives 120 and is kept.
        If Rotacion_z < -180 Then Rotacion_z += 360
        If Rotacion_z > 180 Then Rotacion_z -= 360

        Dim ultimoSpeaker As Integer

        project.instalaUnSpeakerEnPunto(punto, Rotacion_z)

        ultimoSpeaker = project.idDeUltimoSpeakerInstaladoAlVuelo

        project.copyPasteSpeaker(speaker.getId(), ultimoSpeaker)
        project.speaker(ultimoSpeaker).forma.setUbicacion(punto)
        project.speaker(ultimoSpeaker).forma.setRotacion_z(Rotacion_z)
        project.speaker(ultimoSpeaker).forma.actualizar_puntos()

        actualiza_controles_speaker()
        Manejador.variacion_en_sistema()

    End Sub
    Private Sub MirrorToXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MirrorToXToolStripMenuItem.Click
        MirrorToX()
    End Sub

    Private Sub MirrorToYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MirrorToYToolStripMenuItem.Click
        MirrorToY()
    End Sub

    Private Sub jModel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jModel.TextChanged

    End Sub

    Private Sub MaxSPLVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        getMaxSplVersion()
    End Sub
    ''' <summary>
    ''' Only rebuilds the wireframe and notifies.
    ''' </summary>
    Public Sub getMaxSplVersion()
        speaker.actualizar_wireframe()
        variacion_en_sistema()
    End Sub

    Public Sub irAModoAjusteFino()

        ' Refuses speakers that are off. Otherwise it records the id in
        ' datosModoAjustePosicionSpeaker, moves the 3D view behind the speaker and shows the
        ' adjustment dialog.
        If speaker.isOFF = True Then
            MsgBox("That speaker is turned off")
            Exit Sub
        End If

        Dim nSpeaker As Integer
        nSpeaker = speaker.getId

        datosModoAjustePosicionSpeaker.nDeSpeakerActual = nSpeaker
        ultimaVentana3dOcupada.irHaciaAtrasDelParlanteParaAjusteFino(nSpeaker)
        haceAparecerDialogo_modo_ajuste()
        Exit Sub

    End Sub

    Private Sub FineAdjustementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FineAdjustementToolStripMenuItem.Click

        irAModoAjusteFino()

    End Sub

    Private Sub ModelWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelWebsiteToolStripMenuItem.Click
        irAURL()
    End Sub

    Private Sub irAURL()
        Dim p As Model
        p = speaker.getModel
        ' Starts the model's info URL through Process.Start, passing "default" as the argument
        ' string.
        Process.Start(p.getUrlInfo, "default")
        Exit Sub
    End Sub
End Class
