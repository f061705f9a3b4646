' Builds and runs the program's main window. On Load it fixes the culture, initializes the shared
' tables and Config, creates a new project and hands it to the shared holders (acceso,
' FuncionesGlobales, Controles). It then builds the OpenGL view, applies the brand settings,
' creates the tab controls and stacks the per-element panels. Finally it stores a text snapshot of
' the empty project and opens a project file if one is given on the command line. The add methods
' grow a project count, create the model object, add its control and place that control, with
' Config.controles_deshabilitados raised during the work and cleared afterwards.
Imports OpenTK.Graphics.OpenGL
Imports OpenTK
Imports OpenTK.Input
Imports System.Drawing.Imaging : Imports System.Math
Imports OpenTK.Graphics

Partial Public Class direct
    Inherits System.Windows.Forms.Form

    Friend WithEvents ConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SPLColorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirAttenuationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ProbesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewLineArrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents FrequencyResponseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabControles As System.Windows.Forms.TabControl
    Friend WithEvents Speakers_tab As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Audiences_tab As System.Windows.Forms.TabPage
    Friend WithEvents Mics_tab As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ShortcutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents tabSideView As System.Windows.Forms.TabPage
    Friend WithEvents ProjectAndReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Sets the logo, zoom type, link text and SPL display limits from Config.marca. Any unmatched
    ''' value only sets the fallback logo, so the link text stays as Config.inicializar left it. It
    ''' touches contenedorOpenGlInicial, so it must run after that container is created, as Load
    ''' does.
    ''' </summary>
    Private Sub inicializacionDeMarca()
        If Config.marca = "dalnomex" Then

            PictureBox1.Image = My.Resources.logoDALNOMEX
            Config.tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_DIRECCIONAL
            Config.marcaUrl = "https://www.northfield-sound.example/"
            Config.marcaTextoUrl = "Northfield Sound"
            ' With these limits the bars run from 71 to 115, and the colour list starts at 72 and
            ' spans 44, so it covers 72 to 116.
            Config.maximoSplParaBarras = 115
            Config.minimoSplParaBarras = 71
            Config.minimoSplParaColores = 72
            Config.rangoDinamicoParaListaDeColoresSPL = 44
            Config.reduccionRelativa = 110
            Config.tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_DIRECCIONAL


            ' The default_ fields repeat the live values, so a later reset to defaults gives the
            ' same numbers.
            Config.default_MinimoSplParaColores = 72
            Config.default_RangoDinamicoParaListaDeColoresSPL = 44
            Config.default_MinimoSplParaBarras = 71
            Config.default_MaximoSplParaBarras = 115
            Config.reduccionRelativaDEFAULT = 110


            ' Turns on the laser option and also ticks CheckBox2 in the 3D container and phase on
            ' its soundfield, so the three agree from the start.
            Config.laserEnabled = True
            contenedorOpenGlInicial.CheckBox2.Checked = True
            contenedorOpenGlInicial.soundfield.fase_activada = True


            ' Notifies Manejador about the changed system and SPL-bar settings only after every
            ' Config value above is set.
            Manejador.variacion_en_sistema()
            Manejador.variacion_en_BARRA_spl()

        ElseIf Config.marca = "ixdezo" Then


            PictureBox1.Image = My.Resources.logoIxdezo1
            Config.tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_SIMPLE
            Config.marcaUrl = "http://www.southfield-sound.example/"
            Config.marcaTextoUrl = "Southfield Sound"

            Config.reduccionRelativa = 90

        Else

            PictureBox1.Image = My.Resources.logoLogo


        End If


        ' This runs for every brand branch, so the window title always becomes the version
        ' followed by the link text.
        LinkLabel1.Text = Config.marcaTextoUrl

        Me.Text = Config.version + " - " + Config.marcaTextoUrl
    End Sub


    ''' <summary>
    ''' Creates the line-array control for project.lineArray(1) in the left split panel, then the
    ''' speaker, mic, audience and side-view controls in their tabs. Each control is stored in
    ''' controles so other code can reach it.
    ''' </summary>
    Private Sub crear_controles_iniciales_tab()
        Dim cls As New ControlDeLineArray
        controles.c_linearray_inicial = cls

        ' The line array is assigned before actualizarControles so the controls show that array's
        ' values.
        cls.setLineArray(project.lineArray(1))
        cls.actualizarControles()

        cls.Parent = SplitContainer1.Panel1


        ' Copies the brand logo, so this method must run after inicializacionDeMarca.
        cls.PictureBox1.Image = PictureBox1.Image

        cls.Top = 0 : cls.Left = 0 : cls.Width = SplitContainer1.Panel1.Width

        Dim cls_speakers As New ControlDeTodosLosSpeakers : controles.controlSpeakers = cls_speakers

        cls_speakers.inicializar(project)
        cls_speakers.Parent = Speakers_tab
        cls_speakers.Dock = DockStyle.Fill

        Dim cls_mics As New ControlDeTodosLosMicrofonos : controles.controlMics = cls_mics
        cls_mics.inicializar(project)
        cls_mics.Parent = Mics_tab
        cls_mics.Dock = DockStyle.Fill


        Dim cls_audiencias As New ControlDeTodasLasAudiencias : controles.controlAudiencias = cls_audiencias
        cls_audiencias.inicializar(project)
        ' Unlike the other tab controls, the audiences control is not docked and keeps its own
        ' size.
        cls_audiencias.Parent = Audiences_tab

        ' The side view needs its container before _inicializar, gets its line array after it, and
        ' is drawn only once it is placed in its tab.
        Dim SideView_control As New SideView : controles.controlSideView = SideView_control
        SideView_control.contenedor = contenedorOpenGlInicial
        SideView_control._inicializar()
        SideView_control.lineArrayExterno = project.lineArray(1)
        SideView_control.Parent = tabSideView
        SideView_control.Dock = DockStyle.Fill

        SideView_control.dibujaElMundo()

    End Sub

    Private Sub load()

    End Sub

    ''' <summary>
    ''' The startup order matters: tables and Config first, then the project and its holders, then
    ''' the views, the brand and the controls, and the project file last.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Forcing en-US makes numbers parse and format with a period decimal separator whatever
        ' the machine's locale is.
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")


        Colores.inicializar()
        Grillas3d.inicializar()
        Constantes.inicializar()
        Colores_de_spl.inicializar()
        Models._Inicializar()
        ' Config.inicializar runs after the model and colour tables and before anything reads
        ' Config.
        Config.inicializar()

        If Config.unidad_de_medida = Config.METRO Then


        Else


        End If


        Config.coloresUI.inicializar()
        asignaNuevaCombinacionDeColoresDirect()

        Me.Text = Config.version

        ' The project is shared with acceso, FuncionesGlobales and Controles before any control is
        ' built, because creador_menu_data reads controles.controlesDatos.
        project = New Projecto
        acceso.project = project
        acceso.mainForm = Me
        FuncionesGlobales.project = project
        Controles.recibe_projecto_inicial_y_crea_controles(project)
        creador_menu_data()
        ' The 3D container is created before inicializacionDeMarca and the side view, which both
        ' use it.
        contenedorOpenGlInicial = New Contenedor_opengl2
        contenedorOpenGlInicial.soundfield.recibe_projecto(project)


        ' The fixed size applies until Dock Fill makes the container follow its parent panel.
        contenedorOpenGlInicial.Width = 635
        contenedorOpenGlInicial.Height = 400
        contenedorOpenGlInicial.Dock = DockStyle.Fill
        Manejador.recibe_soundField_opengl(contenedorOpenGlInicial.soundfield)

        Manejador.setUltimaVentana3dOcupada(1)


        contenedorOpenGlInicial.Top = 30 : contenedorOpenGlInicial.Left = 5
        contenedorOpenGlInicial.Parent = SplitContainer2.Panel1
        contenedorOpenGlInicial.soundfield.dibuja_EL_MUNDO()

        contenedorOpenGlInicial.barra.PintaBarraSpl()

        inicializacionDeMarca()
        crear_controles_iniciales_tab()


        ubica_controles_de_elementos_iniciales()

        Config.controles_deshabilitados = False

        ' Serializes the fresh project into proyectoEnTexto and keeps that text in
        ' proyecto_nuevo_after_load. It then empties the builder for later use and marks the
        ' project as not saved.
        guardaVARIABLE_proyecto_MAIN()
        proyecto_nuevo_after_load = proyectoEnTexto.ToString
        proyectoEnTexto.Remove(0, proyectoEnTexto.Length)
        proyecto_guardado_boolean = False

        ' Index 0 of GetCommandLineArgs is the program path, so a length of 2 means exactly one
        ' argument, which is opened as a project file.
        Dim arguments As String() = System.Environment.GetCommandLineArgs
        If Not arguments.Length = 2 Then
        Else


            Dim objReader As New System.IO.StreamReader(arguments(1))
            Try
                Dim linea As String


                ' The first line is read here and passed separately. If(linea, "") turns Nothing
                ' from an empty file into an empty string, and the reader stays positioned after
                ' that line.
                linea = objReader.ReadLine


                abreProyectoDirect_DecideVersion(If(linea, ""), objReader, arguments(1))

            Finally
                objReader.Close()
                objReader.Dispose()
            End Try
        End If


        ' Runs again after a possible file open so Manejador sees the final state.
        Manejador.variacion_en_sistema()
        If Config.thisIsBeta = False Then
        End If
    End Sub
    Private Sub asignaNuevaCombinacionDeColoresDirect()


    End Sub
    ''' <summary>
    ''' Places the project-data control at the top left of TabPage4 and sizes its jPanel to 650 by
    ''' 200.
    ''' </summary>
    Private Sub creador_menu_data()
        Dim data As ControlDatosProjecto = controles.controlesDatos
        data.jPanel.Width = 650
        data.jPanel.Height = 200
        data.Top = 0 : data.Left = 0

        data.Parent = TabPage4
    End Sub
    ''' <summary>
    ''' Does nothing once Manejador's plan-view count reaches its maximum. Otherwise it opens a
    ''' separate 600 by 350 form holding a new plan view registered with Manejador.
    ''' </summary>
    Private Sub crea_new_2d_plan()
        If Manejador.numero_de_soundField2d_plan >= Manejador.numero_MAXIMO_de_soundField2d_plan Then
        Else
            Config.controles_deshabilitados = True

            Dim auxform As New Form
            auxform.Icon = Icon
            auxform.Text = "2d plan view - " & "Direct"
            auxform.Width = 600
            auxform.Height = 350

            Dim sf As New Contenedor_SF2d_plan
            sf.soundfield.recibe_inicializacion(project)
            Manejador.recibe_soundField_2d_simple_plan(sf.soundfield)
            sf.Parent = auxform
            sf.Dock = DockStyle.Fill

            ' The view parameters are built from the soundfield's Width and Height as they stand
            ' after docking into the form.
            sf.soundfield.vision = New Parametros_de_visualizacion_2d(sf.soundfield.Width, sf.soundfield.Height)

            auxform.Visible = True
            ' Closing the form calls the soundfield's eventoFormClosed handler.
            AddHandler auxform.FormClosed, AddressOf sf.soundfield.eventoFormClosed
            sf.soundfield.DIBUJA_EL_MUNDO(False, False)
            Config.controles_deshabilitados = False
        End If
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Stacks each speaker's location panel at min_y + (i - 1) * spacing; for example, with min_y
    ''' 10 and spacing 30, speaker 3 sits at 70. Crossover panels use the same rows at Left 10. Each
    ''' panel is hidden while it is moved and shown afterwards.
    ''' </summary>
    Private Sub ubica_controles_iniciales_speakers()
        Dim min_y, cont_y As Integer
        min_y = Controles.minY_speakers
        cont_y = Controles.separacion_vertical_speakers
        Dim cnuevo As Control_Speaker

        For i1 As Integer = 1 To project.numeroDeSpeakers

            cnuevo = controles.c_speaker(i1)

            cnuevo.panelUbicacion.Visible = False
            cnuevo.panelUbicacion.Parent = Panel_speakers_location
            cnuevo.panelUbicacion.Left = 0
            cnuevo.panelUbicacion.Top = min_y + (i1 - 1) * cont_y
            cnuevo.panelUbicacion.Visible = True

            cnuevo.panelcrossover.Parent = Panel_speakers_crossover
            cnuevo.panelcrossover.Left = 10
            cnuevo.panelcrossover.Top = min_y + (i1 - 1) * cont_y

        Next
    End Sub
    ''' <summary>
    ''' Uses the same row formula but subtracts the panel's scroll offset, because Top in a scrolled
    ''' panel is measured from the visible area. For example, min_y 10, spacing 30, speaker 5 and
    ''' scroll 50 give 10 + 120 - 50 = 80.
    ''' </summary>
    Public Sub ubica_control_speaker_por_numero(ByVal numero As Integer)
        Dim min_y, cont_y As Integer
        min_y = Controles.minY_speakers
        cont_y = Controles.separacion_vertical_speakers
        Dim cnuevo As Control_Speaker

        Dim i1 As Integer = numero


        cnuevo = controles.c_speaker(i1)

        cnuevo.panelUbicacion.Visible = False
        cnuevo.panelUbicacion.Parent = Panel_speakers_location
        cnuevo.panelUbicacion.Left = 0
        cnuevo.panelUbicacion.Top = min_y + (i1 - 1) * cont_y - panel_speakers_location.VerticalScroll.Value
        cnuevo.panelUbicacion.Visible = True

        cnuevo.panelcrossover.Parent = Panel_speakers_crossover
        cnuevo.panelcrossover.Left = 10
        cnuevo.panelcrossover.Top = min_y + (i1 - 1) * cont_y - panel_speakers_crossover.VerticalScroll.Value


    End Sub
    ''' <summary>
    ''' Places one mic panel using the speaker spacing settings from Controles, minus the current
    ''' scroll offset.
    ''' </summary>
    Public Sub ubica_control_mic_por_numero(ByVal numero As Integer)
        Dim min_y, cont_y As Integer
        min_y = Controles.minY_speakers
        cont_y = Controles.separacion_vertical_speakers
        Dim c_mic_nuevo As Control_Microfono

        Dim i1 As Integer = numero


        c_mic_nuevo = controles.c_mic(i1)

        c_mic_nuevo.panelUbicacion.Visible = False
        c_mic_nuevo.panelUbicacion.Parent = Panel_mics_location
        c_mic_nuevo.panelUbicacion.Left = 0
        c_mic_nuevo.panelUbicacion.Top = min_y + (i1 - 1) * cont_y - Panel_mics_location.VerticalScroll.Value
        c_mic_nuevo.panelUbicacion.Visible = True


    End Sub
    ''' <summary>
    ''' Places one audience panel with the speaker spacing settings and the scroll correction; the
    ''' panel is not hidden while it moves.
    ''' </summary>
    Public Sub ubica_control_audiencia_por_numero(ByVal numero As Integer)
        Dim c_audi_nuevo As ControlAudiencia: Dim min_y, cont_y As Integer
        min_y = Controles.minY_speakers
        cont_y = Controles.separacion_vertical_speakers

        Dim i1 As Integer = numero

        '    '-*-*-Controles Principales **********************************************
        c_audi_nuevo = controles.c_audiencia(i1)


        c_audi_nuevo.panel_de_ubicacion.Parent = Panel_audiences_location
        c_audi_nuevo.panel_de_ubicacion.Left = 0
        c_audi_nuevo.panel_de_ubicacion.Top = min_y + (i1 - 1) * cont_y - Panel_audiences_location.VerticalScroll.Value
        c_audi_nuevo.panel_de_ubicacion.Visible = True


    End Sub
    ''' <summary>
    ''' Always places the mic controls c_mic(1) to c_mic(10) with fixed values of 10 and 30, so
    ''' controles must hold at least ten of them.
    ''' </summary>
    Private Sub ubica_controles_iniciales_mics()
        Dim min_y, cont_y As Integer
        min_y = 10
        cont_y = 30
        Dim c_mic_nuevo As Control_Microfono
        For i1 As Integer = 1 To 10


            '    '-*-*-Controles Principales **********************************************
            c_mic_nuevo = controles.c_mic(i1)

            c_mic_nuevo.panelUbicacion.Parent = Panel_mics_location
            c_mic_nuevo.panelUbicacion.Left = 0
            c_mic_nuevo.panelUbicacion.Top = min_y + (i1 - 1) * cont_y


        Next
    End Sub
    ''' <summary>
    ''' Places audiences 1 to numeroDePlanos with fixed values of 10 and 30; for example, audience 4
    ''' sits at 100.
    ''' </summary>
    Private Sub ubica_controles_iniciales_audiencias()
        Dim c_audi_nuevo As ControlAudiencia: Dim p As Panel: Dim min_y, cont_y As Integer
        min_y = 10
        cont_y = 30

        For i1 As Integer = 1 To project.numeroDePlanos


            '    '-*-*-Controles Principales **********************************************
            c_audi_nuevo = controles.c_audiencia(i1)

            p = c_audi_nuevo.panel_de_ubicacion
            p.Parent = Panel_audiences_location
            p.Left = 0
            p.Top = min_y + (i1 - 1) * cont_y


        Next
    End Sub
    ''' <summary>
    ''' Layers start at 20 and use the speaker spacing, inside jPanelDeLayers.
    ''' </summary>
    Private Sub ubica_controles_iniciales_layers()
        Dim cnuevo As ControlLayer_
        Dim min_y, cont_y As Integer
        min_y = 20
        cont_y = Controles.separacion_vertical_speakers

        For i1 As Integer = 1 To project.numeroDeLayers


            cnuevo = controles.c_layer(i1)

            cnuevo.jPanel.Visible = False
            cnuevo.jPanel.Parent = jPanelDeLayers
            cnuevo.jPanel.Left = 0
            cnuevo.jPanel.Top = min_y + (i1 - 1) * cont_y
            cnuevo.jPanel.Visible = True

        Next
    End Sub
    ''' <summary>
    ''' Each placement step works on its own panel, so the four calls do not depend on one another.
    ''' </summary>
    Private Sub ubica_controles_de_elementos_iniciales()
        ubica_controles_iniciales_speakers()
        ubica_controles_iniciales_mics()
        ubica_controles_iniciales_audiencias()
        ubica_controles_iniciales_layers()
    End Sub


    ''' <summary>
    ''' Shows the frequency response in a plain new form and draws it only after the form is
    ''' visible.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Config.controles_deshabilitados = True
        Dim auxiliar As New Form
        Dim respuesta As New Respuesta_de_frecuencia
        respuesta.recibe_inicializacion(project)
        respuesta.Parent = auxiliar
        respuesta.Dock = DockStyle.Fill
        auxiliar.Visible = True
        respuesta.dibuja_respuesta()
        Config.controles_deshabilitados = False
    End Sub
    ''' <summary>
    ''' Does nothing at the maximum. Otherwise the count grows first, so the new index equals the
    ''' count: with 4 speakers, Speakers(5) goes into speaker(5). The model exists before its
    ''' control is added and placed.
    ''' </summary>
    Public Sub añadeUnSpeaker()
        If project.numeroDeSpeakers = project.verdadero_maximo_de_speakers Then
        Else
            Config.controles_deshabilitados = True

            project.numeroDeSpeakers += 1

            project.speaker(project.numeroDeSpeakers) = New Speakers(project.numeroDeSpeakers)

            controles.añade_controles_para_speakers(1)


            ubica_control_speaker_por_numero(project.numeroDeSpeakers)

            Config.controles_deshabilitados = False
        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as the speaker method, but Microfono is created without an index.
    ''' </summary>
    Public Sub añadeUnMic()
        If project.numeroDeMics = project.verdadero_maximo_de_mics Then
        Else
            Config.controles_deshabilitados = True

            project.numeroDeMics += 1

            project.mic(project.numeroDeMics) = New Microfono()
            controles.añade_controles_para_mics(1)

            ubica_control_mic_por_numero(project.numeroDeMics)

            Config.controles_deshabilitados = False
        End If
    End Sub

    ''' <summary>
    ''' Besides taking slot numeroDePlanos, the new surface gets the same number as its id through
    ''' setNumeroDeId.
    ''' </summary>
    Public Sub añadeUnaAudiencia()
        If project.numeroDePlanos = project.verdadero_maximo_de_audiencias Then
        Else
            Config.controles_deshabilitados = True
            project.numeroDePlanos += 1

            project.plano(project.numeroDePlanos) = New Superficie_de_audiencia
            project.plano(project.numeroDePlanos).setNumeroDeId(project.numeroDePlanos)

            controles.añade_controles_para_audiencias(1)

            ubica_control_audiencia_por_numero(project.numeroDePlanos)
            Config.controles_deshabilitados = False
        End If
    End Sub

    ''' <summary>
    ''' Does nothing at Manejador's limit. Otherwise it opens a sizable tool window capped at 60 by
    ''' 450, starting at 50 by 400, with the bar docked inside. The bar is registered with Manejador
    ''' before it is painted.
    ''' </summary>
    Private Sub crea_new_barra_spl()
        If Manejador.numero_de_barras_spl >= Manejador.numero_MAXIMO_de_barras_spl Then
        Else
            Config.controles_deshabilitados = True

            Dim auxform As New Form
            auxform.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
            Dim new_cord As New Size
            With new_cord
                .Width = 60 : .Height = 450
            End With
            auxform.MaximumSize = new_cord

            Dim b1 As New BarraSpl

            Manejador.recibe_barra_spl(b1)
            b1.Parent = auxform
            b1.Dock = DockStyle.Fill
            b1.Width = 40

            auxform.Width = 50 : auxform.Height = 400
            auxform.Visible = True

            b1.PintaBarraSpl()
            Config.controles_deshabilitados = False

        End If
    End Sub

    ''' <summary>
    ''' Adds one speaker through añadeUnSpeaker, including its limit check.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        añadeUnSpeaker()
    End Sub

End Class
