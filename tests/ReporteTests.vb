''' <summary>
''' The PDF report as Export Pdf writes it: _EscribePDF is what manejadorGuardaReport calls after
''' its (modal) save dialog. The text is read back from the pages' content streams.
''' </summary>
Public Class ReporteTests
    ''' <summary>
    ''' Every report goes to the same file, as when the user exports again over the last one, so a
    ''' file left open by one export makes the next one fail.
    ''' </summary>
    Private Shared Function escribeYLee(r As ReportGenerator, Optional paginas As Integer = 0) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "reporte_test.pdf")
        GetType(ReportGenerator).GetMethod("_EscribePDF", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(r, {path})
        Dim lector As New iTextSharp.text.pdf.PdfReader(IO.File.ReadAllBytes(path))
        Dim texto As New Text.StringBuilder
        For pagina = 1 To If(paginas > 0, paginas, lector.NumberOfPages)
            texto.Append(Text.Encoding.ASCII.GetString(lector.GetPageContent(pagina)))
        Next
        Return texto.ToString()
    End Function

    <Fact>
    Public Sub ElReporteLlevaElProyectoLosSpeakersYLasImagenesConSuComentario()
        EnUI(Sub()
                 Dim p = Programa.principal.project
                 Try
                     p.datos.projectName = "Proyecto Nueve"
                     p.speaker(1).setOn(True)
                     datosReporte.recibeImagen(New Bitmap(200, 100))
                     datosReporte.recibeComentario(1, "Vista frontal")
                     Dim r As New ReportGenerator
                     r.inicializar(p)
                     Dim texto = escribeYLee(r)
                     r.Dispose()
                     Assert.Contains("(Nome do Projeto : Proyecto Nueve)", texto)
                     Assert.Contains("(" & p.speaker(1).getModel.getName() & ")", texto)
                     Assert.Contains("(Vista frontal)", texto)
                 Finally
                     p.datos.projectName = ""
                     p.speaker(1).setOn(False)
                     datosReporte.reset()
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' The image ticked as cover image goes on the title page, with the logos there.
    ''' </summary>
    <Fact>
    Public Sub LaImagenDePortadaVaEnLaPrimeraPagina()
        EnUI(Sub()
                 Dim r As New ReportGenerator
                 Try
                     datosReporte.recibeImagen(New Bitmap(200, 100))
                     r.Visible = True
                     r.inicializar(Programa.principal.project)
                     Dim imagenesEnPortada = Function() Text.RegularExpressions.Regex.Matches(escribeYLee(r, 1), "\sDo\s").Count
                     Dim sinPortada As Integer = imagenesEnPortada()
                     r.jNumeroDeImagen.Value = 1
                     r.jCheckPrincipal.Checked = True
                     Assert.Equal(1, datosReporte.numeroDeImagenPrincipal)
                     Assert.Equal(sinPortada + 1, imagenesEnPortada())
                 Finally
                     r.Close()
                     datosReporte.reset()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub UnaImagenBorradaSaleDelReporteYLaPortadaLaSigue()
        EnUI(Sub()
                 Try
                     For Each c In {"Uno", "Dos", "Tres"}
                         datosReporte.recibeImagen(New Bitmap(200, 100))
                         datosReporte.recibeComentario(datosReporte.numeroDeImagenes, "Imagen " & c)
                     Next
                     datosReporte.numeroDeImagenPrincipal = 3
                     Dim r As New ReportGenerator
                     r.Visible = True
                     r.inicializar(Programa.principal.project)
                     r.jNumeroDeImagen.Value = 2
                     r.Button3.PerformClick()
                     Assert.Equal(2, datosReporte.numeroDeImagenes)
                     Assert.Equal(2, datosReporte.numeroDeImagenPrincipal)
                     Assert.Equal("Imagen Tres", r.jComentario.Text)
                     Dim texto = escribeYLee(r)
                     ' Deleting the last one leaves no picture or comment on show.
                     r.Button3.PerformClick()
                     r.Button3.PerformClick()
                     Assert.Null(r.PictureBox1.Image)
                     Assert.Equal("", r.jComentario.Text)
                     r.Close()
                     Assert.Contains("(Imagen Uno)", texto)
                     Assert.DoesNotContain("Imagen Dos", texto)
                     Assert.Contains("(Imagen Tres)", texto)
                 Finally
                     datosReporte.reset()
                 End Try
             End Sub)
    End Sub
End Class
