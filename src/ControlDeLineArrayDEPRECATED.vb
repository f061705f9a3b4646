''' <summary>
''' Binds an editing form to one Line_array. setLineArray builds one row control per box slot,
''' actualizarControles copies the array's values into the inputs, and the ValueChanged handlers
''' write edits back. The shared controles_deshabilitados flag is raised while the form is being
''' filled, so handlers ignore those programmatic changes. Each geometry edit recalculates the
''' array's points and then calls variacion_en_sistema. setLineArray must run before
''' actualizarControles, because the latter shows and hides the rows the former creates.
''' </summary>
Public Class ControlDeLineArrayDEPRECATED

    Public lineArray As Line_array

    ''' <summary>
    ''' Slots 1 to numeroMaximoDeCajas are used and slot 0 stays empty, so the array's maximum box
    ''' count must not exceed 40.
    ''' </summary>
    Public controlChico(40) As ControlChicoCajaLineArray

    Public Sub setLineArray(l As Line_array)
        lineArray = l
        For i = 1 To lineArray.numeroMaximoDeCajas
            controlChico(i) = New ControlChicoCajaLineArray
            controlChico(i).caja = lineArray.caja(i)
            controlChico(i).Parent = jPanelCajas
            controlChico(i).Left = 10
            ' Rows are stacked 30 pixels apart by box number, so box 3 sits at Top 90.
            controlChico(i).Top = i * 30
            controlChico(i).jNumero.Text = i
            controlChico(i).jAngulo.Items.Clear()
            ' Fills the angle drop-down with the box model's 1-based list of allowed angulations.
            For j = 1 To lineArray.caja(i).modelo.numeroDeAngulamientos
                controlChico(i).jAngulo.Items.Add(lineArray.caja(i).modelo.angulacionLineArray(j))
            Next

        Next

    End Sub
    Public Sub actualizarControles()
        ' The previous flag value is saved and restored at the end, so a call made from a handler
        ' does not leave the flag in the wrong state.
        Dim estado = controles_deshabilitados
        controles_deshabilitados = True
        Me.Text = lineArray.nombre

        jName.Text = lineArray.nombre
        jNumeroDeCajas.Value = lineArray.numeroDeCajas
        ' Positions are stored in internal units and shown divided by unidad_de_medida; the X, Y
        ' and Z handlers multiply back. For example, with unidad_de_medida 2, a stored x of 10
        ' displays as 5.
        jX.Value = lineArray.ubicacion.x / unidad_de_medida
        jY.Value = lineArray.ubicacion.y / unidad_de_medida
        jZ.Value = lineArray.ubicacion.z / unidad_de_medida
        jInclinacion.Value = lineArray.inclinacionBumper
        ' Rotation is shown negated; jRotacion_ValueChanged negates it again, so the value
        ' survives a round trip.
        jRotacion.Value = -lineArray.rotacionBumper
        ' Hides the rows past the current count. With a maximum of 12 and 8 boxes, rows 9 to 12
        ' are hidden.
        If lineArray.numeroDeCajas < lineArray.numeroMaximoDeCajas Then
            For i = lineArray.numeroDeCajas + 1 To lineArray.numeroMaximoDeCajas
                controlChico(i).Visible = False
            Next
        End If

        For i = 1 To lineArray.numeroDeCajas
            controlChico(i).Visible = True
            controlChico(i).jAngulo.Text = lineArray.caja(i).forma.inclinacionDeCajaLineArray


        Next

        controles_deshabilitados = estado
    End Sub

    Private Sub jX_ValueChanged(sender As Object, e As EventArgs) Handles jX.ValueChanged
        If controles_deshabilitados Then Exit Sub
        Dim x = jX.Value * unidad_de_medida
        lineArray.ubicacion.x = x
        lineArray.actualizarPuntos()
        variacionEnSistema()

    End Sub
    Private Sub variacionEnSistema()
        variacion_en_sistema()
    End Sub

    Private Sub jY_ValueChanged(sender As Object, e As EventArgs) Handles jY.ValueChanged
        If controles_deshabilitados Then Exit Sub
        Dim x = jY.Value * unidad_de_medida
        lineArray.ubicacion.y = x
        lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub

    Private Sub jZ_ValueChanged(sender As Object, e As EventArgs) Handles jZ.ValueChanged
        If controles_deshabilitados Then Exit Sub
        Dim x = jZ.Value * unidad_de_medida
        lineArray.ubicacion.z = x
        lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub

    Private Sub jFine_CheckedChanged(sender As Object, e As EventArgs) Handles jFine.CheckedChanged
        If jFine.Checked Then
            ' Fine mode makes each spinner step 0.1 displayed units instead of 1.
            jX.Increment = 0.1D
            jY.Increment = 0.1D
            jZ.Increment = 0.1D
        Else
            jX.Increment = 1
            jY.Increment = 1
            jZ.Increment = 1
        End If
    End Sub

    Private Sub jLocate_Click(sender As Object, e As EventArgs) Handles jLocate.Click

        Dim ubicCaja = lineArray.ubicacion
        Dim ubicCam As New punto3d
        Dim vDireccion As New punto3d


        ' The camera is placed 7 units further out along the normalized direction from the origin
        ' toward the array, and 3 units higher. An array at (10,0,0) gives a camera at (17,0,3).
        ' When x and y are both zero there is no horizontal direction, so a fixed diagonal offset
        ' is used instead.
        If ubicCaja.x <> 0 Or ubicCaja.y <> 0 Then
            vDireccion.x = ubicCaja.x
            vDireccion.y = ubicCaja.y
            vDireccion.z = ubicCaja.z
            vDireccion = normalizaVector(vDireccion)
            ubicCam.x = ubicCaja.x + vDireccion.x * 7
            ubicCam.y = ubicCaja.y + vDireccion.y * 7
            ubicCam.z = ubicCaja.z + 3
        Else
            ubicCam.x = ubicCaja.x - 7
            ubicCam.y = ubicCaja.y - 7
            ubicCam.z = ubicCaja.z + 3
        End If

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(ubicCaja, ubicCam)
        ultimaVentana3dOcupada.IrDondeHayQueIr(20, 1000)


    End Sub

    Private Sub jName_TextChanged(sender As Object, e As EventArgs) Handles jName.TextChanged
        If controlesDeshabilitados() Then Exit Sub
        lineArray.nombre = jName.Text
        Me.Text = lineArray.nombre
    End Sub
    Private Function controlesDeshabilitados()
        Return controles_deshabilitados
    End Function

    Private Sub jInclinacion_ValueChanged(sender As Object, e As EventArgs) Handles jInclinacion.ValueChanged
        If controlesDeshabilitados() Then Exit Sub
        Dim d As Double = sender.value
        lineArray.inclinacionBumper = d
        lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub

    Private Sub jRotacion_ValueChanged(sender As Object, e As EventArgs) Handles jRotacion.ValueChanged
        If controlesDeshabilitados() Then Exit Sub
        Dim d As Double = -sender.value
        lineArray.rotacionBumper = d
        lineArray.actualizarPuntos()
        variacionEnSistema()
    End Sub

    Private Sub jNumeroDeCajas_ValueChanged(sender As Object, e As EventArgs) Handles jNumeroDeCajas.ValueChanged
        If controlesDeshabilitados() Then Exit Sub
        Dim n As Integer = jNumeroDeCajas.Value
        ' Clamps the count to 1 through the maximum, so 50 with a maximum of 12 becomes 12.
        If n > lineArray.numeroMaximoDeCajas Then n = lineArray.numeroMaximoDeCajas
        If n < 1 Then n = 1
        lineArray.numeroDeCajas = n
        lineArray.actualizarPuntos()
        ' The controls are refreshed here and not only the points, because row visibility depends
        ' on the box count.
        actualizarControles()
        variacionEnSistema()
    End Sub

    Private Sub ControlDeLineArray_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
