''' <summary>
''' Window with the side view (SideView) of one line array: its boxes seen from the side and, with
''' "Generate", the SPL map on the vertical plane.
''' </summary>
Public Class Dialogo_2dView
    Inherits System.Windows.Forms.Form

    Friend vista As SideView

    Public Sub New()
        vista = New SideView
        vista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientSize = New System.Drawing.Size(720, 400)
        Me.Controls.Add(vista)
        Me.Name = "Dialogo_2dView"
        Me.Text = "2D view"
    End Sub

    ''' <summary>
    ''' Shows line array l. The SPL map takes frequency, phase and bandwidth from the main 3D view,
    ''' the same one the SideView tab uses.
    ''' </summary>
    Public Sub inicializar(ByVal l As Line_array)
        If Controles.controlSideView IsNot Nothing Then
            vista.contenedor = Controles.controlSideView.contenedor
        End If
        vista._inicializar()
        vista.lineArrayExterno = l
        Me.Text = "2D view - " & l.nombre
        vista.dibujaElMundo()
    End Sub

End Class
