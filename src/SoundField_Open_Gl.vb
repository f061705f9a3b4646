' Renders a sound-field project in an OpenGL control and computes the sound pressure values it
' overlays. The project reference arrives through recibe_projecto and must be set before any
' drawing, texture or probe method runs, since all of them read it. A chosen image becomes a GL
' texture id that is drawn as a quad on the project's four texture corners. The probe methods swap
' in their own bandwidth and phase settings, prepare boxes and speaker constants, label planes or
' microphones with weighted SPL, and then restore those settings. The two animation routines save
' the mode, auto paint and frequency, step one parameter with a recompute and repaint each frame,
' and then restore them.
Imports OpenTK.Graphics
Imports OpenTK
Imports OpenTK.Graphics.OpenGL
Imports QuickFont
Imports System.Threading

Partial Class SoundField_Open_Gl
    Inherits OpenTK.GLControl

#Region "atributos"


    Public checkboxAutoDeContainer As CheckBox
    Public botonMoveRotate As Button
    Public Cargado As Boolean = False
    Public UnaVez As Boolean = False
    Public camara As CamaraDeVideo
    Public esfera As icoesfera_

    Public Shared contadorAuxiliar As Integer = 5
    Public Shared timeOfCalculus As Double = 0.0
    Public Shared timeOfPaint As Double = 0.0
    Public Shared pointCounter As Integer = 0
    Public Shared modoEvaluacion As Boolean = False

    ''' <summary>
    ''' Current work mode, one of the MODO_* values. It is set through setModoDeTrabajo and read
    ''' through getModoDeTrabajo, while the animation routines overwrite it directly for their
    ''' duration.
    ''' </summary>
    Private modo_de_trabajo As Integer = 0
    ''' <summary>
    ''' The MODO_* values are shared mutable fields, not constants. Mode comparisons rely on them
    ''' keeping distinct values.
    ''' </summary>
    Public Shared MODO_NORMAL As Integer = 0
    Public Shared MODO_AUDIENCIA As Integer = 1
    Public Shared MODO_DIBUJO As Integer = 2
    Public Shared MODO_MIDIENDO As Integer = 3
    Public Shared MODO_SELECCIONA_PUNTO_EN_PISO As Integer = 4
    Public Shared MODO_SELECCIONA_SPEAKER As Integer = 5
    Public Shared MODO_ESFERA As Integer = 6
    Public Shared MODO_COVERAGE_THE_MOVIE As Integer = 7
    Public Shared MODO_SOMBRAS As Integer = 8
    Public Shared MODO_SELECCIONA_PUNTO_EN_WIREFRAME As Integer = 9
    Public Shared MODO_AJUSTE_POSICION_SPEAKER As Integer = 10
    Public Shared MODO_RECTANGULO_SELECCIONADOR As Integer = 11 'la idea es seleccionar varios microfonos a la vez
    ''' <summary>
    ''' Once True, dibujaTextura reuses project.textura.id_textura instead of uploading the file
    ''' again.
    ''' </summary>
    Public texturaCargadaLocalmente As Boolean = False
    Public contador_utilitario As Integer = 1
    ''' <summary>
    ''' Eye point set by the constructor to (-20,-20,20) and by the setCam methods. SetupCamera
    ''' builds its view from camara, not from this point.
    ''' </summary>
    Private punto_ojo As New punto3d '---> esto es original                     
    Private numero_de_identificacion As Integer = 0
    Private project As Projecto
    Private MouseDown_punto2dEnPantalla As New Drawing.Point
    Private distancia_punto_apretado As New Drawing.Point
    Private mouse_clic_rotando As Boolean = True
    ''' <summary>
    ''' Frequency in hertz used by the field calculation. coverageTheMovie steps it through ISO
    ''' frequencies and then puts the saved value back.
    ''' </summary>
    Public frecuencia_f1 As Double = 1000
    ''' <summary>
    ''' The probe methods replace this value while they compute and restore it before returning.
    ''' </summary>
    Public ancho_de_banda As Integer = Constantes.ANCHO_BANDA_DOS_OCTAVAS
    Public auto_paint As Boolean = False
    Public fase_activada As Boolean = False
    Public modo_hd As Boolean
    Public vamosYendoDondeHayQueIr As Boolean = False
    ''' <summary>
    ''' Jagged array with slots 0 to 200. Each slot stays Nothing until a 2D array is assigned to
    ''' it.
    ''' </summary>
    Private cuadriculas(200)(,) As Integer

    '/////// cretas
    Private p2d(Dibujo_de_direct.numero_maximo_de_lineas) As Point
    Private p3d(Dibujo_de_direct.numero_maximo_de_lineas) As punto3d
    Private punto_seleccionado As New punto3d
    Private punto2dSpeaker(1000) As Point
    Public nDeSpeakerMasCercanoSeleccionando As Integer = 0
    Private mouseX As Integer
    Private MouseY As Integer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Copied from Config when the control is created. Init reads clearcolor from it.
    ''' </summary>
    Public coloresUI As ConjuntoDeColoresDeDirect = Config.coloresUI

#End Region

    ''' <summary>
    ''' Sets up the eye point, camera and sphere only. All GL state is configured later, in Init and
    ''' SetupView.
    ''' </summary>
    Public Sub New()
        punto_ojo.x = -20
        punto_ojo.y = -20
        punto_ojo.z = 20
        camara = New CamaraDeVideo
        esfera = New icoesfera_
        esfera.inicializar()
    End Sub

    Public Sub dibujaTextura()
        ' Drawing happens only when the texture is both loaded and enabled. VB's And evaluates
        ' both sides.
        If project.textura.texturaIsCargada And project.textura.estado Then
            ' If the file has disappeared, the user is told and texturaIsCargada is cleared, so
            ' later paints skip the texture until a new file is chosen.
            If System.IO.File.Exists(project.textura.texturePath) Then
                ' The file is uploaded once per control. After that the flag makes later frames
                ' reuse the stored id.
                If Not texturaCargadaLocalmente Then
                    project.textura.id_textura = cargar_textura_de_file(project.textura.texturePath)
                    texturaCargadaLocalmente = True
                End If

                Dim i As Integer
                ' Indices 0 to 4 exist, but only 1 to 4 are used, matching project.textura.p(1) to
                ' p(4).
                Dim esquinas(4) As punto3d
                For i = 1 To 4
                    esquinas(i) = New punto3d
                Next

                GL.Enable(EnableCap.Texture2D)
                ' Alpha blending lets transparent texels show the scene behind them. Blend stays
                ' enabled on return; only Texture2D is disabled.
                GL.Enable(EnableCap.Blend)
                GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)
                ' White vertex colour keeps the texture colours untinted under GL's default
                ' modulate environment.
                GL.Color3(Color.White)
                GL.BindTexture(TextureTarget.Texture2D, project.textura.id_textura)

                For i = 1 To 4
                    esquinas(i) = punto3d_a_orientacion_open_gl(project.textura.p(i))
                Next

                ' Corner 1 maps to texture (0,0), 2 to (0,1), 3 to (1,1) and 4 to (1,0).
                ' Reordering the corners flips or rotates the image.
                GL.Begin(PrimitiveType.Quads)
                GL.TexCoord2(0.0, 0.0)
                GL.Vertex3(esquinas(1).x, esquinas(1).y, esquinas(1).z)
                GL.TexCoord2(0.0, 1.0)
                GL.Vertex3(esquinas(2).x, esquinas(2).y, esquinas(2).z)
                GL.TexCoord2(1.0, 1.0)
                GL.Vertex3(esquinas(3).x, esquinas(3).y, esquinas(3).z)
                GL.TexCoord2(1.0, 0.0)
                GL.Vertex3(esquinas(4).x, esquinas(4).y, esquinas(4).z)
                GL.End()

                ' Unbinding with id 0 keeps later geometry from sampling this texture.
                GL.BindTexture(TextureTarget.Texture2D, 0)
                GL.Disable(EnableCap.Texture2D)
            Else
                MsgBox("Texture file lost", MsgBoxStyle.OkOnly)
                project.textura.texturaIsCargada = False
            End If
        End If
    End Sub

    Public Sub lanzaOpenFile_textura()
        Dim archivo As String = "C:\Users\Mivinex\Documents\Visual Studio 2010\Projects\añadir textura\aislando3opengl\87UWVJq.jpg"
        Dim dialogo As New OpenFileDialog
        ' Cancelling the dialog leaves the project's texture untouched.
        If dialogo.ShowDialog() <> DialogResult.OK Then Exit Sub
        archivo = dialogo.FileName
        project.textura.texturePath = archivo
        project.textura.textureFileName = IO.Path.GetFileName(archivo)
        ' The bitmap is opened only to read its size. The size is stored before actualizarPuntos
        ' runs, and the file is released by Using.
        Using imagen As New Bitmap(archivo)
            project.textura.anchoBitmap = imagen.Width
            project.textura.largoBitmap = imagen.Height
        End Using
        project.textura.actualizarPuntos()
        ' The image is decoded again for the upload, and only a non-zero id marks it loaded.
        ' texturaCargadaLocalmente is not changed, so if it is still False the next dibujaTextura
        ' uploads the file once more and replaces this id.
        project.textura.id_textura = cargar_textura_de_file(archivo)
        If project.textura.id_textura <> 0 Then
            project.textura.texturaIsCargada = True
        End If
    End Sub

    ''' <summary>
    ''' Needs a current GL context. The bitmap is consumed: it is disposed before returning, so
    ''' callers must not use it afterwards.
    ''' </summary>
    Public Function cargar_textura(ByVal bmp As Bitmap) As Integer
        Dim data As Imaging.BitmapData
        Dim id As Integer = GL.GenTexture()
        GL.BindTexture(TextureTarget.Texture2D, id)

        ' Format32bppArgb is stored in memory as B,G,R,A bytes, which is why the upload below
        ' declares PixelFormat.Bgra.
        data = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        GL.TexImage2D(TextureTarget.Texture2D, 0, PixelInternalFormat.Rgba, data.Width, data.Height, 0, PixelFormat.Bgra, PixelType.UnsignedByte, data.Scan0)
        bmp.UnlockBits(data)

        ' Linear filtering with no mipmaps, so only level 0 is ever defined.
        GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureMinFilter, CInt(TextureMinFilter.Linear))
        GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureMagFilter, CInt(TextureMagFilter.Linear))

        bmp.Dispose()
        Return id
    End Function

    Public Function cargar_textura_de_file(ByVal filename As String) As Integer
        ' Rejects null or blank names up front. A missing or non-image file makes the Bitmap
        ' constructor throw instead.
        If String.IsNullOrWhiteSpace(filename) Then
            Throw New ArgumentException(filename)
        End If
        Return cargar_textura(New Bitmap(filename))
    End Function

    Public Sub setControlesContainer(ByVal check As CheckBox)
        checkboxAutoDeContainer = check
    End Sub

    ''' <summary>
    ''' Blocks the calling thread for about 4 s (40 frames × 100 ms). Refresh repaints
    ''' synchronously, so each frame is shown despite Sleep.
    ''' </summary>
    Public Sub crazySpeaker()
        Dim autoPaintAnterior As Boolean
        Dim frecuenciaAnterior As Double
        Dim modoAnterior As Integer
        Dim pausa As Integer = 100

        modoAnterior = modo_de_trabajo
        autoPaintAnterior = auto_paint
        frecuenciaAnterior = frecuencia_f1

        modo_de_trabajo = MODO_COVERAGE_THE_MOVIE
        auto_paint = True

        ' Each step moves speaker 1 by 0.5 in X and turns it 10 degrees about Z, for a total of 20
        ' units and 400 degrees. Its position and rotation are not restored afterwards.
        For i As Integer = 1 To 40
            project.speaker(1).forma.setUbicacion_X(project.speaker(1).forma.getUbicacionX() + 0.5)
            project.speaker(1).forma.setRotacion_z(project.speaker(1).forma.getRotacion_z() + 10)
            Calcula_campo_sonoro()
            Me.Refresh()
            Thread.Sleep(pausa)
        Next

        modo_de_trabajo = modoAnterior
        auto_paint = autoPaintAnterior
        frecuencia_f1 = frecuenciaAnterior
        ' A final recompute under the restored mode and frequency keeps the display consistent
        ' with the saved settings.
        Calcula_campo_sonoro()
        Me.Refresh()
    End Sub

    Public Sub coverageTheMovie()
        Dim autoPaintAnterior As Boolean
        Dim frecuenciaAnterior As Double
        Dim modoAnterior As Integer
        Dim pausa As Integer = 400

        modoAnterior = modo_de_trabajo
        autoPaintAnterior = auto_paint
        frecuenciaAnterior = frecuencia_f1

        modo_de_trabajo = MODO_COVERAGE_THE_MOVIE
        auto_paint = True

        Dim i As Integer
        ' For ... Step 3 visits every third ISO index from the 50 Hz one. The 12500 Hz index is
        ' reached only if its distance from the start is a multiple of 3.
        For i = Constantes.get_numero_de_frecuencia_iso(50) To Constantes.get_numero_de_frecuencia_iso(12500) Step 3
            frecuencia_f1 = Constantes.get_frecuencia_iso(i)
            Calcula_campo_sonoro()
            Me.Refresh()
            Thread.Sleep(pausa)
        Next

        modo_de_trabajo = modoAnterior
        auto_paint = autoPaintAnterior
        frecuencia_f1 = frecuenciaAnterior
        Calcula_campo_sonoro()
        Me.Refresh()
    End Sub

    Public Sub recibe_projecto(ByVal project_ As Projecto)
        ' Stores the reference, so later changes to the project object are seen here.
        project = project_
    End Sub

    ''' <summary>
    ''' Sets all three coordinates with a single repaint, whereas each single-axis setter below
    ''' repaints on its own.
    ''' </summary>
    Public Sub setCamXYZ(ByVal X As Single, ByVal Y As Single, ByVal Z As Single)
        punto_ojo.x = X
        punto_ojo.y = Y
        punto_ojo.z = Z
        Me.Refresh()
    End Sub

    Public Sub setCamX(ByVal valor As Double)
        punto_ojo.x = valor
        Me.Refresh()
    End Sub

    Public Sub setCamY(ByVal valor As Double)
        punto_ojo.y = valor
        Me.Refresh()
    End Sub

    Public Sub setCamZ(ByVal valor As Double)
        punto_ojo.z = valor
        Me.Refresh()
    End Sub

    Private Sub Init()                                                                 ' We place our once-off initialization code here
        ' Clear colour comes from the colours captured from Config.
        GL.ClearColor(coloresUI.clearcolor)
        GL.Enable(EnableCap.DepthTest)                                                 ' This Enable call will allow for depth-testing.
        GL.DepthFunc(DepthFunction.Less)                                               ' Our DepthFunc call will set the type of test that will happen - GL_LESS means
        ' depth test passes if the incoming depth vealue is less than the stored one
        GL.ClearDepth(1.0F)                                                            ' We also need to clear the depth bit to start with 

        GL.Hint(HintTarget.PerspectiveCorrectionHint, HintMode.Nicest)                 ' Best perspective rendering

        GL.ShadeModel(ShadingModel.Smooth)                                             ' Enable smooth shading


        QFont.InvalidateViewport()                                                     'Calling this is not normally necessary unless changing your OpenGL projection/viewport and Quickfont is already initialised

    End Sub

    Private Sub SetupView()
        Dim ratio As Single = CType(Me.Width, Single)
        Dim altura As Single = CType(Me.Height, Single)
        ' Guards against a zero-height control. For example, 800×0 gives ratio 800 instead of a
        ' division by zero.
        If altura = 0.0F Then altura = 1.0F
        ratio = ratio / altura

        ' Vertical field of view of 1.04 rad (about 59.6°), with near and far planes at 1 and 1000
        ' scene units.
        Dim projection As Matrix4 = OpenTK.Matrix4.CreatePerspectiveFieldOfView(1.04F, ratio, 1.0F, 1000.0F) 'crea la matriz de proyeccion 

        GL.MatrixMode(MatrixMode.Projection) 'Specifies which matrix stack is the target for subsequent matrix operations
        GL.LoadIdentity() 'reset projection matrix, replace the current matrix with the identity matrix
        GL.LoadMatrix(projection) 'carga la nueva proyeccion. LoadMatrix repalce the current matrix with the specified matrix. The current 
        ' matrix is the projection matrix, modelview matrix, or the texture matrix 
        ' based on the current matrix mode

        GL.Viewport(0, 0, Me.Width, Me.Height) 'Set the viewport to cover the new window
    End Sub

    ''' <summary>
    ''' Declared without As, so it returns Object holding a Bitmap. Reading the front buffer
    ''' captures what is currently on screen.
    ''' </summary>
    Public Function capturaOpenGl()
        GL.ReadBuffer(ReadBufferMode.Front)  '-----> lee mintriendra estamos en el frente
        Dim Bmp As New Bitmap(Width, Height) '---> buffer de imagen
        Dim data As Imaging.BitmapData = Bmp.LockBits(ClientRectangle, Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format24bppRgb) '-> buffer de video
        ' 24bpp bitmap rows are padded to 4 bytes, which matches GL's default pack alignment of 4.
        GL.ReadPixels(0, 0, ClientSize.Width, ClientSize.Height, PixelFormat.Bgr, PixelType.UnsignedByte, data.Scan0) ' -> toma el buffer de video y lo DE POSICION de video lo entrega a data
        Bmp.UnlockBits(data) 'aca libera el buffer de video y lo entrega a bmp (posicion de mermoria de programa)
        ' GL returns rows bottom-up, so a vertical flip puts the top row first.
        Bmp.RotateFlip(RotateFlipType.RotateNoneFlipY) 'aca rota el bmp para que quede bien

        Return Bmp
    End Function

    Private Sub SetupCamera()
        'Creemos la camara
        Dim LookAt As OpenTK.Matrix4 = OpenTK.Matrix4.LookAt(CType(camara.ubicacion.x, Single), CType(camara.ubicacion.z, Single), CType(-camara.ubicacion.y, Single), CType(camara.apunta.x, Single), CType(camara.apunta.z, Single), CType(-camara.apunta.y, Single), 0.0F, 1.0F, 0.0F) 'Entrega la matriz LookAt
        GL.MatrixMode(MatrixMode.Modelview) 'Especifica "cual" es la matrix modelview afectada por las siguientes operaciones. Si hay un modo para lo que denominamos vista de la escena esta es esta
        GL.LoadIdentity() 'realiza un inicializador de matrices de proyeccion. "Identidad" 
        GL.LoadMatrix(LookAt)
    End Sub

    Public Sub display()
        Me.dibuja_EL_MUNDO()
    End Sub

    Public Sub set_numero_de_identificacion(ByVal index As Integer)
        numero_de_identificacion = index
    End Sub

    ''' <summary>
    ''' Calls actualizar_puntos for each enabled microphone before reading its lines. Each line is
    ''' drawn as its own two-vertex LineLoop in the microphone's RGB colour.
    ''' </summary>
    Public Sub dibujaMicrofonos()
        GL.Color3(Color.Black)
        GL.LineWidth(2)

        Dim p4D1 As New punto3d
        Dim p4D2 As New punto3d

        Dim i As Integer
        Dim j As Integer

        For i = 1 To project.numeroDeMics
            If project.mic(i).estado Then
                project.mic(i).image.actualizar_puntos()

                GL.Color3(System.Drawing.Color.FromArgb(project.mic(i).colorR, project.mic(i).colorG, project.mic(i).colorB))
                GL.LineWidth(2)
                For j = 1 To project.mic(i).image.numero_de_lineas

                    GL.Begin(PrimitiveType.LineLoop)

                    p4D1 = punto3d_a_orientacion_open_gl(project.mic(i).image.linea(j).p1)
                    p4D2 = punto3d_a_orientacion_open_gl(project.mic(i).image.linea(j).p2)

                    GL.Vertex3(p4D1.x, p4D1.y, p4D1.z)
                    GL.Vertex3(p4D2.x, p4D2.y, p4D2.z)

                    GL.End()

                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Uses Config's weighting as bandwidth and forces phase on while computing. Boxes are added
    ''' and authorised before speaker constants are computed, and removed at the end, after
    ''' bandwidth and phase are restored.
    ''' </summary>
    Public Sub dibujaProbesAudiencias()
        Me.project.autorizacionDeSuperficies()
        Dim estadoAncho = Me.ancho_de_banda
        Me.ancho_de_banda = Config.probeTipoDePonderacion
        Dim estadoFase = Me.fase_activada
        Me.fase_activada = True

        Dim hx As Integer = 5
        Dim hy As Integer = 5
        Dim indicadorTipoDePonderacion As String = " dBA"
        Dim spl As Double

        If Config.probeTipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_Z Then
            indicadorTipoDePonderacion = " dBZ"
        End If

        Dim mystring As String

        Me.project.añadirCajasLineArray_paraCalculos()
        Me.project.autorizacionDeCajas()

        For i = 1 To Me.project.numeroDeSpeakers

            If Me.project.speaker(i).autorizado = True Then
                Me.project.speaker(i).calcula_constantes_para_generador(True)
            End If
        Next

        Dim mic_proj As punto3d = New punto3d
        Dim mic_walk As Punto3d = New punto3d
        Dim mic_point_2d As Point = New Point

        ' Clears the text batch before refilling it, so only this pass's plane labels are drawn.
        datosParaTextoEnLote.reset()
        For i = 1 To Me.project.numeroDePlanos
            If Me.project.plano(i).autorizado = True Then
                Me.project.plano(i).actualizar_puntos()
                ' SPL is evaluated at each authorised plane's centre, after that plane's points
                ' are refreshed.
                spl = calculaSPLPonderado(Me.project.plano(i).getPuntoCentral(), Config.probeTipoDePonderacion)

                spl = Math.Round(spl)
                ' Math.Round rounds halves to even. For example, 9.4 becomes 9 and is shown as "0
                ' dB", while 9.5 becomes 10 and is kept.
                If spl < 10 Then
                    spl = 0
                End If

                mystring = spl.ToString() + " dB"
                mic_point_2d = puntoEquivalente2dEnPantalla(Me.project.plano(i).getPuntoCentral())
                datosParaTextoEnLote.tragateTextoYPunto(mystring, mic_point_2d)

            End If
        Next

        'Now the magic happens
        dibujaTextoEnCoordenadas2d_EN_LOTE(10)

        Dim indicadorTipoDePonderacion_n As String
        If Config.probeTipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_Z Then
            indicadorTipoDePonderacion_n = "SPL is dB unweighted"
        Else
            indicadorTipoDePonderacion_n = "SPL is dB A"
        End If

        ' The weighting legend appears only in normal mode.
        If getModoDeTrabajo() = Me.MODO_NORMAL Then
            dibujaTextoEnCoordenadas2d(indicadorTipoDePonderacion_n, 20, 20, 12)
        End If

        Me.ancho_de_banda = estadoAncho
        Me.fase_activada = estadoFase

        Me.project.quitarCajasLineArray_paraCalculos()

    End Sub

    ''' <summary>
    ''' Unlike the audience probes, this forces third-octave bandwidth and passes fase_activada,
    ''' which is already True here, to the speaker constants. Boxes are removed before bandwidth and
    ''' phase are restored.
    ''' </summary>
    Public Sub dibujaProbesMicrofonos()
        Dim estadoAncho = Me.ancho_de_banda
        Me.ancho_de_banda = Constantes.ANCHO_BANDA_TERCIO_OCTAVA
        Dim estadoFase = Me.fase_activada
        Me.fase_activada = True

        Dim hx As Integer = 5
        Dim hy As Integer = 5
        Dim indicadorTipoDePonderacion As String = " dBA"
        Dim spl As Double

        If Config.probeTipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_Z Then
            indicadorTipoDePonderacion = " dBZ"
        End If

        Dim mystring As String


        Me.project.añadirCajasLineArray_paraCalculos()
        Me.project.autorizacionDeCajas()

        For i = 1 To Me.project.numeroDeSpeakers

            If Me.project.speaker(i).autorizado = True Then
                Me.project.speaker(i).calcula_constantes_para_generador(Me.fase_activada)
            End If
        Next

        For i = 1 To Me.project.numeroDeMics
            If Me.project.mic(i).estado Then
                spl = calculaSPLPonderado(Me.project.mic(i).image.ubicacion, Config.probeTipoDePonderacion)
                mystring = "" & CType(Math.Round(spl), String)
                mystring = mystring & " dB"
                ' The screen point is kept on the microphone. Each label is drawn at once, 5 px
                ' right of and 5 px below it.
                Me.project.mic(i).puntoParaIndicador2d = puntoEquivalente2dEnPantalla(Me.project.mic(i).image.ubicacion)
                dibujaTextoEnCoordenadas2d(mystring, Me.project.mic(i).puntoParaIndicador2d.X + hx, Me.project.mic(i).puntoParaIndicador2d.Y + hy, 12)

            End If

        Next

        Dim indicadorTipoDePonderacion_n As String
        If Config.probeTipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_Z Then
            indicadorTipoDePonderacion_n = "SPL is dB unweighted"
        Else
            indicadorTipoDePonderacion_n = "SPL is dB A"
        End If

        If getModoDeTrabajo() = Me.MODO_NORMAL Then
            dibujaTextoEnCoordenadas2d(indicadorTipoDePonderacion_n, 20, 20, 11)
        End If

        Me.project.quitarCajasLineArray_paraCalculos()

        Me.ancho_de_banda = estadoAncho

        Me.fase_activada = estadoFase

    End Sub

    ''' <summary>
    ''' Sums nine octave bands as power and converts the sum back to dB. Two bands at 90 dB give
    ''' 10^9 + 10^9 = 2×10^9, or about 93.0 dB. With A weighting, a single 90 dB band at 31 Hz gives
    ''' 10^9 × 0.0107² ≈ 1.14×10^5, or about 50.6 dB. Any type other than A is summed unweighted.
    ''' </summary>
    Public Function calculaSPLPonderado(ByVal p As punto3d, ByVal tipoDePonderacion As Integer)
        Dim khz() As Double = {31, 63, 125, 250, 500, 1000, 2000, 4000, 8000}
        ' Weights are linear amplitude ratios, squared below to weight the band power. They are
        ' aligned index by index with khz, so both arrays must keep nine entries to match the loop
        ' bound of 8. For example, 0.0107 is about -39.4 dB at 31 Hz.
        Dim corrAweightingForKhz() As Double = {0.0107, 0.048977, 0.156675, 0.37153, 0.69183, 1, 1.1481, 1.122, 0.881}
        Dim wTotalResultadoLineal As Double
        Dim spl As Double
        Dim splTotal As Double = 0
        wTotalResultadoLineal = 0

        Dim a As Integer
        Dim b As Integer = 8
        For a = 0 To b
            spl = project.calculaSplLentoPara_R_F(p, khz(a), False)
            ' Converts band dB to relative power so the bands can be added linearly.
            spl = 10 ^ (spl / 10)
            If tipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_A Then
                spl = spl * corrAweightingForKhz(a) ^ 2
            End If
            wTotalResultadoLineal = wTotalResultadoLineal + spl

        Next
        ' A zero total makes Math.Log10 return negative infinity, which is then returned as the
        ' level.
        splTotal = 10 * (Math.Log10(wTotalResultadoLineal))

        Return (splTotal)

    End Function

    ''' <summary>
    ''' Declared without As, so it returns the mode boxed as Object, and callers compare it
    ''' late-bound.
    ''' </summary>
    Public Function getModoDeTrabajo()
        Return Me.modo_de_trabajo
    End Function

    ''' <summary>
    ''' Values that match no branch leave the mode unchanged, including MODO_COVERAGE_THE_MOVIE,
    ''' which only the animations set. Audience, measuring and wireframe modes call marca_puntos_2d
    ''' on entry.
    ''' </summary>
    Public Sub setModoDeTrabajo(ByVal i As Integer)

        If i = MODO_NORMAL Then
            modo_de_trabajo = MODO_NORMAL

        ElseIf i = Me.MODO_AUDIENCIA Then
            modo_de_trabajo = Me.MODO_AUDIENCIA
            ' Audience mode sets this flag to True, while the floor-point mode sets it to False
            ' and resets its own point data.
            datosModoAudiencia.recibiendoAudienciaYNoPunto = True
            Me.marca_puntos_2d()

        ElseIf i = Me.MODO_DIBUJO Then

            modo_de_trabajo = Me.MODO_DIBUJO

        ElseIf i = Me.MODO_MIDIENDO Then
            modo_de_trabajo = Me.MODO_MIDIENDO
            Me.marca_puntos_2d()

        ElseIf i = Me.MODO_SELECCIONA_PUNTO_EN_PISO Then
            modo_de_trabajo = Me.MODO_SELECCIONA_PUNTO_EN_PISO
            datosModoAudiencia.recibiendoAudienciaYNoPunto = False
            datosModoPuntoPiso.reset()

        ElseIf i = Me.MODO_SELECCIONA_SPEAKER Then
            modo_de_trabajo = Me.MODO_SELECCIONA_SPEAKER
            marcaUbicaciones2dDeSpeakers()

        ElseIf i = Me.MODO_ESFERA Then
            ' The sphere is computed before the mode switches, so if calculaEsfera throws, the
            ' previous mode stays.
            calculaEsfera()
            modo_de_trabajo = Me.MODO_ESFERA

        ElseIf i = Me.MODO_SOMBRAS Then
            modo_de_trabajo = Me.MODO_SOMBRAS

        ElseIf i = Me.MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            modo_de_trabajo = Me.MODO_SELECCIONA_PUNTO_EN_WIREFRAME
            Me.marca_puntos_2d()
            datosModoPuntoEnWireframe.reset()
        ElseIf i = Me.MODO_AJUSTE_POSICION_SPEAKER Then
            modo_de_trabajo = Me.MODO_AJUSTE_POSICION_SPEAKER
        ElseIf i = Me.MODO_RECTANGULO_SELECCIONADOR Then
            modo_de_trabajo = Me.MODO_RECTANGULO_SELECCIONADOR
        End If

    End Sub

End Class
