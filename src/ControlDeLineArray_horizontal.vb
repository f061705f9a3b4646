''' <summary>
''' Edits one line array through a form. setLineArray binds a Line_array and fills each per-box
''' combo box with the model's angle options, and actualizarControles then copies the array's state
''' into the controls. While actualizarControles runs, the shared flag
''' Config.controles_deshabilitados is raised, so every change handler returns early instead of
''' writing back. Each value handler writes the edited value into lineArray, scaling positions by
''' Config.unidad_de_medida and negating rotation, then calls actualizarPuntos and
''' Manejador.variacion_en_sistema, in that order. Choosing another name in jName rebinds the form
''' to that project array, and jLocate moves the 3D camera toward the array.
''' </summary>
Public Class ControlDeLineArray_horizontal
    Public lineArray As Line_array
    ''' <summary>
    ''' Fills combo rows 1..numeroMaximoDeCajas, so that maximum must not exceed 40, the last index
    ''' of rotacionCaja. It does not refresh the other controls, so callers follow it with
    ''' actualizarControles.
    ''' </summary>
    Public Sub setLineArray(ByVal l As Line_array)
        Me.lineArray = l
        For i = 1 To lineArray.numeroMaximoDeCajas
            Me.rotacionCaja(i).Items.Clear()
            For j = 1 To lineArray.caja(i).modelo.numeroDeAngulamientos
                Me.rotacionCaja(i).Items.Add(lineArray.caja(i).modelo.angulacionLineArray(j))
            Next
        Next
    End Sub
    Private Sub ControlDeLineArray_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Public Sub actualizarControles()
        ' The previous flag value is saved and restored rather than reset to False, so a caller
        ' that already raised the flag keeps it raised afterwards. Each assignment below raises
        ' ValueChanged or CheckedChanged, and with the flag set those handlers skip writing back
        ' and redrawing.
        Dim previo_controles_deshabilitados = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        Me.jEstado.Checked = lineArray.isOn
        Me.jName.Items.Clear()
        ' The name list is rebuilt from the project on every refresh, so renamed or added arrays
        ' appear.
        For i = 1 To project.numeroDeLineArrays
            Me.jName.Items.Add(project.lineArray(i).nombre)
        Next
        Me.Text = lineArray.nombre
        Me.jName.Text = lineArray.nombre
        Me.jNumeroDeCajas.Value = lineArray.numeroDeCajas
        ' Positions are stored in model units and shown divided by unidad_de_medida. With a unit
        ' of 0.5, x = 3 is shown as 6, and jX_ValueChanged multiplies 6 by 0.5 to store 3 again.
        Me.jX.Value = lineArray.ubicacion.x / Config.unidad_de_medida
        Me.jY.Value = lineArray.ubicacion.y / Config.unidad_de_medida
        Me.jZ.Value = lineArray.ubicacion.z / Config.unidad_de_medida
        Me.jInclinacion.Value = lineArray.inclinacionBumper
        ' Rotation is shown with its sign flipped, and jRotacion_ValueChanged flips it back. A
        ' rotacionBumper of 15 displays as -15 and round-trips to 15.
        Me.jRotacion.Value = -lineArray.rotacionBumper


        ' Rows beyond the current box count, up to the last of the 40, are hidden, and only rows
        ' 1..numeroDeCajas are shown and filled.
        If lineArray.numeroDeCajas < 40 Then
            For i = lineArray.numeroDeCajas + 1 To 40
                rotacionCaja(i).Visible = False
                label(i).Visible = False
            Next
        End If
        For i = 1 To lineArray.numeroDeCajas
            ' Each visible row shows its box's current inclination as text. The items added in
            ' setLineArray are only the choices offered.
            rotacionCaja(i).Text = lineArray.caja(i).forma.inclinacionDeCajaLineArray
            rotacionCaja(i).Visible = True
            label(i).Visible = True
        Next
        Config.controles_deshabilitados = previo_controles_deshabilitados
    End Sub
    ''' <summary>
    ''' The spinner's Decimal value is converted to Double and scaled back to model units. The
    ''' points are recomputed before the system is notified, so listeners see updated geometry. jY
    ''' and jZ follow the same steps.
    ''' </summary>
    Private Sub jX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jX.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        Dim valor As Double
        valor = Convert.ToDouble(Me.jX.Value) * Config.unidad_de_medida
        Me.lineArray.ubicacion.x = valor
        Me.lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub
    Private Sub variacionEnSistema()
        Manejador.variacion_en_sistema()
    End Sub
    Private Sub jY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jY.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        Dim valor As Double
        valor = Convert.ToDouble(Me.jY.Value) * Config.unidad_de_medida
        Me.lineArray.ubicacion.y = valor
        Me.lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub
    Private Sub jZ_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jZ.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        Dim valor As Double
        valor = Convert.ToDouble(Me.jZ.Value) * Config.unidad_de_medida
        Me.lineArray.ubicacion.z = valor
        Me.lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub
    ''' <summary>
    ''' Switches the X, Y and Z step size between 0.1 and 1 displayed unit. It touches no model
    ''' data, so it does not check the flag.
    ''' </summary>
    Private Sub jFine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jFine.CheckedChanged
        If Me.jFine.Checked = True Then
            Me.jX.Increment = 0.1
            Me.jY.Increment = 0.1
            Me.jZ.Increment = 0.1
        Else
            Me.jX.Increment = 1
            Me.jY.Increment = 1
            Me.jZ.Increment = 1
        End If
    End Sub
    Private Sub jLocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jLocate.Click
        ' Builds the camera position uv from the array location u, using distance d and height h
        ' in the same units as ubicacion.
        Dim u As punto3d = lineArray.ubicacion
        Dim uv As New punto3d
        Dim v As New punto3d
        Dim d As Double = 7
        Dim h As Double = 3

        ' When the array sits away from the vertical axis, the camera is pushed d further out
        ' along the direction of the location vector, taken from Calculador.normalizaVector. z is
        ' included in that vector, and the camera is raised h above the array. A location on the
        ' axis has no horizontal direction, so a fixed diagonal offset is used instead: u = (0, 0,
        ' 2) gives a camera at (-7, -7, 5).
        If u.x <> 0 Or u.y <> 0 Then
            v.x = u.x
            v.y = u.y
            v.z = u.z
            v = Calculador.normalizaVector(v)
            uv.x = u.x + v.x * d
            uv.y = u.y + v.y * d
            uv.z = u.z + h
        Else
            uv.x = u.x - d
            uv.y = u.y - d
            uv.z = u.z + h
        End If

        ' The array location is the point looked at, and uv is where the camera goes. The move is
        ' then started on the last used 3D window.
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(u, uv)
        ultimaVentana3dOcupada.IrDondeHayQueIr(20, 1000)
    End Sub
    Private Function controlesDeshabilitados()
        Return Config.controles_deshabilitados
    End Function
    Private Sub jInclinacion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jInclinacion.ValueChanged
        If controlesDeshabilitados() Then Exit Sub
        Dim valor As Double
        ' The value is read late-bound from sender, which is jInclinacion, and stored without
        ' conversion to model units.
        valor = sender.value
        Me.lineArray.inclinacionBumper = valor
        Me.lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub
    Private Sub jRotacion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jRotacion.ValueChanged
        If controlesDeshabilitados() Then Exit Sub
        Dim valor As Double
        ' The negation undoes the sign flip made in actualizarControles.
        valor = -sender.value
        Me.lineArray.rotacionBumper = valor
        Me.lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub
    Private Sub jNumeroDeCajas_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jNumeroDeCajas.ValueChanged
        If controlesDeshabilitados() Then Exit Sub
        Dim valor As Integer
        valor = Convert.ToInt32(Me.jNumeroDeCajas.Value)
        ' The entered count is clamped to 1..numeroMaximoDeCajas. With a maximum of 24, entering
        ' 30 stores 24.
        If valor > Me.lineArray.numeroMaximoDeCajas Then
            valor = lineArray.numeroMaximoDeCajas
        End If
        If valor < 1 Then
            valor = 1
        End If
        Me.lineArray.numeroDeCajas = valor
        Me.lineArray.actualizarPuntos()
        ' A refresh is needed to show or hide the box rows for the new count. It also writes the
        ' clamped value back into jNumeroDeCajas while the flag is raised, so this handler does
        ' not run again.
        actualizarControles()
        variacionEnSistema()
    End Sub
    Private Sub jName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jName.SelectedIndexChanged
        If controlesDeshabilitados() Then Exit Sub
        ' The array is found by its name text, and the first match wins if names repeat. If no
        ' name matches, the form stays bound to its current array.
        For k = 1 To project.numeroDeLineArrays
            If jName.Text.Equals(project.lineArray(k).nombre) Then
                setLineArray(project.lineArray(k))
                actualizarControles()
                Exit Sub
            End If
        Next

    End Sub
    Private Sub jCambioName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCambioName.Click
        ' Hands this array and its current name to the rename control and shows it. The shared
        ' line-array controls are then refreshed.
        controlParaCambiarNombreLineArray.array = Me.lineArray
        controlParaCambiarNombreLineArray.TextBox1.Text = Me.lineArray.nombre
        controlParaCambiarNombreLineArray.Visible = True
        Controles.actualiza_controles_lineArray()
    End Sub

    ''' <summary>
    ''' Both arrays hold indices 0..40, with 0 left unused, so row i lines up with
    ''' lineArray.caja(i).
    ''' </summary>
    Public rotacionCaja(40) As ComboBox
    Private label(40) As Label

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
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

        label(1) = Label2
        label(2) = Label8
        label(3) = Label9
        label(4) = Label10
        label(5) = Label11
        label(6) = Label12
        label(7) = Label13
        label(8) = Label14
        label(9) = Label15
        label(10) = Label16
        label(11) = Label17
        label(12) = Label18
        label(13) = Label19
        label(14) = Label20
        label(15) = Label21
        label(16) = Label22
        label(17) = Label23
        label(18) = Label24
        label(19) = Label25
        label(20) = Label26
        label(21) = Label27
        label(22) = Label28
        label(23) = Label29
        label(24) = Label30
        label(25) = Label31
        label(26) = Label32
        label(27) = Label33
        label(28) = Label34
        label(29) = Label35
        label(30) = Label36
        label(31) = Label37
        label(32) = Label38
        label(33) = Label39
        label(34) = Label40
        label(35) = Label41
        label(36) = Label42
        label(37) = Label43
        label(38) = Label44
        label(39) = Label45
        label(40) = Label46

        ' Lays the rows out 30 pixels apart, with each combo 35 pixels right of its label; row 3
        ' sits at top 90, with the label at left 15 and the combo at left 50. The Tag stores the
        ' row number that the shared combo handler reads.
        For i = 1 To 40
            label(i).Text = i & " -"
            label(i).Left = 15
            label(i).Top = i * 30
            rotacionCaja(i).Left = label(i).Left + 35
            rotacionCaja(i).Top = i * 30
            label(i).Tag = i
            rotacionCaja(i).Tag = i
        Next

    End Sub

    Private Sub ComboBox23_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox23.SelectedIndexChanged, ComboBox22.SelectedIndexChanged, ComboBox21.SelectedIndexChanged, ComboBox20.SelectedIndexChanged, ComboBox19.SelectedIndexChanged, ComboBox18.SelectedIndexChanged, ComboBox17.SelectedIndexChanged, ComboBox16.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox15.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox13.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, ComboBox11.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox1.SelectedIndexChanged, ComboBox24.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox25.SelectedIndexChanged, ComboBox26.SelectedIndexChanged, ComboBox27.SelectedIndexChanged, ComboBox28.SelectedIndexChanged, ComboBox29.SelectedIndexChanged, ComboBox30.SelectedIndexChanged, ComboBox31.SelectedIndexChanged, ComboBox32.SelectedIndexChanged, ComboBox33.SelectedIndexChanged, ComboBox34.SelectedIndexChanged, ComboBox35.SelectedIndexChanged, ComboBox36.SelectedIndexChanged, ComboBox37.SelectedIndexChanged, ComboBox38.SelectedIndexChanged, ComboBox39.SelectedIndexChanged, ComboBox40.SelectedIndexChanged
        If controlesDeshabilitados() Then Exit Sub
        Dim numeroCaja As Integer
        ' One handler serves all 40 combos, and the sender's Tag selects which box to change.
        numeroCaja = sender.tag
        ' Val parses the leading number of the text, so "12.5 x" gives 12.5 and text starting with
        ' a letter gives 0.
        lineArray.caja(numeroCaja).forma.inclinacionDeCajaLineArray = Val(rotacionCaja(numeroCaja).Text)
        Me.lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub
    Private Sub jEstado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jEstado.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        ' Switches the array on or off and notifies the system. Points are not recomputed here.
        Me.lineArray.setOn(Me.jEstado.Checked)
        variacionEnSistema()
    End Sub
End Class
