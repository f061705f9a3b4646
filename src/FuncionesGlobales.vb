''' <summary>
''' Program-wide helpers that the forms, the 3D view and the project call unqualified.
''' </summary>
Public Module FuncionesGlobales
    Public project As Projecto

    ''' <summary>
    ''' The SPL bar and colour scale back to their defaults, then repainted.
    ''' </summary>
    Public Sub resetBarrasSpl()
        Config.minimoSplParaColores = Config.default_MinimoSplParaColores
        Config.rangoDinamicoParaListaDeColoresSPL = Config.default_RangoDinamicoParaListaDeColoresSPL
        Config.minimoSplParaBarras = Config.default_MinimoSplParaBarras
        Config.maximoSplParaBarras = Config.default_MaximoSplParaBarras
        Config.reduccionRelativa = Config.reduccionRelativaDEFAULT
        Manejador.variacion_en_BARRA_spl()
    End Sub

    Public Sub muestraDoToSelected()
        ' Building the form checks jOn, whose handler must not run before inicializar.
        Config.controles_deshabilitados = True
        Dialogo_doToSelected.inicializar()
        Config.controles_deshabilitados = False
        Dialogo_doToSelected.Visible = True
    End Sub

    Public Sub añadeUnMic()
        acceso.mainForm.añadeUnMic()
    End Sub

    Public Sub añadeUnSpeaker()
        acceso.mainForm.añadeUnSpeaker()
    End Sub

    ''' <summary>
    ''' A new window with the frequency response at the mics, kept up to date by Manejador.
    ''' </summary>
    Public Sub crea_new_frequency_response()
        If Manejador.numero_de_respuesta >= Manejador.numero_MAXIMO_de_respuesta Then Exit Sub
        Config.controles_deshabilitados = True
        Dim auxiliar As New Form
        auxiliar.Text = "Frequency response"
        auxiliar.Width = 600 : auxiliar.Height = 350
        Dim respuesta As New Respuesta_de_frecuencia
        respuesta.recibe_inicializacion(project)
        Manejador.recibe_respuesta_de_frecuencia(respuesta)
        respuesta.Parent = auxiliar
        respuesta.Dock = DockStyle.Fill
        auxiliar.Visible = True
        respuesta.dibuja_respuesta()
        Config.controles_deshabilitados = False
    End Sub

    Public Sub crearControlDeTodasLasAudiencias()
        Dim c As New ControlDeTodasLasAudiencias
        c.inicializar(project)
        muestraEnVentana(c, "Audiences")
    End Sub

    Public Sub creaControlDeTodosLosMics()
        Dim c As New ControlDeTodosLosMicrofonos
        c.inicializar(project)
        muestraEnVentana(c, "Mics")
    End Sub

    Public Sub crea_controles_para_Speakers()
        Dim c As New ControlDeTodosLosSpeakers
        c.inicializar(project)
        muestraEnVentana(c, "Speakers")
    End Sub

    Private Sub muestraEnVentana(c As Control, titulo As String)
        Dim auxiliar As New Form
        auxiliar.Text = titulo
        auxiliar.Width = 800 : auxiliar.Height = 400
        c.Parent = auxiliar
        c.Dock = DockStyle.Fill
        auxiliar.Visible = True
    End Sub
End Module
