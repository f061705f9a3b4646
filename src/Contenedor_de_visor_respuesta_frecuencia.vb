Public Class Contenedor_de_visor_respuesta_frecuencia
    Public canvas As visor_de_respuesta_de_frecuencia

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        canvas = New visor_de_respuesta_de_frecuencia

        ' Needs InitializeComponent first, which creates SplitContainer2; the graph fills the
        ' panel above the label row.
        canvas.Parent = Me.SplitContainer2.Panel1

    End Sub

    Sub recibe_inicializacion(ByVal project_ As Projecto)
        'recibe las instrucciones para inicializar
        canvas.recibe_inicializacion(project_)
        ' Order matters: Mic 1 through Mic 10, then the frequency label.
        canvas.recibe_labels(label1, label2, label3, label4, Label5, label6, _
                             label7, label8, label9, label10, label_frec)

    End Sub
End Class
