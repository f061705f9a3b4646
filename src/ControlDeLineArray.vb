' A WinForms control that edits one line-array rig. It shows the rig's on/off state, position,
' tilt and rotation, box count, per-box angles, subs and bumper pin, and writes each user edit
' back to the rig. Every edit handler returns at once while Config.controles_deshabilitados is
' set, so values filled in by code do not count as user edits. After changing the rig, a handler
' calls actualizarPuntos to recompute its geometry and then variacionEnSistema to redraw and
' notify the rest of the program. setLineArray has to run before actualizarControles so that the
' per-box angle lists match the rig's model.
Imports OpenTK
Imports OpenTK.Graphics.OpenGL
Imports OpenTK.Input


Public Class ControlDeLineArray

    'Cajas
    Public lineArray As Line_array

    Public c As SideView

    ''' <summary>
    ''' Stores the rig and refills each angle list, rows 1 to numeroMaximoDeCajas, with the model's
    ''' allowed angles (1-based). rotacionCaja only has rows 1 to 40, so it assumes the model allows
    ''' at most 40 boxes. It refreshes no other control, so actualizarControles must follow.
    ''' </summary>
    Public Sub setLineArray(l As Line_array)
        lineArray = l

        Dim x As Integer
        For x = 1 To lineArray.numeroMaximoDeCajas
            rotacionCaja(x).Items.Clear()
            Dim y As Integer
            For y = 1 To lineArray.caja(x).modelo.numeroDeAngulamientos
                rotacionCaja(x).Items.Add(lineArray.caja(x).modelo.angulacionLineArray(y))
            Next
        Next

    End Sub

    Private Sub ControlDeLineArray_Load(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Sets the flag so that filling controls does not trigger their handlers, and at the end
    ''' restores the saved value rather than False. A call made from inside a handler that has
    ''' already set the flag therefore leaves it set.
    ''' </summary>
    Public Sub actualizarControles()
        Dim bloqueo As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        jEstado.Checked = lineArray.isOn
        jName.Items.Clear()
        Dim i As Integer

        ' The names are added in project order, so list index + 1 equals the project index that
        ' jName_SelectedIndexChanged relies on.
        For i = 1 To (project.numeroDeLineArrays)
            jName.Items.Add(project.lineArray(i).nombre)
        Next i

        Me.Text = lineArray.nombre
        jName.Text = lineArray.nombre
        jModel.Text = lineArray.caja(1).modelo.getName
        jNumeroDeCajas.Value = lineArray.numeroDeCajas

        ' Positions are stored in internal units and shown divided by Config.unidad_de_medida; the
        ' X/Y/Z handlers multiply back. With a unit of 2 and x = 6, the box shows 3.
        jX.Value = lineArray.ubicacion.x / Config.unidad_de_medida
        jY.Value = lineArray.ubicacion.y / Config.unidad_de_medida
        jZ.Value = lineArray.ubicacion.z / Config.unidad_de_medida

        jInclinacion.Value = lineArray.inclinacionBumper
        ' Rotation is shown negated and jRotacion_ValueChanged negates it again, so the control's
        ' sign is the opposite of the stored one.
        jRotacion.Value = -lineArray.rotacionBumper

        'Mostrar cajas
        If lineArray.numeroDeCajas < lineArray.numeroMaximoDeCajas Then
            ' Rows beyond the current box count are hidden; the loop below shows the used rows
            ' with each box's current angle as text.
            For i = (lineArray.numeroDeCajas + 1) To lineArray.numeroMaximoDeCajas
                rotacionCaja(i).Visible = False
                etiquetaCaja(i).Visible = False
            Next i
        End If

        For i = 1 To lineArray.numeroDeCajas
            rotacionCaja(i).Text = lineArray.caja(i).forma.inclinacionDeCajaLineArray
            rotacionCaja(i).Visible = True
            etiquetaCaja(i).Visible = True
        Next i

        modeloSubTextbox.Text = lineArray.caja(1).modelo.nombreDeMiSubAsociado_cajaTipoLineArray
        jPesoMaximoBumper.Text = lineArray.caja(1).modelo.pesoMaximo_lineArray
        jPesoBumper.Text = lineArray.getPesoTotalBumper
        jNumeroDeSubs.Value = lineArray.numeroDeSubs

        ' Index 0 is "No" and index n is bumper pin n, so SelectedIndex equals the pin number and
        ' 0 means no pin.
        comboBumper.Items.Clear()
        comboBumper.Items.Add("No")
        For i = 1 To lineArray.caja(1).modelo.puntosBumperMesh.numeroDeLineas
            comboBumper.Items.Add(i)
        Next

        ' A stored pin larger than the new list's count would make this assignment throw
        ' ArgumentOutOfRangeException.
        comboBumper.SelectedIndex = lineArray.puntoDeBumperSeleccionado

        Config.controles_deshabilitados = bloqueo
    End Sub

    ''' <summary>
    ''' Converts the shown value back to internal units before storing it, then recomputes the rig.
    ''' </summary>
    Private Sub jX_ValueChanged(sender As Object, e As EventArgs) Handles jX.ValueChanged
        If Config.controles_deshabilitados Then Return
        Dim dato As Double = jX.Value * Config.unidad_de_medida
        lineArray.ubicacion.x = dato
        lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub

    ''' <summary>
    ''' Redraws the side view only when the rig is switched on, but always tells Manejador that
    ''' something changed.
    ''' </summary>
    Private Sub variacionEnSistema()
        If jEstado.Checked = True Then Controles.controlSideView.dibujaElMundo()
        Manejador.variacion_en_sistema()
    End Sub

    Private Sub jY_ValueChanged(sender As Object, e As EventArgs) Handles jY.ValueChanged
        If Config.controles_deshabilitados Then Return
        Dim dato As Double = jY.Value * Config.unidad_de_medida
        lineArray.ubicacion.y = dato
        lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub

    Private Sub jZ_ValueChanged(sender As Object, e As EventArgs) Handles jZ.ValueChanged
        If Config.controles_deshabilitados Then Return
        Dim dato As Double = jZ.Value * Config.unidad_de_medida
        lineArray.ubicacion.z = dato
        lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub

    Private Sub jFine_CheckedChanged(sender As Object, e As EventArgs) Handles jFine.CheckedChanged

        If Config.controles_deshabilitados Then Return
        Dim valor As Boolean = jFine.Checked

        ' Fine mode sets a 0.1 step on the three position controls; otherwise the step is 1.
        If valor Then
            jX.Increment = 0.1D
            jY.Increment = 0.1D
            jZ.Increment = 0.1D
        Else
            jX.Increment = 1
            jY.Increment = 1
            jZ.Increment = 1
        End If

    End Sub

    ''' <summary>
    ''' Aims the camera at the rig and picks a viewing point outside it, then moves the last used 3D
    ''' window there.
    ''' </summary>
    Private Sub jLocate_Click(sender As Object, e As EventArgs) Handles jLocate.Click
        If Config.controles_deshabilitados Then Return

        Dim u As punto3d = lineArray.ubicacion
        Dim donde_voy As New punto3d

        Dim vector_xy As New punto3d

        ' Off the vertical axis, the camera moves 7 units further out along the normalized
        ' position (z included in the normalization) and 3 units up. For u = (3, 4, 0) the unit
        ' vector is (0.6, 0.8, 0), giving (7.2, 9.6, 3).
        If u.x <> 0 Or u.y <> 0 Then
            vector_xy.x = u.x
            vector_xy.y = u.y
            vector_xy.z = u.z
            vector_xy = Calculador.normalizaVector(vector_xy)
            donde_voy.x = u.x + vector_xy.x * 7
            donde_voy.y = u.y + vector_xy.y * 7
            donde_voy.z = u.z + 3
        Else
            ' With x and y both 0 there is no outward direction, so a fixed diagonal offset is
            ' used.
            donde_voy.x = u.x - 7
            donde_voy.y = u.y - 7
            donde_voy.z = u.z + 3
        End If

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(u, donde_voy)

        Manejador.ultimaVentana3dOcupada.IrDondeHayQueIr(20, 1000)

    End Sub

    Private Sub jInclinacion_ValueChanged(sender As Object, e As EventArgs) Handles jInclinacion.ValueChanged
        If Config.controles_deshabilitados Then Return
        ' sender.value is resolved late-bound at run time.
        Dim dato As Double = sender.value
        lineArray.inclinacionBumper = dato
        lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub

    Private Sub jRotacion_ValueChanged(sender As Object, e As EventArgs) Handles jRotacion.ValueChanged
        If Config.controles_deshabilitados Then Return
        ' Negated to undo the sign flip used when the rotation is shown.
        Dim dato As Double = -sender.value
        lineArray.rotacionBumper = dato
        lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub

    ''' <summary>
    ''' Clamps the box count to 1..numeroMaximoDeCajas, enforces the model's weight limit, and then
    ''' reapplies the bumper pin tilt.
    ''' </summary>
    Private Sub jNumeroDeCajas_ValueChanged(sender As Object, e As EventArgs) Handles jNumeroDeCajas.ValueChanged
        If Config.controles_deshabilitados Then Return

        Dim dato As Integer = jNumeroDeCajas.Value

        If dato > lineArray.numeroMaximoDeCajas Then
            dato = lineArray.numeroMaximoDeCajas
        End If

        If dato < 1 Then
            dato = 1
        End If


        ' The count is stored before the weight check because getPesoTotalBumper reads it. If 10
        ' boxes are over the limit and 8 fit, the loop below stops at 8.
        lineArray.numeroDeCajas = dato
        'verificacion del peso
        Dim peso As Double = lineArray.getPesoTotalBumper
        ' Steps back box by box until the weight is within the model's limit again.
        If peso > lineArray.caja(1).modelo.pesoMaximo_lineArray Then
            Do While lineArray.getPesoTotalBumper > lineArray.caja(1).modelo.pesoMaximo_lineArray And lineArray.numeroDeCajas > 0
                lineArray.numeroDeCajas -= 1
            Loop
            MsgBox("Security Alert: Weight")
        End If

        lineArray.actualizarPuntos()

        Dim i As Integer
        i = comboBumper.SelectedIndex
        ' The box count moves the center of gravity, so a selected pin's tilt is worked out again.
        If i > 0 Then
            actualizaRotacionSegunBumperPin(i)
        End If

        ' Refreshes the view so the possibly reduced count and the shown rows match the rig.
        actualizarControles()
        variacionEnSistema()


    End Sub

    Private Sub jName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles jName.SelectedIndexChanged
        If Config.controles_deshabilitados Then Return

        Dim i As Integer
        For i = 1 To project.numeroDeLineArrays
            ' The list holds the rigs in project order, so the picked place is the rig, also when
            ' two rigs share a name.
            If (i = jName.SelectedIndex + 1) Then
                setLineArray(project.lineArray(i))
                actualizarControles()
                Exit For
            End If
        Next i

        ' When on, the side view is pointed at the newly chosen rig before it redraws.
        If jEstado.Checked = True Then
            Controles.controlSideView.lineArrayExterno = lineArray
            Controles.controlSideView.dibujaElMundo()
        End If

    End Sub

    ''' <summary>
    ''' Hands this rig and its current name to the rename control, shows that control, and then asks
    ''' Controles to refresh the line-array controls.
    ''' </summary>
    Private Sub jCambioName_Click(sender As Object, e As EventArgs) Handles jCambioName.Click
        If Config.controles_deshabilitados Then Return
        controlParaCambiarNombreLineArray.array = lineArray
        controlParaCambiarNombreLineArray.TextBox1.Text = lineArray.nombre
        controlParaCambiarNombreLineArray.Visible = True
        Controles.actualiza_controles_lineArray()
    End Sub

    ''' <summary>
    ''' Both arrays have slots 0 to 40; slot 0 is unused, so the index equals the box number stored
    ''' in each control's Tag.
    ''' </summary>
    Public rotacionCaja(40) As ComboBox 'indika el comboBox
    Private etiquetaCaja(40) As Label 'indica el label

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


        '¡¡¡ CUIDADOOOO!!! LOS LABELS Y LOS COMBOBOX DEBEN ESTAR EN ORDEN!!!! NO PONER PRIMERO EL 20 Y DSPS EL 5 PORQ SE DESORDENA
        'SI METO UNO SUPLEMENTARIO, LO HAGO DENTRO DE LA PRIMER FILA PQ AS PROBLEMAS CON LOS FILTROS Y SALTO EL NRO. PRINCIPALIZADO ESE LUGAR
        'para emprolijar el tema de leer los comboBox, los guardo en un array
        rotacionCaja(1) = ComboBox1
        rotacionCaja(2) = ComboBox2
        rotacionCaja(3) = ComboBox3
        rotacionCaja(4) = ComboBox4
        rotacionCaja(5) = ComboBox5
        rotacionCaja(6) = ComboBox6
        rotacionCaja(7) = ComboBox7
        rotacionCaja(8) = ComboBox8
        rotacionCaja(9) = ComboBox9
        rotacionCaja(10) = ComboBox10
        rotacionCaja(11) = ComboBox11
        rotacionCaja(12) = ComboBox12
        rotacionCaja(13) = ComboBox13
        rotacionCaja(14) = ComboBox14
        rotacionCaja(15) = ComboBox15
        rotacionCaja(16) = ComboBox16
        rotacionCaja(17) = ComboBox17
        rotacionCaja(18) = ComboBox18
        rotacionCaja(19) = ComboBox19
        rotacionCaja(20) = ComboBox20
        rotacionCaja(21) = ComboBox21
        rotacionCaja(22) = ComboBox22
        rotacionCaja(23) = ComboBox23
        rotacionCaja(24) = ComboBox24
        rotacionCaja(25) = ComboBox25
        rotacionCaja(26) = ComboBox26
        rotacionCaja(27) = ComboBox27
        rotacionCaja(28) = ComboBox28
        rotacionCaja(29) = ComboBox29
        rotacionCaja(30) = ComboBox30
        rotacionCaja(31) = ComboBox31
        rotacionCaja(32) = ComboBox32
        rotacionCaja(33) = ComboBox33
        rotacionCaja(34) = ComboBox34
        rotacionCaja(35) = ComboBox35
        rotacionCaja(36) = ComboBox36
        rotacionCaja(37) = ComboBox37
        rotacionCaja(38) = ComboBox38
        rotacionCaja(39) = ComboBox39
        rotacionCaja(40) = ComboBox40

        etiquetaCaja(1) = Label2
        etiquetaCaja(2) = Label8
        etiquetaCaja(3) = Label9
        etiquetaCaja(4) = Label10
        etiquetaCaja(5) = Label11
        etiquetaCaja(6) = Label12
        etiquetaCaja(7) = Label13
        etiquetaCaja(8) = Label14
        etiquetaCaja(9) = Label15
        etiquetaCaja(10) = Label16
        etiquetaCaja(11) = Label17
        etiquetaCaja(12) = Label18
        etiquetaCaja(13) = Label19
        etiquetaCaja(14) = Label20
        etiquetaCaja(15) = Label21
        etiquetaCaja(16) = Label22
        etiquetaCaja(17) = Label23
        etiquetaCaja(18) = Label24
        etiquetaCaja(19) = Label25
        etiquetaCaja(20) = Label26
        etiquetaCaja(21) = Label27
        etiquetaCaja(22) = Label28
        etiquetaCaja(23) = Label29
        etiquetaCaja(24) = Label30
        etiquetaCaja(25) = Label31
        etiquetaCaja(26) = Label32
        etiquetaCaja(27) = Label33
        etiquetaCaja(28) = Label34
        etiquetaCaja(29) = Label35
        etiquetaCaja(30) = Label36
        etiquetaCaja(31) = Label37
        etiquetaCaja(32) = Label38
        etiquetaCaja(33) = Label39
        etiquetaCaja(34) = Label40
        etiquetaCaja(35) = Label41
        etiquetaCaja(36) = Label42
        etiquetaCaja(37) = Label43
        etiquetaCaja(38) = Label44
        etiquetaCaja(39) = Label45
        etiquetaCaja(40) = Label46

        Dim i As Integer
        ' Lays out row i at top i * 27 + 5 (row 1 at 32, row 40 at 1085), with each combo 30 px to
        ' the right of its label.
        For i = 1 To 40
            etiquetaCaja(i).Text = i & " -"
            etiquetaCaja(i).Left = 15
            etiquetaCaja(i).Top = i * 27 + 5 '27 es el espaciado entre elementos y el 5 es el margen superior inicial

            rotacionCaja(i).Left = etiquetaCaja(i).Left + 30
            rotacionCaja(i).Top = i * 27 + 5

            ' The Tag carries the row number so that the shared combo handler knows which box
            ' changed.
            etiquetaCaja(i).Tag = i
            rotacionCaja(i).Tag = i
        Next i

        ' Offers only speaker models whose radiator type is line array.
        jModel.Items.Clear()

        Dim x As Integer
        For x = 1 To Models.numero_de_modelos_speaker
            If Models.speakerModel(x).getTipoRadiador = Model.TIPO_RADIADOR_LINEARRAY Then
                jModel.Items.Add(Models.speakerModel(x).getName)
            End If
        Next

    End Sub

    ''' <summary>
    ''' One handler serves all 40 angle combos.
    ''' </summary>
    Private Sub ComboBox23_SelectedIndexChanged(sender As Object, e As EventArgs) _
            Handles ComboBox23.SelectedIndexChanged, ComboBox20.SelectedIndexChanged, ComboBox29.SelectedIndexChanged,
            ComboBox18.SelectedIndexChanged, ComboBox17.SelectedIndexChanged,
            ComboBox22.SelectedIndexChanged, ComboBox15.SelectedIndexChanged,
            ComboBox14.SelectedIndexChanged, ComboBox13.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, ComboBox11.SelectedIndexChanged, ComboBox24.SelectedIndexChanged,
            ComboBox19.SelectedIndexChanged, ComboBox26.SelectedIndexChanged, ComboBox28.SelectedIndexChanged, ComboBox27.SelectedIndexChanged,
            ComboBox31.SelectedIndexChanged, ComboBox33.SelectedIndexChanged, ComboBox34.SelectedIndexChanged, ComboBox35.SelectedIndexChanged, ComboBox36.SelectedIndexChanged,
            ComboBox37.SelectedIndexChanged, ComboBox38.SelectedIndexChanged, ComboBox39.SelectedIndexChanged, ComboBox40.SelectedIndexChanged,
            ComboBox30.SelectedIndexChanged, ComboBox32.SelectedIndexChanged, ComboBox25.SelectedIndexChanged,
            ComboBox16.SelectedIndexChanged, ComboBox21.SelectedIndexChanged,
            ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, ComboBox9.SelectedIndexChanged,
            ComboBox10.SelectedIndexChanged


        If Config.controles_deshabilitados Then Return

        Dim i As Integer
        ' Tag gives the box number; Val reads the leading number of the text and yields 0 for text
        ' that does not start with a number.
        i = sender.tag
        lineArray.caja(i).forma.inclinacionDeCajaLineArray = Val(rotacionCaja(i).Text)
        lineArray.actualizarPuntos()


        Dim x As Integer
        x = comboBumper.SelectedIndex
        ' A new box angle moves the center of gravity, so a selected pin's tilt is worked out
        ' again and the rig is recomputed after it.
        If x > 0 Then
            actualizaRotacionSegunBumperPin(x)
        End If

        lineArray.actualizarPuntos()

        variacionEnSistema()
    End Sub


    Private Sub jEstado_CheckedChanged(sender As Object, e As EventArgs) Handles jEstado.CheckedChanged
        If Config.controles_deshabilitados Then Return
        ' Switches the rig on or off, recomputes it, and redraws when it is on.
        lineArray.setOn(jEstado.Checked)
        lineArray.actualizarPuntos()
        variacionEnSistema()


    End Sub

    ''' <summary>
    ''' Loads the given rig into the 2D view dialog and shows that dialog above other windows.
    ''' </summary>
    Public Sub muestraVentana2dView(l As Line_array)
        Dialogo_2dView.inicializar(l)
        Dialogo_2dView.Visible = True
        Dialogo_2dView.TopMost = True
    End Sub

    'jModel
    Private Sub jModel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles jModel.SelectedIndexChanged
        ' The pin list belongs to the model, so a model change resets the selected pin and the
        ' tilt to 0.
        If Config.controles_deshabilitados Then Return

        Dim s As String = sender.text
        Dim modelo As Model = Models.getModelByName(s)
        lineArray.recibeModeloCajas(modelo)
        lineArray.puntoDeBumperSeleccionado = 0
        lineArray.inclinacionBumper = 0
        lineArray.actualizarPuntos()
        variacionEnSistema()
        ' The angle lists are refilled from the new model before the boxes' angles are shown.
        setLineArray(lineArray)
        actualizarControles()
    End Sub


    'NumeroDeSubs
    Private Sub jNumeroDeSubs_ValueChanged(sender As Object, e As EventArgs) Handles jNumeroDeSubs.ValueChanged
        If Config.controles_deshabilitados Then Return

        ' Clamps subs to 0..2. The clamped value is written back with the flag set so that this
        ' handler does not run again, and the flag is then cleared to False.
        Dim dato As Integer = jNumeroDeSubs.Value

        If dato < 0 Then
            Config.controles_deshabilitados = True
            dato = 0
            jNumeroDeSubs.Value = 0
            Config.controles_deshabilitados = False
        End If

        If dato > 2 Then
            Config.controles_deshabilitados = True
            dato = 2
            jNumeroDeSubs.Value = 2
            Config.controles_deshabilitados = False
        End If

        lineArray.numeroDeSubs = dato
        'verificacion del peso
        Dim peso As Double = lineArray.getPesoTotalBumper
        ' Same weight rule as for boxes; the loop can go down to 0 subs.
        If peso > lineArray.caja(1).modelo.pesoMaximo_lineArray Then
            ' As with boxes, subs are taken back until the weight is within the limit.
            Do While lineArray.getPesoTotalBumper > lineArray.caja(1).modelo.pesoMaximo_lineArray And lineArray.numeroDeSubs > 0
                lineArray.numeroDeSubs -= 1
            Loop
            MsgBox("Security Alert: Weight")
        End If

        lineArray.actualizarPuntos()

        Dim i As Integer
        i = comboBumper.SelectedIndex
        If i > 0 Then
            actualizaRotacionSegunBumperPin(i)
        End If


        actualizarControles()
        variacionEnSistema()
    End Sub

    Private Sub comboBumper_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboBumper.SelectedIndexChanged

        If Config.controles_deshabilitados Then Return
        Dim i As Integer
        i = comboBumper.SelectedIndex
        ' Picking "No" (index 0) does nothing, so the stored pin and tilt stay as they were.
        If i > 0 Then
            actualizaRotacionSegunBumperPin(i)
        End If
    End Sub

    ''' <summary>
    ''' Works out the tilt at which the rig hangs from pin valor: it shifts the rig so the pin sits
    ''' at the origin, measures the center of gravity, and sets the tilt to atan(x / z) in degrees.
    ''' It leaves rotacionBumper at 0.
    ''' </summary>
    Public Sub actualizaRotacionSegunBumperPin(valor)
        lineArray.puntoDeBumperSeleccionado = valor
        lineArray.inclinacionBumper = 0
        lineArray.actualizarPuntos()

        Dim i As Integer
        i = lineArray.puntoDeBumperSeleccionado

        Dim pc As New punto3d
        pc = lineArray.getCentroDeGravedad

        Dim pPosicion As New punto3d
        pPosicion.setPoint3d(lineArray.ubicacion)
        Dim angulo As Double = 0

        Dim b As New punto3d
        ' The pin point is vertice2 of the selected line in the rig's bumper mesh, read with the
        ' tilt already reset to 0.
        b.setPoint3d(lineArray.puntosBumperMesh.linea(lineArray.puntoDeBumperSeleccionado).vertice2)


        ' Moving the rig by minus the pin point puts the pin at the origin, so the center of
        ' gravity found below is measured relative to the pin.
        lineArray.ubicacion.x = lineArray.ubicacion.x - b.x
        lineArray.ubicacion.y = lineArray.ubicacion.y - b.y
        lineArray.ubicacion.z = lineArray.ubicacion.z - b.z


        lineArray.rotacionBumper = 0
        lineArray.inclinacionBumper = 0
        lineArray.actualizarPuntos()

        b.setPoint3d(lineArray.getCentroDeGravedad)

        ' Both branches compute the same angle; for a center of gravity at (1, y, -2) it is
        ' atan(-0.5), about -26.57°. At x = 0 the tilt stays 0.
        If (b.x > 0) Then
            angulo = Calculador.sexagesimal(Math.Atan(b.x / b.z))
        ElseIf (b.x < 0) Then
            angulo = Calculador.sexagesimal(Math.Atan(b.x / b.z))
        ElseIf (b.x = 0) Then

        End If


        lineArray.inclinacionBumper = angulo
        lineArray.actualizarPuntos()

        ' Puts back the original position, because the shift toward the pin was only there to
        ' measure the angle.
        lineArray.ubicacion.x = pPosicion.x
        lineArray.ubicacion.y = pPosicion.y
        lineArray.ubicacion.z = pPosicion.z
        lineArray.actualizarPuntos()

        variacionEnSistema()
        actualizarControles()
    End Sub

End Class
