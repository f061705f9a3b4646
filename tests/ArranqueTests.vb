''' <summary>
''' Runs on the UI thread through EnUI. It checks that the main window and acceso share one project,
''' that line array 1's first box is OLA2600, and where the 3D container and speaker panel are
''' parented.
''' </summary>
Public Class ArranqueTests
    <Fact>
    Public Sub LaVentanaPrincipalCargaElProyectoLaVista3dYLosPaneles()
        EnUI(Sub()
                 Dim f = Programa.principal
                 Assert.Same(f.project, acceso.project)
                 Assert.Equal("OLA2600", f.project.lineArray(1).caja(1).modelo.getName())
                 Assert.NotNull(f.contenedorOpenGlInicial)
                 Assert.Same(f.SplitContainer2.Panel1, f.contenedorOpenGlInicial.Parent)
                 Assert.NotNull(Controles.controlSpeakers)
                 Assert.Same(f.Speakers_tab, Controles.controlSpeakers.Parent)
                 Assert.Equal(Models.speakerModel(1).getName(), "OLA2600")
             End Sub)
    End Sub
End Class
