''' <summary>
''' Scales, rotates about z and shifts the project's wireframe lines and mesh triangles, and shows
''' and sets the drawing's display options. setProyecto must run once project is assigned, because
''' every transform and the cancel button read the dibujoMemoria snapshot it takes. Each control
''' change reruns the whole transform from that snapshot, so changes never pile up: scale by
''' jEscala, rotate by jRotacion degrees, then add the X, Y and Z offsets times
''' Config.unidad_de_medida. Button2 restores the snapshot and closes, and Button1 keeps the current
''' geometry and closes. The shared flag Config.controles_deshabilitados, which actualizarControles
''' raises while it loads settings, stops the flag-checking handlers from reacting.
''' </summary>
Public Class dialogo_ModificadorDeWireframe
    ''' <summary>
    ''' Every method reads project.dibujo, so this must be assigned before setProyecto or any
    ''' handler runs.
    ''' </summary>
    Public project As Projecto
    ''' <summary>
    ''' Filled by copiarDibujo; Button2 reads only its line count, which bounds the restore loop.
    ''' </summary>
    Private dibujoOriginal As Dibujo_de_direct
    ''' <summary>
    ''' Snapshot of the drawing at setProyecto time; nothing shown writes to it afterwards, so each
    ''' transform starts from the same coordinates.
    ''' </summary>
    Private dibujoMemoria As Dibujo_de_direct

    ''' <summary>
    ''' Copies every coordinate field into newly created Linea and Triangulos objects, indexing from
    ''' 1 so element 0 of each array is left alone. dibujoOriginal must already exist, which
    ''' setProyecto ensures just before calling.
    ''' </summary>
    Sub copiarDibujo()
        dibujoOriginal.numero_de_lineas = project.dibujo.numero_de_lineas
        For a = 1 To project.dibujo.numero_de_lineas
            dibujoOriginal.linea(a) = New Linea
            dibujoOriginal.linea(a).p1.x = project.dibujo.linea(a).p1.x
            dibujoOriginal.linea(a).p1.y = project.dibujo.linea(a).p1.y
            dibujoOriginal.linea(a).p1.z = project.dibujo.linea(a).p1.z
            dibujoOriginal.linea(a).p2.x = project.dibujo.linea(a).p2.x
            dibujoOriginal.linea(a).p2.y = project.dibujo.linea(a).p2.y
            dibujoOriginal.linea(a).p2.z = project.dibujo.linea(a).p2.z
        Next

        ' A count of zero lines or triangles makes the matching loop run no times, leaving an
        ' empty copy.
        dibujoOriginal.mesh.numeroDeTriangulos = project.dibujo.mesh.numeroDeTriangulos

        For a = 1 To project.dibujo.mesh.numeroDeTriangulos
            dibujoOriginal.mesh.tr(a) = New Triangulos
            For j = 1 To 3
                dibujoOriginal.mesh.tr(a).p(j).x = project.dibujo.mesh.tr(a).p(j).x
                dibujoOriginal.mesh.tr(a).p(j).y = project.dibujo.mesh.tr(a).p(j).y
                dibujoOriginal.mesh.tr(a).p(j).z = project.dibujo.mesh.tr(a).p(j).z
            Next
        Next

    End Sub

    ''' <summary>
    ''' Call after assigning project and before the user touches any control, since
    ''' hazLaModificacion and Button2 index dibujoMemoria by the project's current counts.
    ''' </summary>
    Sub setProyecto()
        dibujoOriginal = New Dibujo_de_direct
        copiarDibujo()

        dibujoMemoria = New Dibujo_de_direct
        dibujoMemoria.numero_de_lineas = project.dibujo.numero_de_lineas
        For a = 1 To project.dibujo.numero_de_lineas
            dibujoMemoria.linea(a) = New Linea
            dibujoMemoria.linea(a).p1.x = project.dibujo.linea(a).p1.x
            dibujoMemoria.linea(a).p1.y = project.dibujo.linea(a).p1.y
            dibujoMemoria.linea(a).p1.z = project.dibujo.linea(a).p1.z
            dibujoMemoria.linea(a).p2.x = project.dibujo.linea(a).p2.x
            dibujoMemoria.linea(a).p2.y = project.dibujo.linea(a).p2.y
            dibujoMemoria.linea(a).p2.z = project.dibujo.linea(a).p2.z
        Next

        dibujoMemoria.mesh.numeroDeTriangulos = project.dibujo.mesh.numeroDeTriangulos

        For a = 1 To project.dibujo.mesh.numeroDeTriangulos
            dibujoMemoria.mesh.tr(a) = New Triangulos
            For j = 1 To 3
                dibujoMemoria.mesh.tr(a).p(j).x = project.dibujo.mesh.tr(a).p(j).x
                dibujoMemoria.mesh.tr(a).p(j).y = project.dibujo.mesh.tr(a).p(j).y
                dibujoMemoria.mesh.tr(a).p(j).z = project.dibujo.mesh.tr(a).p(j).z
            Next
        Next

    End Sub

    Private Sub jRotacion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jRotacion.ValueChanged
        ' The flag stops the transform while controls are being set by code rather than by the
        ' user.
        If Config.controles_deshabilitados Then Exit Sub
        hazLaModificacion()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jXdelta.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        hazLaModificacion()
    End Sub

    ''' <summary>
    ''' Order matters: scale first, then rotate the scaled points, then add offsets, so the offsets
    ''' are not themselves scaled or rotated. For example, a snapshot x of 1.5 with scale 2 becomes
    ''' 3 before rotation, and an X offset of 4 with unidad_de_medida 10 adds 40 afterwards.
    ''' </summary>
    Private Sub hazLaModificacion()

        ' One factor is applied to x, y and z alike, so scaling is uniform about the origin.
        Dim z_delta As Double = Convert.ToDouble(jEscala.Value)

        ' Con respecto a Dibujo en Memoria
        For a = 1 To project.dibujo.numero_de_lineas
            ' Reading from dibujoMemoria rather than the current geometry discards the previous
            ' transform, so setting a control back restores the earlier shape.
            project.dibujo.linea(a).vertice1.x = dibujoMemoria.linea(a).p1.x * z_delta
            project.dibujo.linea(a).vertice1.y = dibujoMemoria.linea(a).p1.y * z_delta
            project.dibujo.linea(a).vertice1.z = dibujoMemoria.linea(a).p1.z * z_delta
            project.dibujo.linea(a).vertice2.x = dibujoMemoria.linea(a).p2.x * z_delta
            project.dibujo.linea(a).vertice2.y = dibujoMemoria.linea(a).p2.y * z_delta
            project.dibujo.linea(a).vertice2.z = dibujoMemoria.linea(a).p2.z * z_delta
        Next

        For a = 1 To project.dibujo.mesh.numeroDeTriangulos
            For j = 1 To 3
                project.dibujo.mesh.tr(a).p(j).x = dibujoMemoria.mesh.tr(a).p(j).x * z_delta
                project.dibujo.mesh.tr(a).p(j).y = dibujoMemoria.mesh.tr(a).p(j).y * z_delta
                project.dibujo.mesh.tr(a).p(j).z = dibujoMemoria.mesh.tr(a).p(j).z * z_delta
            Next
        Next

        ' Each vertex is replaced by whatever rotar_en_z returns for the already-scaled point and
        ' the jRotacion value.
        Dim degrees As Double = Convert.ToDouble(jRotacion.Value)

        For a = 1 To project.dibujo.numero_de_lineas
            project.dibujo.linea(a).vertice1 = Calculador.rotar_en_z(project.dibujo.linea(a).vertice1, degrees)
            project.dibujo.linea(a).vertice2 = Calculador.rotar_en_z(project.dibujo.linea(a).vertice2, degrees)
        Next

        For a = 1 To project.dibujo.mesh.numeroDeTriangulos
            For j = 1 To 3
                project.dibujo.mesh.tr(a).p(j) = Calculador.rotar_en_z(project.dibujo.mesh.tr(a).p(j), degrees)
            Next
        Next

        ' Primero para cada punto en el plano...
        Dim x_delta As Double = Convert.ToDouble(jXdelta.Value) * Config.unidad_de_medida
        ' Offsets are converted from control units with Config.unidad_de_medida, the same factor
        ' used for X and Z.
        Dim y_delta As Double = Convert.ToDouble(jYdelta.Value) * Config.unidad_de_medida
        Dim z_delta2 As Double = Convert.ToDouble(jZdelta.Value) * Config.unidad_de_medida


        For a = 1 To project.dibujo.numero_de_lineas
            project.dibujo.linea(a).vertice1.x = project.dibujo.linea(a).vertice1.x + x_delta
            project.dibujo.linea(a).vertice2.x = project.dibujo.linea(a).vertice2.x + x_delta
            project.dibujo.linea(a).vertice1.y = project.dibujo.linea(a).vertice1.y + y_delta
            project.dibujo.linea(a).vertice2.y = project.dibujo.linea(a).vertice2.y + y_delta
            project.dibujo.linea(a).vertice1.z = project.dibujo.linea(a).vertice1.z + z_delta2
            project.dibujo.linea(a).vertice2.z = project.dibujo.linea(a).vertice2.z + z_delta2
        Next

        For a = 1 To project.dibujo.mesh.numeroDeTriangulos
            For j = 1 To 3
                project.dibujo.mesh.tr(a).p(j).x = project.dibujo.mesh.tr(a).p(j).x + x_delta
                project.dibujo.mesh.tr(a).p(j).y = project.dibujo.mesh.tr(a).p(j).y + y_delta
                project.dibujo.mesh.tr(a).p(j).z = project.dibujo.mesh.tr(a).p(j).z + z_delta2
            Next
        Next

        ' Each coordinate change is followed by actualizarPuntos and then variacion_en_sistema,
        ' the same pair that ends both closing buttons.
        project.dibujo.actualizarPuntos()
        Manejador.variacion_en_sistema()
    End Sub


    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jEscala.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        hazLaModificacion()
    End Sub

    ''' <summary>
    ''' Puts back the snapshot coordinates with no scale, rotation or offset, refreshes the drawing
    ''' and closes, undoing everything done in the dialog.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Con respecto a Dibujo en Memoria
        For a = 1 To dibujoOriginal.numero_de_lineas
            project.dibujo.linea(a).vertice1.x = dibujoMemoria.linea(a).p1.x
            project.dibujo.linea(a).vertice1.y = dibujoMemoria.linea(a).p1.y
            project.dibujo.linea(a).vertice1.z = dibujoMemoria.linea(a).p1.z
            project.dibujo.linea(a).vertice2.x = dibujoMemoria.linea(a).p2.x
            project.dibujo.linea(a).vertice2.y = dibujoMemoria.linea(a).p2.y
            project.dibujo.linea(a).vertice2.z = dibujoMemoria.linea(a).p2.z
        Next

        For a = 1 To project.dibujo.mesh.numeroDeTriangulos
            For j = 1 To 3
                project.dibujo.mesh.tr(a).p(j).x = dibujoMemoria.mesh.tr(a).p(j).x
                project.dibujo.mesh.tr(a).p(j).y = dibujoMemoria.mesh.tr(a).p(j).y
                project.dibujo.mesh.tr(a).p(j).z = dibujoMemoria.mesh.tr(a).p(j).z
            Next
        Next

        project.dibujo.actualizarPuntos()
        Manejador.variacion_en_sistema()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the geometry exactly as the last transform left it; only the refresh and the close
    ''' happen here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        project.dibujo.actualizarPuntos()
        Manejador.variacion_en_sistema()

        Me.Close()
    End Sub

    Private Sub jYdelta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jYdelta.ValueChanged
        ' The Y offset reruns the full transform like the other controls.
        hazLaModificacion()
    End Sub

    Private Sub jZdelta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jZdelta.ValueChanged
        ' The Z offset reruns the full transform like the other controls.
        hazLaModificacion()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Scale is required divided by measured. For example, 2.5 measured and 5 required gives 2.
        ' Nothing measured leaves the scale as it is. jEscala only accepts values from 0.01 to
        ' 1000, so a ratio outside that takes the nearer end.
        If jMeasured.Value = 0 Then Exit Sub
        ' Decimal.Divide does the ratio in decimal before it becomes a Double for clamping.
        Dim a As Double = Convert.ToDouble(Decimal.Divide(jRequired.Value, jMeasured.Value))
        ' When this changes jEscala.Value, its ValueChanged handler reruns hazLaModificacion with
        ' the new scale.
        jEscala.Value = Math.Min(Math.Max(a, jEscala.Minimum), jEscala.Maximum)
    End Sub

    Private Sub NumericUpDown1_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jTransparencyRatio.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        Dim a As Integer = Convert.ToInt32(jTransparencyRatio.Value)

        ' Values outside 10 to 100 are written back clamped; that assignment raises ValueChanged
        ' again, and the second run applies the clamped value. For example, 5 becomes 10 and then
        ' 10 is applied.
        If a < 10 Then
            jTransparencyRatio.Value = 10 : Exit Sub
        End If

        If a > 100 Then
            jTransparencyRatio.Value = 100 : Exit Sub
        End If

        ' Writes through acceso.project, not the project field used elsewhere in this dialog.
        acceso.project.dibujo.mesh.setTransparencia(a)
        variacion_en_sistema()
    End Sub

    Private Sub variacion_en_sistema()
        Manejador.variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Raises the flag so the checkbox and transparency handlers do not push these values straight
    ''' back, then restores the earlier flag value instead of False, so a caller that already raised
    ''' it keeps it raised.
    ''' </summary>
    Sub actualizarControles()
        Dim temp As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jShowWireframe.Checked = project.dibujo.isOn
        jShowFaces.Checked = project.dibujo.mesh.isOn
        jShowFaceColorCheckbox.Checked = project.dibujo.mesh.isShowingFaceOwnColor
        ' The mesh transparency must lie within the control's Minimum and Maximum, or
        ' NumericUpDown throws ArgumentOutOfRangeException.
        jTransparencyRatio.Value = project.dibujo.mesh.getTransparencia
        Config.controles_deshabilitados = temp
    End Sub

    Private Sub jShowWireframe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jShowWireframe.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        ' Toggles the wireframe lines only; the faces have their own switch below.
        project.dibujo.setOn(Me.jShowWireframe.Checked)
        variacion_en_sistema()
    End Sub

    Private Sub jShowFaces_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jShowFaces.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        project.dibujo.mesh.setOn(Me.jShowFaces.Checked)
        variacion_en_sistema()
    End Sub

    Private Sub jShowFaceColorCheckbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jShowFaceColorCheckbox.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        ' Switches the mesh between showing each face's own colour and not, then refreshes the
        ' view.
        project.dibujo.mesh.setShowFaceOwnColor(Me.jShowFaceColorCheckbox.Checked)
        variacion_en_sistema()
    End Sub

End Class
