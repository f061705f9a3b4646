''' <summary>
''' Hosts a SoundField_dibujador canvas that fills the right panel of a split container, and routes
''' the form's controls to it. Display checkboxes and the frequency and bandwidth combos change
''' canvas fields and then recalculate and repaint the sound field, while one button toggles the
''' camera between rotating and dragging. The view combo either applies a preset view or saves or
''' recalls one of five camera memory slots, which are held in shared fields of CamaraDeVideo rather
''' than in this form. Every handler except the two buttons first exits when
''' Config.controles_deshabilitados is True.
''' </summary>
Public Class Contenedor_Dibujador
    Public lienzo As SoundField_dibujador

    Public Sub New()
        ' Llamada necesaria para el Diseñador
        InitializeComponent()
        ' The canvas is built after InitializeComponent because SplitContainer1 must already exist
        ' to serve as its parent. It is parented before docking so that Fill sizes it to Panel2.
        lienzo = New SoundField_dibujador
        lienzo.Parent = Me.SplitContainer1.Panel2
        lienzo.Dock = DockStyle.Fill
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        lienzo.auto_paint = CheckBox1.Checked
        ' The field is recalculated only when auto paint has just been switched on, but the canvas
        ' is repainted in both cases.
        If lienzo.auto_paint Then lienzo.Calcula_campo_sonoro()
        lienzo.Refresh()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Clearing the drawing's lines and repainting happen before variacion_de_dibujo runs, so
        ' that routine sees an empty line count.
        lienzo.project.dibujo.setNumeroDeLineas(0)
        lienzo.Refresh()
        variacion_de_dibujo()
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        lienzo.fase_activada = sender.checked
        ' Recalculation depends on auto_paint, unlike the frequency and bandwidth handlers, which
        ' always recalculate.
        If lienzo.auto_paint Then lienzo.Calcula_campo_sonoro()
        lienzo.Refresh()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Config.controles_deshabilitados = True Then Exit Sub

        Dim fre As Double
        ' The ISO frequency lookup is one-based, so list index 0 asks for entry 1.
        fre = Constantes.get_frecuencia_iso(CInt(ComboBox1.SelectedIndex) + 1)

        lienzo.frecuencia_f1 = fre
        lienzo.Calcula_campo_sonoro()
        lienzo.Refresh()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Config.controles_deshabilitados = True Then Exit Sub

        Dim selected As Integer = sender.SelectedIndex
        Dim ancho As Integer

        If selected = 0 Then
            ancho = Constantes.ANCHO_BANDA_TERCIO_OCTAVA
        ElseIf selected = 1 Then
            ancho = Constantes.ANCHO_BANDA_UNA_OCTAVA
        ElseIf selected = 2 Then
            ancho = Constantes.ANCHO_BANDA_DOS_OCTAVAS
        ElseIf selected = 3 Then
            ancho = Constantes.ANCHO_BANDA_PONDERACION_Z
        End If

        ' Only the selected index is stored on the canvas, not the ancho value chosen above.
        lienzo.ancho_de_banda = selected

        lienzo.Calcula_campo_sonoro()
        lienzo.Refresh()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Any mode other than MODO_NORMAL_ROTACION is treated as the drag state, so the else
        ' branch sets mode 0 and relabels the button.
        If lienzo.camara.getModo = CamaraDeVideo.MODO_NORMAL_ROTACION Then
            lienzo.camara.setModo(CamaraDeVideo.MODO_DRAGGED)
            Button1.Text = "Move"
        Else
            lienzo.camara.setModo(0)
            Button1.Text = "Rotate"
        End If
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If Config.controles_deshabilitados = True Then Exit Sub

        ' Indices 0 to 3 pick preset views, 4 to 8 recall slots 1 to 5, and 9 to 13 save slots 1
        ' to 5. For example, index 6 recalls slot 3 and index 11 saves into slot 3. Any other
        ' index does nothing.
        Dim i As Integer = Me.ComboBox3.SelectedIndex
        Dim aa As punto3d
        Dim uu As punto3d

        ' The camera position and target are copied before branching, so a save records the view
        ' as it was at selection time.
        uu = New punto3d()
        uu.x = lienzo.camara.getUbicacion().x
        uu.y = lienzo.camara.getUbicacion().y
        uu.z = lienzo.camara.getUbicacion().z

        aa = New punto3d()
        aa.x = lienzo.camara.getObjetivo().x
        aa.y = lienzo.camara.getObjetivo().y
        aa.z = lienzo.camara.getObjetivo().z

        If i = 0 Then
            lienzo.viewPlan()
            Exit Sub
        End If
        If i = 1 Then
            lienzo.viewSide()
            Exit Sub
        End If
        If i = 2 Then
            lienzo.viewFront()
            Exit Sub
        End If
        If i = 3 Then
            lienzo.viewdefault()
            Exit Sub
        End If
        If i = 4 Then
            loadMemoriaZoom(1)
            Exit Sub
        End If
        If i = 5 Then
            loadMemoriaZoom(2)
            Exit Sub
        End If
        If i = 6 Then
            loadMemoriaZoom(3)
            Exit Sub
        End If
        If i = 7 Then
            loadMemoriaZoom(4)
            Exit Sub
        End If
        If i = 8 Then
            loadMemoriaZoom(5)
            Exit Sub
        End If
        If i = 9 Then
            saveMemoriaZoom(1, aa, uu)
            Exit Sub
        End If
        If i = 10 Then
            saveMemoriaZoom(2, aa, uu)
            Exit Sub
        End If
        If i = 11 Then
            saveMemoriaZoom(3, aa, uu)
            Exit Sub
        End If
        If i = 12 Then
            saveMemoriaZoom(4, aa, uu)
            Exit Sub
        End If
        If i = 13 Then
            saveMemoriaZoom(5, aa, uu)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' This method is Shared and writes only CamaraDeVideo's shared slot fields. Slots outside 1 to
    ''' 5 are ignored.
    ''' </summary>
    Public Shared Sub saveMemoriaZoom(i As Integer, aa As punto3d, uu As punto3d)
        Dim ubicacion As punto3d = New punto3d()
        Dim apunta As punto3d = New punto3d()

        ' New punto3d objects are filled field by field, so the stored slot shares no instance
        ' with the caller's points.
        ubicacion.x = uu.x
        ubicacion.y = uu.y
        ubicacion.z = uu.z
        apunta.x = aa.x
        apunta.y = aa.y
        apunta.z = aa.z

        If (i = 1) Then
            CamaraDeVideo.ubicacionMemoria1 = ubicacion
            CamaraDeVideo.apuntaMemoria1 = apunta
            Return
        End If
        If (i = 2) Then
            CamaraDeVideo.ubicacionMemoria2 = ubicacion
            CamaraDeVideo.apuntaMemoria2 = apunta
            Return
        End If
        If (i = 3) Then
            CamaraDeVideo.ubicacionMemoria3 = ubicacion
            CamaraDeVideo.apuntaMemoria3 = apunta
            Return
        End If
        If (i = 4) Then
            CamaraDeVideo.ubicacionMemoria4 = ubicacion
            CamaraDeVideo.apuntaMemoria4 = apunta
            Return
        End If
        If (i = 5) Then
            CamaraDeVideo.ubicacionMemoria5 = ubicacion
            CamaraDeVideo.apuntaMemoria5 = apunta
            Return
        End If
    End Sub

    ''' <summary>
    ''' The slot's location and target are read, then handed to CamaraDeVideo before the canvas is
    ''' told to move there.
    ''' </summary>
    Private Sub loadMemoriaZoom(i As Integer)
        Dim ubicacion As punto3d = New punto3d()
        Dim apunta As punto3d = New punto3d()

        If (i = 1) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria1
            apunta = CamaraDeVideo.apuntaMemoria1
        ElseIf (i = 2) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria2
            apunta = CamaraDeVideo.apuntaMemoria2
        ElseIf (i = 3) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria3
            apunta = CamaraDeVideo.apuntaMemoria3
        ElseIf (i = 4) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria4
            apunta = CamaraDeVideo.apuntaMemoria4
        ElseIf (i = 5) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria5
            apunta = CamaraDeVideo.apuntaMemoria5
        End If

        ' A stored location whose x and y are both zero is not applied, whatever its z or target
        ' is.
        If (ubicacion.x = 0 And ubicacion.y = 0) Then
            Return
        End If

        ' The destination has to be set on CamaraDeVideo before IrDondeHayQueIr is called, because
        ' that call receives no points itself.
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(apunta, ubicacion)
        lienzo.IrDondeHayQueIr(20, 1000)
    End Sub
End Class
