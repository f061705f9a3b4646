' Hosts a SoundField_Open_Gl view in the right panel of a split container and connects the
' surrounding controls to it. Each handler writes a setting into the soundfield (auto paint,
' phase, frequency, bandwidth, camera mode, working mode), recalculates the field when needed,
' then repaints. Every checkbox and combo handler returns at once while
' Config.controles_deshabilitados is set, so code can change control values without re-running
' them. Five camera memory slots live in shared fields of CamaraDeVideo; the view combo saves and
' loads them and rebuilds its own item list to show which slots hold a view.
Imports QUARANEX.PanelDibujoOpengl

Public Class Contenedor_openglDEPRECATED

    'El contenedor seran todos los controles y botones que controlarantodo lo relacionado con
    'Soundfields, es el panel que contendra al soundfield.
    Public soundfield As SoundField_Open_Gl

    ''' <summary>
    ''' Builds the soundfield after InitializeComponent, because SplitContainer1 and checkAuto only
    ''' exist once the designer code has run.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.soundfield = New SoundField_Open_Gl
        Me.soundfield.Parent = Me.SplitContainer1.Panel2
        Me.soundfield.Dock = DockStyle.Fill
        ' Hands the auto-paint checkbox to the soundfield.
        Me.soundfield.setControlesContainer(checkAuto)

    End Sub

    'Regresa arriba el soundfield, para poder acceder a los metodos que alberga..
    Function getSoundfield()

        ' The function has no declared return type, so it returns Object and callers must cast it
        ' to SoundField_Open_Gl.
        Return Me.soundfield

    End Function

    ''' <summary>
    ''' Turning auto paint on recalculates the field before the repaint, and turning it off only
    ''' repaints with the field as it stands.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAuto.CheckedChanged
        If Config.controles_deshabilitados Then
            Exit Sub
        End If

        soundfield.auto_paint = checkAuto.Checked
        If soundfield.auto_paint Then
            soundfield.Calcula_campo_sonoro()
        End If
        soundfield.Refresh()
    End Sub

    ''' <summary>
    ''' modo_hd is true only while Refresh runs. Refresh repaints synchronously, so that single
    ''' repaint uses HD mode and later repaints go back to the normal mode.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Calcula el campo sonoro en modo HD
        soundfield.modo_hd = True
        soundfield.Refresh()
        soundfield.modo_hd = False

    End Sub

    ''' <summary>
    ''' Unlike the frequency and bandwidth combos, a phase change only recalculates when auto paint
    ''' is on; otherwise it just repaints.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        If Config.controles_deshabilitados Then
            Exit Sub
        End If

        soundfield.fase_activada = sender.checked
        If soundfield.auto_paint Then
            soundfield.Calcula_campo_sonoro()
        End If
        soundfield.Refresh()

    End Sub

    ''' <summary>
    ''' The combo index is zero-based and get_frecuencia_iso is given the index plus one, so the
    ''' first item asks for entry 1. The field is always recalculated here, whatever auto paint
    ''' says.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Config.controles_deshabilitados Then
            Exit Sub
        End If

        Dim f1 As Double
        f1 = get_frecuencia_iso(ComboBox1.SelectedIndex + 1)
        soundfield.frecuencia_f1 = f1
        soundfield.Calcula_campo_sonoro()
        soundfield.Refresh()
    End Sub

    ''' <summary>
    ''' The selected index is stored directly as the bandwidth value, so the combo's item order must
    ''' match the bandwidth constants, including ANCHO_BANDA_PONDERACION_A and
    ''' ANCHO_BANDA_PONDERACION_Z.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Config.controles_deshabilitados Then
            Exit Sub
        End If

        Dim banda As Integer
        banda = sender.SelectedIndex
        soundfield.ancho_de_banda = banda
        soundfield.Calcula_campo_sonoro()
        ' For either weighting band the frequency combo is disabled; any other band enables it
        ' again.
        If banda = ANCHO_BANDA_PONDERACION_A _
            Or banda = ANCHO_BANDA_PONDERACION_Z Then


            ComboBox1.Enabled = False
        Else

            ComboBox1.Enabled = True
        End If

        soundfield.Refresh()
    End Sub

    ''' <summary>
    ''' Toggles the camera between rotation and drag mode. The button caption is switched together
    ''' with the mode.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If soundfield.camara.getModo = CamaraDeVideo.MODO_NORMAL_ROTACION Then
            soundfield.camara.setModo(CamaraDeVideo.MODO_DRAGGED)
            Button1.Text = "Move"
        Else
            soundfield.camara.setModo(CamaraDeVideo.MODO_NORMAL_ROTACION)
            Button1.Text = "Rotate"
        End If
    End Sub

    ''' <summary>
    ''' Any selection here first drops the soundfield back to normal working mode, clears the mode
    ''' button highlights and, if a special mode was active, releases the parent form's size lock.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        If Config.controles_deshabilitados Then
            Exit Sub
        End If


        If soundfield.getModoDeTrabajo <> SoundField_Open_Gl.MODO_NORMAL Then
            ' Me.Parent is converted to Form, so the container must sit directly on a Form or this
            ' conversion fails at run time.
            Dim formularioPadre As Form = Me.Parent
            formularioPadre.MaximumSize = New Size(3000, 3000)
            formularioPadre.MinimumSize = New Size(200, 200)
        End If
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        resetColoresForegroundModos()

        Dim position As Integer = ComboBox3.SelectedIndex
        Dim number As Integer = ComboBox3.SelectedIndex
        'Necesario para guardar la posicion original
        Dim ubicacion As New punto3d
        ubicacion.x = soundfield.camara.getUbicacion().x
        ubicacion.y = soundfield.camara.getUbicacion().y
        ubicacion.z = soundfield.camara.getUbicacion().z
        Dim apunta As New punto3d
        apunta.x = soundfield.camara.getObjetivo().x
        apunta.y = soundfield.camara.getObjetivo().y
        apunta.z = soundfield.camara.getObjetivo().z

        ' Items 0 to 3 are fixed views, 4 to 8 load slots 1 to 5, and 9 to 13 save the camera pose
        ' copied above into slots 1 to 5.
        If position = 0 Then
            soundfield.viewdefault()
        ElseIf position = 1 Then
            soundfield.viewPlan()
        ElseIf position = 2 Then
            soundfield.viewSide()
        ElseIf position = 3 Then
            soundfield.viewFront()
        ElseIf position = 4 Then

            loadMemoriaZoom(1)
        ElseIf position = 5 Then

            loadMemoriaZoom(2)
        ElseIf position = 6 Then

            loadMemoriaZoom(3)
        ElseIf position = 7 Then

            loadMemoriaZoom(4)
        ElseIf position = 8 Then

            loadMemoriaZoom(5)
        ElseIf position = 9 Then

            saveMemoriaZoom(1, apunta, ubicacion)

        ElseIf position = 10 Then

            saveMemoriaZoom(2, apunta, ubicacion)

        ElseIf position = 11 Then

            saveMemoriaZoom(3, apunta, ubicacion)
        ElseIf position = 12 Then

            saveMemoriaZoom(4, apunta, ubicacion)
        ElseIf position = 13 Then

            saveMemoriaZoom(5, apunta, ubicacion)

        End If

        'Actualiza los items en el combo efect:
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("Default")
        ComboBox3.Items.Add("Plan")
        ComboBox3.Items.Add("Side")
        ComboBox3.Items.Add("Front")
        ' Only indexes 1 to 5 are used, one per memory slot; index 0 is left unused.
        Dim memorial(5) As Double
        ' A slot counts as empty when the x and y of its saved location are both zero, as
        ' loadMemoriaZoom takes it. For example, (0, 0, 3) gives 0, which shows "Not used".
        memorial(1) = Math.Abs(CamaraDeVideo.ubicacionMemoria1.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria1.y)
        memorial(2) = Math.Abs(CamaraDeVideo.ubicacionMemoria2.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria2.y)
        memorial(3) = Math.Abs(CamaraDeVideo.ubicacionMemoria3.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria3.y)
        memorial(4) = Math.Abs(CamaraDeVideo.ubicacionMemoria4.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria4.y)
        memorial(5) = Math.Abs(CamaraDeVideo.ubicacionMemoria5.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria5.y)
        If memorial(1) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 1")
        End If
        If memorial(2) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 2")
        End If
        If memorial(3) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 3")
        End If
        If memorial(4) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 4")
        End If
        If memorial(5) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 5")
        End If
        ComboBox3.Items.Add("Save 1")
        ComboBox3.Items.Add("Save 2")
        ComboBox3.Items.Add("Save 3")
        ComboBox3.Items.Add("Save 4")
        ComboBox3.Items.Add("Save 5")
        ' The guard flag is raised so that setting SelectedIndex below does not run this handler
        ' again.
        Config.controles_deshabilitados = True
        ' After a save the selection moves to the matching load entry: Save 2 is index 10, and 10
        ' - 5 = 5 is "Load 2". Loads and views keep their own index.
        If number > 8 Then
            ComboBox3.SelectedIndex = number - 5
        Else
            ComboBox3.SelectedIndex = number
        End If
        Config.controles_deshabilitados = False

    End Sub
    ''' <summary>
    ''' Copies both points field by field into new punto3d objects and stores them in the shared
    ''' slot i of CamaraDeVideo. The slots are shared, so every container sees the same five
    ''' memories, and an i outside 1 to 5 stores nothing.
    ''' </summary>
    Public Shared Sub saveMemoriaZoom(ByVal i As Integer, ByVal aa As punto3d, ByVal uu As punto3d)

        Dim ubicacion As New punto3d
        Dim apunta As New punto3d

        ubicacion.x = uu.x
        ubicacion.y = uu.y
        ubicacion.z = uu.z
        apunta.x = aa.x
        apunta.y = aa.y
        apunta.z = aa.z

        If i = 1 Then
            CamaraDeVideo.ubicacionMemoria1 = ubicacion
            CamaraDeVideo.apuntaMemoria1 = apunta

        ElseIf i = 2 Then
            CamaraDeVideo.ubicacionMemoria2 = ubicacion
            CamaraDeVideo.apuntaMemoria2 = apunta

        ElseIf i = 3 Then
            CamaraDeVideo.ubicacionMemoria3 = ubicacion
            CamaraDeVideo.apuntaMemoria3 = apunta

        ElseIf i = 4 Then
            CamaraDeVideo.ubicacionMemoria4 = ubicacion
            CamaraDeVideo.apuntaMemoria4 = apunta

        ElseIf i = 5 Then
            CamaraDeVideo.ubicacionMemoria5 = ubicacion
            CamaraDeVideo.apuntaMemoria5 = apunta

        End If

    End Sub

    ''' <summary>
    ''' Reads slot i from the shared CamaraDeVideo fields and sends the camera there.
    ''' </summary>
    Private Sub loadMemoriaZoom(ByVal i As Integer)

        Dim ubicacion As New punto3d
        Dim apunta As New punto3d

        If i = 1 Then
            ubicacion = CamaraDeVideo.ubicacionMemoria1
            apunta = CamaraDeVideo.apuntaMemoria1

        ElseIf i = 2 Then
            ubicacion = CamaraDeVideo.ubicacionMemoria2
            apunta = CamaraDeVideo.apuntaMemoria2
        ElseIf i = 3 Then
            ubicacion = CamaraDeVideo.ubicacionMemoria3
            apunta = CamaraDeVideo.apuntaMemoria3
        ElseIf i = 4 Then
            ubicacion = CamaraDeVideo.ubicacionMemoria4
            apunta = CamaraDeVideo.apuntaMemoria4
        ElseIf i = 5 Then
            ubicacion = CamaraDeVideo.ubicacionMemoria5
            apunta = CamaraDeVideo.apuntaMemoria5
        End If

        ' A slot whose saved location has x and y both zero counts as empty, and the camera is
        ' left where it is.
        If ubicacion.x = 0 And ubicacion.y = 0 Then

            Exit Sub
        End If
        'Modifica la ubicacion del soundfield, apuntando a 
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(apunta, ubicacion)
        ' The target and location are set on CamaraDeVideo first, and only then does the
        ' soundfield start the move.
        soundfield.IrDondeHayQueIr(20, 1000)

    End Sub
    ''' <summary>
    ''' Clears the highlight on all three mode buttons. Callers run it before setting a new mode, so
    ''' at most one button stays highlighted.
    ''' </summary>
    Private Sub resetColoresForegroundModos()
        ButtonModoAudiencias.ForeColor = colorForegroundNormal
        jButtonModoMidiendo.ForeColor = colorForegroundNormal
        jButtonModoPunto.ForeColor = colorForegroundNormal
    End Sub
    ''' <summary>
    ''' Clicking the button of the active mode returns to normal mode and restores the 200 to 3000
    ''' size limits; otherwise it enters audience mode and pins the form's minimum and maximum to
    ''' its current size.
    ''' </summary>
    Private Sub ButtonModoAudiencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModoAudiencias.Click

        resetColoresForegroundModos()

        If soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_AUDIENCIA Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
            ButtonModoAudiencias.ForeColor = colorForegroundNormal
            Dim formularioPadre As Form

            formularioPadre = Me.Parent

            Dim tammin As New Size(200, 200)
            Dim tammax As New Size(3000, 3000)
            'Restauramos el tamaño a normal
            formularioPadre.MaximumSize = tammax
            formularioPadre.MinimumSize = tammin

        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_AUDIENCIA)
            ButtonModoAudiencias.ForeColor = colorForegroundSeleccionado
            'Cambia el tamano de la ventana para que no se muestre el selector de color de unirse 
            Dim formularioPadre As Form

            formularioPadre = Me.Parent

            formularioPadre.MaximumSize = formularioPadre.Size
            formularioPadre.MinimumSize = formularioPadre.Size

        End If

    End Sub

    ''' <summary>
    ''' Same toggle as the audience button, for the measuring mode.
    ''' </summary>
    Private Sub jButtonModoMidiendo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jButtonModoMidiendo.Click

        resetColoresForegroundModos()
        If soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_MIDIENDO Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
            Dim formularioPadre As Form

            formularioPadre = Me.Parent

            Dim tammin As New Size(200, 200)
            Dim tammax As New Size(3000, 3000)
            'Restauramos el tamaño a normal
            formularioPadre.MaximumSize = tammax
            formularioPadre.MinimumSize = tammin

        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_MIDIENDO)
            jButtonModoMidiendo.ForeColor = colorForegroundSeleccionado
            'Cambia el tamano de la ventana para que no se muestre el selector de color de unirse 
            Dim formularioPadre As Form

            formularioPadre = Me.Parent

            formularioPadre.MaximumSize = formularioPadre.Size
            formularioPadre.MinimumSize = formularioPadre.Size
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for floor-point selection mode, and this one also repaints the soundfield
    ''' afterwards.
    ''' </summary>
    Private Sub jButtonPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jButtonModoPunto.Click
        resetColoresForegroundModos()

        If soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
            Dim formularioPadre As Form

            formularioPadre = Me.Parent

            Dim tammin As New Size(200, 200)
            Dim tammax As New Size(3000, 3000)
            'Restauramos el tamaño a normal
            formularioPadre.MaximumSize = tammax
            formularioPadre.MinimumSize = tammin

        Else

            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO)
            jButtonModoPunto.ForeColor = colorForegroundSeleccionado
            'Cambia el tamano de la ventana para que no se muestre el selector de color de unirse 
            Dim formularioPadre As Form

            formularioPadre = Me.Parent

            formularioPadre.MaximumSize = formularioPadre.Size
            formularioPadre.MinimumSize = formularioPadre.Size
        End If
        soundfield.Refresh()

    End Sub


    ''' <summary>
    ''' Captures the current OpenGL frame and offers to save it as BMP. The bitmap is disposed
    ''' whether the user saves or cancels.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim bm As Bitmap = soundfield.capturaOpenGl()
        Dim dialog As New SaveFileDialog()

        dialog.Filter = "BMP file |*.bmp"
        dialog.Title = "Save an image"
        dialog.FileName = ""
        dialog.RestoreDirectory = True

        If dialog.ShowDialog() = DialogResult.OK Then
            bm.Save(dialog.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
        End If
        bm.Dispose()
        dialog.Dispose()


    End Sub

    ''' <summary>
    ''' The captured frame is disposed right after recibeImagen returns, so datosReporte can use
    ''' that bitmap only during the call.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click


        Dim g As System.Drawing.Graphics = Me.soundfield.CreateGraphics
        Dim bm As Bitmap = soundfield.capturaOpenGl()
        datosReporte.recibeImagen(bm)
        bm.Dispose()
        g.Dispose()

    End Sub

    Private Sub menuContextual_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles menuContextual.Opening

        MsgBox("shit")
    End Sub
End Class
