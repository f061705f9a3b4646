''' <summary>
''' Holds the application's shared settings, display constants and preference persistence.
''' inicializar first assigns hard-coded defaults. It then calls recuperarPreferencias, which
''' overwrites eight of them from My.Settings after a one-time settings upgrade. guardarPreferencias
''' copies nine fields back into My.Settings. setSignalType keeps SignalType and
''' reduccionPorSignalType in step, so code that changes the signal type should go through it rather
''' than writing SignalType directly. ConjuntoDeColoresDeDirect is a per-instance bundle of default
''' colours; inicializar replaces Config.coloresUI with a fresh one.
''' </summary>
Public Class Config

    'settings no modificables:
    Public Shared thisIsBeta As Boolean = False
    ''' <summary>
    ''' Order matters here: defaults come first so that recuperarPreferencias can override them.
    ''' Fields that are neither assigned here nor read back keep their field initializers.
    ''' </summary>
    Public Shared Sub inicializar()

        ' A new instance resets every UI colour to its declared default, discarding any instance
        ' assigned earlier.
        coloresUI = New ConjuntoDeColoresDeDirect

        Config.Ancho_de_cuadrilatero = 1.0
        Config.Ancho_de_cuadrilatero_HD = 0.25

        Config.grilla_3d_encendida = True

        frequency_response_grid = True
        inverse_sound_field_colors = False
        show_box_numbers = True
        coordinates_increment = 1
        Config.unidad_de_medida = 1.0
        Config.grilla_encendida = False
        Config.grilla_pintada = False
        Config.laserEnabled = False
        ' AUDIENCES_OWN_COLOR_OPTION is 2, the same value as the field initializer of
        ' audienciasColoreadas.
        Config.audienciasColoreadas = AUDIENCES_OWN_COLOR_OPTION
        Config.audienciaCreadaAManoSeraNueva = False

        ' The preferences stored by guardarPreferencias are read back; everything else keeps the
        ' defaults set above.
        recuperarPreferencias()
        ' revisaVersion and inicializarColoresDirect both have empty bodies, so these two calls
        ' currently have no effect.
        revisaVersion()

        inicializarColoresDirect()
    End Sub

    Public Shared version As String = "GALRINIA 3D 1.3.12"
    Public Shared marca As String = "ixdezo"
    Public Shared marcaUrl As String = "" 'para el about box
    Public Shared marcaTextoUrl As String = ""

    'Constantes
    Public Shared PIE As Double = 0.3048
    Public Shared METRO As Double = 1.0


    ''' <summary>
    ''' Despite the metre figures in their names, these values are ordinal codes (0 to 5 for low, 0
    ''' to 3 for high), not distances.
    ''' </summary>
    Public Shared RESOLUTION_LOW_05M As Double = 0.0
    Public Shared RESOLUTION_LOW_1M As Double = 1.0
    Public Shared RESOLUTION_LOW_2M As Double = 2.0
    Public Shared RESOLUTION_LOW_3M As Double = 3.0
    Public Shared RESOLUTION_LOW_4M As Double = 4.0
    Public Shared RESOLUTION_LOW_5M As Double = 5.0

    Public Shared RESOLUTION_HI_025M As Double = 0.0
    Public Shared RESOLUTION_HI_05M As Double = 1.0
    Public Shared RESOLUTION_HI_075M As Double = 2.0
    Public Shared RESOLUTION_HI_1M As Double = 3.0


    ''' <summary>
    ''' These codes are the only values that setSignalType maps to a reduction.
    ''' </summary>
    Public Shared SIGNAL_TYPE_PEAK_FLAG As Integer = 0
    Public Shared SIGNAL_TYPE_PROGRAM_FLAG As Integer = 1
    Public Shared SIGNAL_TYPE_CONTINOUS_FLAG As Integer = 2

    Public Shared tipoDeZoom As Integer = 0

    Public Shared SignalType As Integer = 0
    ''' <summary>
    ''' These fields, like several others in this class declared without As, are typed Object. They
    ''' are offsets: 0 for peak, -3 for program, -6 for continuous.
    ''' </summary>
    Public Shared REDUCCION_SIGNAL_TYPE_PEAK = 0
    Public Shared REDUCCION_SIGNAL_TYPE_CONTINOUS = -6
    Public Shared REDUCCION_SIGNAL_TYPE_PROGRAM = -3

    Public Shared reduccionPorSignalType = 0

    ''' <summary>
    ''' Stores i and picks the matching offset; for example, setSignalType(2) gives -6. Any other
    ''' value still updates SignalType but leaves reduccionPorSignalType at its previous value.
    ''' </summary>
    Public Shared Sub setSignalType(i As Integer)
        SignalType = i

        If (i = SIGNAL_TYPE_PEAK_FLAG) Then
            reduccionPorSignalType = REDUCCION_SIGNAL_TYPE_PEAK
        ElseIf (i = SIGNAL_TYPE_CONTINOUS_FLAG) Then
            reduccionPorSignalType = REDUCCION_SIGNAL_TYPE_CONTINOUS
        ElseIf (i = SIGNAL_TYPE_PROGRAM_FLAG) Then
            reduccionPorSignalType = REDUCCION_SIGNAL_TYPE_PROGRAM
        End If

    End Sub

    Public Shared transparencyRatio_forAudiences As Integer = 50
    Public Shared ancho_grilla_3d As Double = 10.0
    Public Shared unidad_de_medida As Double = 1.0
    Public Shared reduccionRelativaDEFAULT As Double = 120.0
    ''' <summary>
    ''' Shared initializers run in declaration order, so reduccionRelativaDEFAULT must stay declared
    ''' above this line for the copy to see 120.
    ''' </summary>
    Public Shared reduccionRelativa As Double = reduccionRelativaDEFAULT
    Public Shared default_MinimoSplParaColores As Double = 70
    Public Shared default_MinimoSplParaBarras As Double = 70
    Public Shared default_RangoDinamicoParaListaDeColoresSPL = 60
    ''' <summary>
    ''' Evaluates to 70 + 60 = 130. This depends on both operands being declared above it.
    ''' </summary>
    Public Shared default_MaximoSplParaBarras As Double = default_MinimoSplParaBarras + default_RangoDinamicoParaListaDeColoresSPL

    ''' <summary>
    ''' The current values start as copies of the defaults; later changes to the working values do
    ''' not alter the defaults.
    ''' </summary>
    Public Shared minimoSplParaColores As Double = default_MinimoSplParaColores
    Public Shared rangoDinamicoParaListaDeColoresSPL As Double = default_RangoDinamicoParaListaDeColoresSPL
    Public Shared minimoSplParaBarras As Double = default_MinimoSplParaBarras
    Public Shared maximoSplParaBarras As Double = default_MaximoSplParaBarras

    Public Shared visibleControlDeTodasLasAudiencias As Boolean = False
    Public Shared visibleControlDeTodosLosSpeakers As Boolean = False
    Public Shared visibleControlDeTodosLosMics As Boolean = False

    Public Shared probeOnMics As Boolean = False
    Public Shared probeOnAudiences As Boolean = False
    ''' <summary>
    ''' Starts as Constantes.ANCHO_BANDA_PONDERACION_Z, which is 3.
    ''' </summary>
    Public Shared probeTipoDePonderacion As Integer = Constantes.ANCHO_BANDA_PONDERACION_Z


    'Controles

    Public Shared controles_deshabilitados As Boolean = True
    Public Shared refresh_controls As Boolean = False

    Public Shared laserEnabled As Boolean = False


    '----------------------------------------------------------
    '--------------- siempre que modifiquen algo en el 3d:
    '----------------------------------------------------------
    Public Shared draw_dibujando_lineas As Boolean = False 'estos dos flag para sacar ys poner la grilla
    Public Shared draw_borrando_lineas As Boolean = False


    Public Shared draw_midiendo_distancia As Boolean = False

    Public Shared memoria_ubicacion_panel As Point = New Point()
    Public Shared memoria_click_pressed_panel As Point = New Point
    Public Shared punto_clickeado As New punto3d

    Public Shared AUDIENCES_OFF_COLOR_OPTION = 0
    Public Shared AUDIENCES_GENERAL_COLOR_OPTION = 1
    Public Shared AUDIENCES_OWN_COLOR_OPTION = 2


    ''' <summary>
    ''' The value 2 equals AUDIENCES_OWN_COLOR_OPTION; 0 and 1 are the off and general options.
    ''' </summary>
    Public Shared audienciasColoreadas As Integer = 2
    Public Shared audienciaCreadaAManoSeraNueva As Boolean = False
    Public Shared pathDeContractorLogo As String = ""
    Public Shared lookForUpdates As Boolean = True

    Public Shared atenuacionDelAire As Boolean = False
    Public Shared temperatura As Double = 25.0
    Public Shared humedad As Double = 60.0

    Public Shared coloresUI As New ConjuntoDeColoresDeDirect

    ''' <summary>
    ''' When MustUpgrade is true, Upgrade pulls in values saved by a previous application version.
    ''' The flag is then cleared and saved, so the migration happens once per settings version.
    ''' </summary>
    Public Shared Sub UpgradeMySetings()
        If My.Settings.MustUpgrade Then
            My.Settings.Upgrade()
            My.Settings.MustUpgrade = False
            My.Settings.Save()
        End If
    End Sub

    Public Shared Sub inicializarColoresDirect()

    End Sub

    Public Shared mostrarConsola As Boolean

    Public Shared Sub setContractorLogoPath(path As String)

        pathDeContractorLogo = path

    End Sub

    Public Shared Sub revisaVersion()

    End Sub
    Public Shared Sub inhabilitarControles()
        controles_deshabilitados = True
    End Sub
    Public Shared Sub habilitarControles()
        controles_deshabilitados = False
    End Sub

    ''' <summary>
    ''' The upgrade runs first so that the values read below are already migrated.
    ''' minimoSplParaBarras is not read here, so it starts from its field initializer.
    ''' </summary>
    Public Shared Sub recuperarPreferencias()


        Config.UpgradeMySetings()

        audienciasColoreadas = My.Settings.audienciasColoreadas
        pathDeContractorLogo = My.Settings.pathDeContractorLogo
        lookForUpdates = My.Settings.lookForUpdates
        tipoDeZoom = My.Settings.tipoDeZoom
        unidad_de_medida = My.Settings.unidad_de_medida
        Ancho_de_cuadrilatero = My.Settings.Ancho_de_cuadrilatero
        Ancho_de_cuadrilatero_HD = My.Settings.Ancho_de_cuadrilatero_HD
        laserEnabled = My.Settings.laser_enabled

    End Sub

    ''' <summary>
    ''' Only assigns the values in memory and does not call My.Settings.Save. These values persist
    ''' only when the settings are saved elsewhere.
    ''' </summary>
    Public Shared Sub guardarPreferencias()


        My.Settings.unidad_de_medida = Config.unidad_de_medida
        My.Settings.minimoSplParaBarras = Config.minimoSplParaBarras
        My.Settings.Ancho_de_cuadrilatero = Config.Ancho_de_cuadrilatero
        My.Settings.Ancho_de_cuadrilatero_HD = Config.Ancho_de_cuadrilatero_HD
        My.Settings.audienciasColoreadas = Config.audienciasColoreadas
        My.Settings.pathDeContractorLogo = Config.pathDeContractorLogo
        My.Settings.laser_enabled = Config.laserEnabled
        My.Settings.lookForUpdates = Config.lookForUpdates
        My.Settings.tipoDeZoom = Config.tipoDeZoom

    End Sub

    ''' <summary>
    ''' inicializar reassigns these same values before recuperarPreferencias replaces them from
    ''' My.Settings.
    ''' </summary>
    Public Shared Ancho_de_cuadrilatero As Double = 1.0
    Public Shared Ancho_de_cuadrilatero_HD As Double = 0.25

    Public Shared grilla_3d_encendida As Boolean = True


    Public Shared frequency_response_grid As Boolean = True
    Public Shared inverse_sound_field_colors As Boolean = False

    Public Shared Sub set_controles_deshabilitados(b As Boolean)
        controles_deshabilitados = b
    End Sub

    Public Shared show_box_numbers As Boolean = True
    Public Shared coordinates_increment As Double = 1


    Public Shared grilla_encendida As Boolean = False
    Public Shared grilla_pintada As Boolean = False

    ''' <summary>
    ''' These have no initializers, so they start False and 0. They are separate fields from
    ''' atenuacionDelAire, temperatura and humedad above.
    ''' </summary>
    Public Shared air_attenuation_enabled As Boolean
    Public Shared air_attenuation_temperature As Double
    Public Shared air_attenuation_humidity As Double
    Public Shared air_attenuation_temp_measurement As Integer

End Class

''' <summary>
''' Each instance carries its own copy of these defaults, so changing one instance's colours does
''' not affect another. Its inicializar has an empty body.
''' </summary>
Public Class ConjuntoDeColoresDeDirect
    Public textoEnPantalla3d As Color = Color.Black
    Public backColorDeTextoEnPantalla3d As Color = Color.White
    
    Public cieloSuperior As Color = Color.FromArgb(102, 180, 255)
    Public cieloInferior As Color = Color.FromArgb(200, 220, 247)
    Public sueloSuperior As Color = Color.FromArgb(160, 223, 1)
    Public sueloInferior As Color = Color.FromArgb(6, 100, 1)
    Public clearcolor As Color = Color.FromArgb(222, 255, 222)
    Public colorFacesWirerame As Color = Color.FromArgb(255, 255, 255)

    Public Sub inicializar()

    End Sub
    
End Class
