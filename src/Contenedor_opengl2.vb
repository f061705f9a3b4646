''' <summary>
''' A user control that places the SPL colour bar and the OpenGL sound-field view side by side in a
''' split container, and routes its buttons, combo boxes and context menu into that view. The
''' constructor builds both child controls, docks them and hands the bar to Manejador before the
''' first bar update. Most handlers return at once while the shared flag controles_deshabilitados is
''' set, so code can change a control's value without running that control's handler. Handlers that
''' change an analysis setting call Calcula_campo_sonoro before Refresh, so the redraw shows the new
''' values. The view combo applies a camera preset or loads or saves one of five shared camera
''' memories, then rebuilds its own item list.
''' </summary>
Public Class Contenedor_opengl2
    ''' <summary>
    ''' Created in the constructor; every handler and getSoundfield in this control work on this
    ''' instance.
    ''' </summary>
    Public soundfield As SoundField_Open_Gl
    Public barra As BarraSpl


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        soundfield = New SoundField_Open_Gl
        ' Gives the view the move/rotate button; clicks on Button1 reach the view through
        ' toggleMoveRotateCamera below.
        soundfield.botonMoveRotate = Button1
        ' The parent is set before Dock, so Fill sizes the view to Panel2 of the inner splitter.
        soundfield.Parent = Me.SplitContainer2.Panel2
        soundfield.Dock = DockStyle.Fill
        ' The view gets the auto-paint checkbox, the same control whose handler below sets
        ' auto_paint.
        soundfield.setControlesContainer(checkAuto)


        barra = New BarraSpl
        ' The bar is registered with Manejador before it is painted, and variacion_en_BARRA_spl is
        ' called only after the bar is parented, docked and painted.
        Manejador.recibe_barra_spl(barra)
        barra.Top = 0
        barra.Left = 0
        barra.Parent = Me.SplitContainer2.Panel1
        barra.Dock = DockStyle.Fill
        barra.PintaBarraSpl()
        Manejador.variacion_en_BARRA_spl()
        ' Right-clicking the view opens menuStripDeOpenGl, whose items call the mode toggles
        ' further down.
        soundfield.ContextMenuStrip = menuStripDeOpenGl
    End Sub
    ''' <summary>
    ''' The return type is Object, so callers must cast it to SoundField_Open_Gl or use late
    ''' binding.
    ''' </summary>
    Public Function getSoundfield() As Object
        Return soundfield
    End Function
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAuto.CheckedChanged
        If controles_deshabilitados Then
            Exit Sub
        End If
        ' Turning auto-paint on recomputes the field at once, so the refresh does not show stale
        ' values. Turning it off only redraws.
        soundfield.auto_paint = Me.checkAuto.Checked
        If soundfield.auto_paint Then
            soundfield.Calcula_campo_sonoro()
        End If
        soundfield.Refresh()
    End Sub

    ''' <summary>
    ''' HD mode is on for a single Refresh only. Control.Refresh paints synchronously, so the flag
    ''' covers exactly that paint and is cleared straight after.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        soundfield.modo_hd = True
        soundfield.Refresh()
        soundfield.modo_hd = False
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If controles_deshabilitados Then
            Exit Sub
        End If
        ' The value is read late-bound from sender, which here is always CheckBox2 because of the
        ' Handles clause.
        soundfield.fase_activada = sender.checked

        If soundfield.auto_paint Then
            soundfield.Calcula_campo_sonoro()
        End If
        soundfield.Refresh()

        '-----------------------------------
        controlSideView.dibujaElMundo()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If controles_deshabilitados Then
            Exit Sub
        End If
        Dim f As Double
        Dim i As Integer

        i = Me.ComboBox1.SelectedIndex
        ' The list index is zero-based and one is added before the lookup: the first item, index
        ' 0, passes 1 to get_frecuencia_iso.
        f = get_frecuencia_iso(i + 1)

        soundfield.frecuencia_f1 = f
        ' Unlike the checkbox handlers, this recomputes whatever the auto_paint setting is.
        soundfield.Calcula_campo_sonoro()
        soundfield.Refresh()

        '-----------------------------------
        controlSideView.frecuenciaParaGenerar = f
        controlSideView.dibujaElMundo()

    End Sub
    '-----------------------------------------------------
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If controles_deshabilitados Then
            Exit Sub
        End If
        Dim f As Integer
        ' The list index is stored as the bandwidth code itself, so the item order in ComboBox2
        ' must match the ANCHO_BANDA_ constants.
        f = sender.SelectedIndex
        soundfield.ancho_de_banda = f

        soundfield.Calcula_campo_sonoro()
        ' With A or Z weighting the frequency list has no use, so it is hidden and the bar
        ' switches to absolute levels. Any other bandwidth shows the list and uses relative
        ' levels.
        If f = ANCHO_BANDA_PONDERACION_A Or f = ANCHO_BANDA_PONDERACION_Z Then
            ComboBox1.Visible = False
            barra.modo = BarraSpl.MODO_ABSOLUTO
        Else
            ComboBox1.Visible = True
            barra.modo = BarraSpl.MODO_RELATIVO

        End If
        ' Called after barra.modo is set, so the bar update sees the new mode.
        variacion_en_BARRA_spl()
        soundfield.Refresh()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        soundfield.toggleMoveRotateCamera()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        If controles_deshabilitados Then
            Exit Sub
        End If
        ' Any choice in the view combo first returns the view to normal working mode.
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

        Dim f As Integer
        ' The chosen index is kept because Items.Clear below discards the selection, and j is used
        ' to reselect an entry afterwards.
        Dim j As Integer
        f = ComboBox3.SelectedIndex
        j = ComboBox3.SelectedIndex
        ' The camera's current location and target are copied field by field into new points,
        ' which the save branches store.
        Dim up_punto As New punto3d
        up_punto.x = soundfield.camara.getUbicacion.x
        up_punto.y = soundfield.camara.getUbicacion.y
        up_punto.z = soundfield.camara.getUbicacion.z

        Dim dw_punto As New punto3d
        dw_punto.x = soundfield.camara.getObjetivo.x
        dw_punto.y = soundfield.camara.getObjetivo.y
        dw_punto.z = soundfield.camara.getObjetivo.z

        ' Index layout: 0 to 3 are camera presets, 4 to 8 load memories 1 to 5, and 9 to 13 save
        ' memories 1 to 5.
        If f = 0 Then
            soundfield.viewdefault()
        ElseIf f = 1 Then
            soundfield.viewPlan()
        ElseIf f = 2 Then
            soundfield.viewSide()

        ElseIf f = 3 Then
            soundfield.viewFront()

        ElseIf f = 4 Then

            loadMemoriaZoom(1)
        ElseIf f = 5 Then

            loadMemoriaZoom(2)
        ElseIf f = 6 Then

            loadMemoriaZoom(3)
        ElseIf f = 7 Then

            loadMemoriaZoom(4)
        ElseIf f = 8 Then

            loadMemoriaZoom(5)
        ElseIf f = 9 Then

            ' saveMemoriaZoom takes the target first and the location second.
            saveMemoriaZoom(1, dw_punto, up_punto)
        ElseIf f = 10 Then

            saveMemoriaZoom(2, dw_punto, up_punto)
        ElseIf f = 11 Then

            saveMemoriaZoom(3, dw_punto, up_punto)
        ElseIf f = 12 Then

            saveMemoriaZoom(4, dw_punto, up_punto)
        ElseIf f = 13 Then

            saveMemoriaZoom(5, dw_punto, up_punto)
        End If

        ' The list is rebuilt so each load entry shows whether its memory holds a view.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("Default")
        ComboBox3.Items.Add("Plan")
        ComboBox3.Items.Add("Side")
        ComboBox3.Items.Add("Front")
        Dim v() As Double
        ' ReDim v(5) makes indexes 0 to 5. Index 0 is left unused so each index matches its slot
        ' number.
        ReDim v(5)

        ' A slot counts as empty when the x and y of its saved location are both zero. For example, a
        ' location of (0, 0, 3) gives 0, so the slot is shown as "Not used".
        v(1) = Math.Abs(ubicacionMemoria1.x) + Math.Abs(ubicacionMemoria1.y)
        v(2) = Math.Abs(ubicacionMemoria2.x) + Math.Abs(ubicacionMemoria2.y)
        v(3) = Math.Abs(ubicacionMemoria3.x) + Math.Abs(ubicacionMemoria3.y)
        v(4) = Math.Abs(ubicacionMemoria4.x) + Math.Abs(ubicacionMemoria4.y)
        v(5) = Math.Abs(ubicacionMemoria5.x) + Math.Abs(ubicacionMemoria5.y)


        ' An empty slot still adds an entry, so indexes 4 to 8 keep their fixed slot order.
        If v(1) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 1")
        End If

        If v(2) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 2")
        End If

        If v(3) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 3")
        End If

        If v(4) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 4")
        End If

        If v(5) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 5")
        End If

        ' The save entries are always listed, whatever the slots hold.
        ComboBox3.Items.Add("Save 1")
        ComboBox3.Items.Add("Save 2")
        ComboBox3.Items.Add("Save 3")
        ComboBox3.Items.Add("Save 4")
        ComboBox3.Items.Add("Save 5")

        ' The flag is raised while SelectedIndex is assigned, so the assignment does not rerun
        ' this handler's action.
        controles_deshabilitados = True
        ' After a save, the matching load entry is selected: "Save 2" at index 10 gives 10 - 5 =
        ' 5, which is "Load 2". After a preset or a load, the same index is selected again.
        If j > 8 Then
            ComboBox3.SelectedIndex = j - 5
        Else
            ComboBox3.SelectedIndex = j
        End If

        controles_deshabilitados = False
    End Sub
    ''' <summary>
    ''' Shared, so it needs no instance and writes straight to the module-level memory points. Both
    ''' points are copied into new objects, so later changes to the arguments do not change the
    ''' stored slot. A slot number outside 1 to 5 stores nothing.
    ''' </summary>
    Public Shared Sub saveMemoriaZoom(ByVal i As Integer, ByVal aa As punto3d, ByVal uu As punto3d)
        Dim mi_ubicacion As New punto3d
        Dim mi_objetivo As New punto3d
        mi_ubicacion.x = uu.x
        mi_ubicacion.y = uu.y
        mi_ubicacion.z = uu.z

        mi_objetivo.x = aa.x
        mi_objetivo.y = aa.y
        mi_objetivo.z = aa.z
        If i = 1 Then
            ubicacionMemoria1 = mi_ubicacion
            apuntaMemoria1 = mi_objetivo
        ElseIf i = 2 Then
            ubicacionMemoria2 = mi_ubicacion
            apuntaMemoria2 = mi_objetivo
        ElseIf i = 3 Then
            ubicacionMemoria3 = mi_ubicacion
            apuntaMemoria3 = mi_objetivo
        ElseIf i = 4 Then
            ubicacionMemoria4 = mi_ubicacion
            apuntaMemoria4 = mi_objetivo
        ElseIf i = 5 Then
            ubicacionMemoria5 = mi_ubicacion
            apuntaMemoria5 = mi_objetivo

        End If


    End Sub
    ''' <summary>
    ''' Reads a slot and moves the camera there. The empty-slot test, zero x and y in the location,
    ''' is the same one the list rebuild uses.
    ''' </summary>
    Private Sub loadMemoriaZoom(ByVal i As Integer)
        Dim mi_ubicacion As New punto3d
        Dim mi_objetivo As New punto3d
        If i = 1 Then
            mi_ubicacion = ubicacionMemoria1
            mi_objetivo = apuntaMemoria1
        ElseIf i = 2 Then
            mi_ubicacion = ubicacionMemoria2
            mi_objetivo = apuntaMemoria2
        ElseIf i = 3 Then
            mi_ubicacion = ubicacionMemoria3
            mi_objetivo = apuntaMemoria3
        ElseIf i = 4 Then
            mi_ubicacion = ubicacionMemoria4
            mi_objetivo = apuntaMemoria4
        ElseIf i = 5 Then
            mi_ubicacion = ubicacionMemoria5
            mi_objetivo = apuntaMemoria5
        End If
        ' An empty slot leaves the camera where it is.
        If mi_ubicacion.x = 0 And mi_ubicacion.y = 0 Then
            Exit Sub
        End If

        ' The target and location must be set before IrDondeHayQueIr, which moves the camera
        ' towards them.
        setApunta_y_Ubicacion_a_la_que_hay_que_ir(mi_objetivo, mi_ubicacion)
        soundfield.IrDondeHayQueIr(20, 1000)
        Exit Sub

    End Sub
    ''' <summary>
    ''' Toggle: choosing the active mode again returns to normal mode, and any other mode switches
    ''' to rectangle selection. variacion_en_sistema then runs in both cases.
    ''' </summary>
    Private Sub irA_MODO_SELECCIONA_MULTIPLES_SPEAKER()

        If soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_RECTANGULO_SELECCIONADOR Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_RECTANGULO_SELECCIONADOR)
        End If

        variacion_en_sistema()
    End Sub
    ''' <summary>
    ''' Same toggle pattern as above, for the audience-area mode.
    ''' </summary>
    Private Sub irA_MODO_AUDIENCIAS()

        If soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_AUDIENCIA Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

            Dim central As New Size
            central.Height = 200
            central.Width = 200

            Dim grande As New Size
            grande.Height = 3000
            grande.Width = 3000

        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_AUDIENCIA)
        End If

        variacion_en_sistema()


    End Sub
    Private Sub jButtonModoMidiendo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Unlike the other toggles, measuring mode only refreshes the view and does not call
    ''' variacion_en_sistema.
    ''' </summary>
    Private Sub irA_MODO_MIDIENDO()

        If soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_MIDIENDO Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

            Dim central As New Size
            central.Height = 200
            central.Width = 200

            Dim grande As New Size
            grande.Height = 3000
            grande.Width = 3000

            soundfield.Refresh()

        Else


            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_MIDIENDO)
            soundfield.Refresh()
        End If
    End Sub
    Private Sub jButtonPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Toggle for picking a point on the floor, followed by a direct refresh.
    ''' </summary>
    Private Sub irA_MODO_PUNTO_EN_PISO()

        If soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

            Dim central As New Size
            central.Height = 200
            central.Width = 200

            Dim grande As New Size
            grande.Height = 3000
            grande.Width = 3000

        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO)
        End If
        soundfield.Refresh()


    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim theImage As Bitmap
        ' The capture covers the bar and the view together. See capturaOpenGl.
        theImage = capturaOpenGl()

        Dim saveImage As New SaveFileDialog
        saveImage.Filter = "BMP file |*.bmp"
        saveImage.Title = "Save an image"


        saveImage.FileName = ""
        saveImage.RestoreDirectory = True
        If saveImage.ShowDialog() = Windows.Forms.DialogResult.OK Then
            theImage.Save(saveImage.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
        End If
        ' The bitmap is disposed whether or not the dialog was confirmed.
        theImage.Dispose()

    End Sub
    ''' <summary>
    ''' Builds a bitmap as wide as the bar plus the view and as tall as the view, and fills it with
    ''' screen pixels from the bar's on-screen position. CopyFromScreen reads the screen, so any
    ''' window covering the control appears in the image. The caller owns the returned bitmap and
    ''' disposes it.
    ''' </summary>
    Public Function capturaOpenGl()

        Dim miTamano As Size
        Dim miPunto As Point

        miTamano = New Size(barra.Width + soundfield.Width, soundfield.Height)
        miPunto = Me.PointToScreen(barra.Location)
        miPunto = barra.PointToScreen(barra.Location)
        Dim myBitMap As New Bitmap(miTamano.Width, miTamano.Height)

        Dim myGraphic As Graphics = Graphics.FromImage(myBitMap)

        myGraphic.CopyFromScreen(miPunto.X, miPunto.Y, 0, 0, miTamano)
        myGraphic.Dispose()

        Return myBitMap
    End Function
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botonReport.Click
        Dim theImage As Bitmap
        theImage = capturaOpenGl()

        datosReporte.recibeImagen(theImage)
        theImage.Dispose()
    End Sub

    Private Sub SHITToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SHITToolStripMenuItem.Click
        ' Moves the project origin to the stored point pMemoria, then refreshes the system and the
        ' controls to match.
        project.moveOriginTo(pMemoria.x, pMemoria.y, pMemoria.z)
        variacion_en_sistema()
        actualiza_controles()

    End Sub
    ''' <summary>
    ''' Toggle between speaker selection and normal mode, followed by a system update.
    ''' </summary>
    Private Sub irA_MODO_SELECCIONA_SPEAKER()
        If Me.soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_SELECCIONA_SPEAKER Then
            Me.soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

            Dim central As New Size
            central.Height = 200
            central.Width = 200

            Dim grande As New Size
            grande.Height = 3000
            grande.Width = 3000

        Else
            Me.soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_SPEAKER)

        End If
        variacion_en_sistema()


    End Sub
    ''' <summary>
    ''' Entering balloon mode forces auto-paint on. The checkbox changes under the flag, so its
    ''' handler is skipped and auto_paint is set directly instead.
    ''' </summary>
    Private Sub irA_MODO_BALLOON()

        If Me.soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_ESFERA Then
            Me.soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)


        Else
            controles_deshabilitados = True
            checkAuto.Checked = True
            soundfield.auto_paint = True

            controles_deshabilitados = False

            Me.soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_ESFERA)


        End If
        variacion_en_sistema()


    End Sub
    Private Sub CoverageTheMovieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoverageTheMovieToolStripMenuItem.Click

        soundfield.coverageTheMovie()

    End Sub

    ''' <summary>
    ''' Leaving shadow mode recomputes the field before normal mode resumes, so the normal view does
    ''' not show stale levels.
    ''' </summary>
    Private Sub irA_MODO_SOMBRAS()

        If soundfield.getModoDeTrabajo = SoundField_Open_Gl.MODO_SOMBRAS Then

            soundfield.Calcula_campo_sonoro()
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

        Else


            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SOMBRAS)

        End If

        variacion_en_sistema()
    End Sub
    ''' <summary>
    ''' Always recomputes, then returns to normal mode whatever mode was active.
    ''' </summary>
    Private Sub irA_MODO_NORMAL()


        soundfield.Calcula_campo_sonoro()
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)


        variacion_en_sistema()

    End Sub
    Private Sub CopyViewSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("error")
    End Sub

    Private Sub PasteViewSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("error")

    End Sub
    Private Sub PROOFOFCONCEPTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        soundfield.crazySpeaker()


    End Sub
    Private Sub irA_MODO_SELECCIONA_PUNTO_EN_WIREFRAME()
        ' Not a toggle: it always enters wireframe point selection and redraws.
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_WIREFRAME)
        soundfield.Refresh()
    End Sub
    Private Sub ModeFineSpeakerPlacementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    '---------------------------
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        irA_MODO_NORMAL()
    End Sub
    Private Sub SelectSpeakerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectSpeakerToolStripMenuItem1.Click
        irA_MODO_SELECCIONA_SPEAKER()
    End Sub
    Private Sub CreateAudienceAreaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateAudienceAreaToolStripMenuItem.Click
        irA_MODO_AUDIENCIAS()
    End Sub
    Private Sub MeasureDistanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeasureDistanceToolStripMenuItem.Click
        irA_MODO_MIDIENDO()
    End Sub
    Private Sub FineSpeakerPlacementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FineSpeakerPlacementToolStripMenuItem.Click
        ' Fine placement opens a dialog instead of switching the view's mode.
        haceAparecerDialogo_modo_ajuste()
    End Sub

    Private Sub SelectPointOnTheFloorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPointOnTheFloorToolStripMenuItem.Click
        irA_MODO_PUNTO_EN_PISO()
    End Sub
    Private Sub BalloonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalloonToolStripMenuItem.Click
        irA_MODO_BALLOON()
    End Sub
    '---------------------------
    Private Sub ProbeOnMicsToogleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProbeOnMicsToogleToolStripMenuItem.Click
        soundfield.toggleProbeOnMics()

    End Sub

    Private Sub ProbeOnAudiencesToggleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProbeOnAudiencesToggleToolStripMenuItem.Click
        soundfield.toggleProbeOnAudiencias()

    End Sub

    Private Sub SelectPointOnWireframeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPointOnWireframeToolStripMenuItem.Click
        ' This menu item calls the view's own audience point toggle, not
        ' irA_MODO_SELECCIONA_PUNTO_EN_WIREFRAME.
        soundfield.toggleModoSelectPointAudiencias()
    End Sub
    Private Sub SelectMultipleSpeakersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectMultipleSpeakersToolStripMenuItem.Click
        irA_MODO_SELECCIONA_MULTIPLES_SPEAKER()
    End Sub


    ''' <summary>
    ''' Certain words typed into the view combo open extra tools. Other text is ignored.
    ''' </summary>
    Private Sub ComboBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.TextChanged

        Dim s As String
        s = Me.ComboBox3.Text


        If s = "corrector" Then
            ' Setting the bandwidth index runs ComboBox2's handler, which recomputes the field
            ' with code 0 before the rectifier opens.
            ComboBox2.SelectedIndex = 0
            Rectificador_de_sistema.Visible = True
            Rectificador_de_sistema.inicializar()
            Exit Sub

        End If
        If s = "corregir" Then
            ' The flag is raised while the import window is shown, so handlers triggered meanwhile
            ' return early.
            controles_deshabilitados = True
            tefImport.Visible = True
            tefImport.TopMost = True
            controles_deshabilitados = False
            Exit Sub

        End If

        If s = "util" Then
            UTILITARIO.Visible = True
            Exit Sub

        End If

        If s = "colores" Then
            Dialogo_Colores_de_fondo.Visible = True
            Exit Sub

        End If


    End Sub

    Private Sub Button4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        crearControlDeTodasLasAudiencias()

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        crea_new_frequency_response()
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        creaControlDeTodosLosMics()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        crea_controles_para_Speakers()
    End Sub

End Class
