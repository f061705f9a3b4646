''' <summary>
''' Handlers of the main menu items that had none.
''' </summary>
Partial Public Class direct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads numeroDeLineArrays only after crearNuevoLineArray has run, so the entry shown is the
    ''' one at the last index at that point.
    ''' </summary>
    Private Sub NewLineArrayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewLineArrayToolStripMenuItem.Click
        project.crearNuevoLineArray()
        muestraLineArray(project.lineArray(project.numeroDeLineArrays))
    End Sub

    ''' <summary>
    ''' Removes the line array that the panel shows; the project keeps at least one.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' With one line array or fewer nothing is removed, so the panel and side view always have
        ' an array to show.
        If project.numeroDeLineArrays <= 1 Then Exit Sub
        ' Array.IndexOf compares by reference, so n is the slot of the very instance the panel
        ' holds, not of an equal one.
        Dim n As Integer = Array.IndexOf(project.lineArray, Controles.c_linearray_inicial.lineArray)
        project.borrarLineArray(n)
        ' Math.Min keeps the index inside the new count: with three arrays, removing n = 3 leaves
        ' a count of 2, so index 2 is shown; removing n = 1 shows whatever is now at index 1.
        muestraLineArray(project.lineArray(Math.Min(n, project.numeroDeLineArrays)))
    End Sub

    ''' <summary>
    ''' The panel and the side view receive the same Line_array instance, and each is refreshed
    ''' before Manejador.variacion_en_sistema runs for the whole system.
    ''' </summary>
    Private Sub muestraLineArray(l As Line_array)
        Controles.c_linearray_inicial.setLineArray(l)
        Controles.c_linearray_inicial.actualizarControles()
        Controles.controlSideView.lineArrayExterno = l
        Controles.controlSideView.dibujaElMundo()
        Manejador.variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' The same window as the 3D view's "Freq R": titled, and redrawn by Manejador when the
    ''' project changes.
    ''' </summary>
    Private Sub FrequencyResponseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FrequencyResponseToolStripMenuItem.Click
        crea_new_frequency_response()
    End Sub

    Private Sub ProjectAndReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProjectAndReportToolStripMenuItem.Click
        ' The dialog is handed the current project on every opening, before actualizar fills it
        ' and Show displays it.
        Dialogo_Project.inicializar(project)
        Dialogo_Project.actualizar()
        Dialogo_Project.Show()
    End Sub

    Private Sub WireframeEditorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WireframeEditorToolStripMenuItem.Click
        ' Building the form sets its spinners, whose handlers must not run yet.
        Config.controles_deshabilitados = True
        dialogo_ModificadorDeWireframe.project = project
        Config.controles_deshabilitados = False
        ' These calls come after the flag is cleared, so the control handlers run here with the
        ' project already set.
        dialogo_ModificadorDeWireframe.setProyecto()
        dialogo_ModificadorDeWireframe.actualizarControles()
        dialogo_ModificadorDeWireframe.Show()
    End Sub

    Private Sub XToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XToolStripMenuItem.Click
        ' Manejador.texturaReemplazada is called before the general system variation, once the
        ' soundfield has run its texture file prompt.
        contenedorOpenGlInicial.soundfield.lanzaOpenFile_textura()
        Manejador.texturaReemplazada()
        Manejador.variacion_en_sistema()
    End Sub

    Private Sub TextureEditorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextureEditorToolStripMenuItem.Click
        ' The flag is set around the assignment for the same reason as in the wireframe editor.
        Config.controles_deshabilitados = True
        dialogo_Image_Editor.textura = project.textura
        Config.controles_deshabilitados = False
        dialogo_Image_Editor.inicializar()
        dialogo_Image_Editor.actualizarControles()
        dialogo_Image_Editor.Show()
    End Sub

    Private Sub SPLColorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SPLColorsToolStripMenuItem.Click
        ' Each of these dialogs refreshes its controls from the current state before it is shown,
        ' on every use of the menu.
        Dialogo_BarraSPL.actualizarControles()
        Dialogo_BarraSPL.Show()
    End Sub

    Private Sub PreferencesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreferencesToolStripMenuItem.Click
        Dialogo_preferencias.actualizarControles()
        Dialogo_preferencias.Show()
    End Sub

    Private Sub AirAttenuationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AirAttenuationToolStripMenuItem.Click
        Dialogo_atenuacionAire.actualizarControles()
        Dialogo_atenuacionAire.Show()
    End Sub

    Private Sub ProbesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProbesToolStripMenuItem.Click
        Dialogo_probes.actualizarControles()
        Dialogo_probes.Show()
    End Sub

    Private Sub ShortcutsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShortcutsToolStripMenuItem.Click
        Dialogo_shortcuts.Show()
    End Sub

    Private Sub direct_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing goes ahead only when confirmQuit returns True; otherwise e.Cancel keeps the
        ' window open.
        If Not confirmQuit() Then e.Cancel = True
    End Sub
End Class
