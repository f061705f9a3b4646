''' <summary>
''' Draws a side view of a line array into PictureBox1, using the x and z coordinates of its boxes
''' and subwoofers. An optional colour map of sound level can be drawn underneath. Each redraw
''' builds a new bitmap in a fixed order: the level map if generarBool is set, then the labelled
''' grid, then the wireframes. The bitmap then replaces the PictureBox image. The four pixel/world
''' conversion functions share ancho, alto, xIzquierdo and yAbajo, so _inicializar must run before
''' any drawing, and alto is recomputed at the start of every redraw. The level calculations
''' overwrite frecuenciaParaGenerar and the amplitude fields on the local array's elements.
''' </summary>
Public Class SideView
    ''' <summary>
    ''' Frequency used by the level calculations; generador and calcula_spl_en3 overwrite it, and
    ''' calcula_spl_en2 reads it instead of its own f1 argument.
    ''' </summary>
    Public frecuenciaParaGenerar As Double = 1000.0
    Public lineArrayExterno As Line_array 'El obtiene el array directamente de la fabrica
    ''' <summary>
    ''' Local copy that is redrawn and measured, so zeroing its placement never touches
    ''' lineArrayExterno.
    ''' </summary>
    Private lineArray As New Line_array 'Para obtener el array local a generar

    ''''''''''''''''''''''''''''''''''''''''''''
    'Para gestionar la grafica su colores i eso
    Private colorFondo As Color = Drawing.Color.White
    Private colorRejillas As Color = Color.Blue
    Private ColorElementos As Color = Color.Black 'Solo para las lineas no para los textos
    Private generarBool As Boolean = False
    Private lapizRejillas As Pen = New Pen(Drawing.Color.Black, 1)
    Private lapiz As Pen = New Pen(Drawing.Color.Blue, 1)
    Private lapizSPL As Pen = New Pen(Drawing.Color.Red, 0.0)
    ''' <summary>
    ''' Pixel spacing of the grid lines: vertical lines every 100 px from x=50, horizontal lines
    ''' every 50 px from y=25.
    ''' </summary>
    Private separacion_horizontal_de_rejillas As Integer = 100
    Private separacion_vertical_de_rejillas As Integer = 50
    ''' <summary>
    ''' World width shown across the picture; alto is derived from it and the picture's aspect ratio
    ''' on each redraw.
    ''' </summary>
    Private ancho As Double
    Private alto As Double
    ''' <summary>
    ''' World coordinates at the left edge and the bottom edge of the picture; with ancho and alto
    ''' they fix the whole mapping.
    ''' </summary>
    Private xIzquierdo As Double
    Private yAbajo As Double
    Private brushLetras As Brush = Brushes.Black
    '''''''''''''''''''''''''''''''''''''''''''''

    Dim Escala As Double = 0.01

    Public contenedor As Contenedor_opengl2

    Public soundfield As SoundField_Open_Gl


    ''' <summary>
    ''' contenedor must be assigned before this runs, because soundfield is read from it here. The
    ''' pens are rebuilt so they pick up the current colour fields.
    ''' </summary>
    Public Sub _inicializar()

        Me.soundfield = contenedor.soundfield


        lapizSPL = New Pen(Drawing.Color.Red, 0.0)
        lapiz = New Pen(ColorElementos, 1)
        lapizRejillas = New Pen(colorRejillas, 1)

        ' The default view spans 60 world units horizontally, from x=-10 to x=50, with the bottom
        ' edge at z=-2 so the ground line z=0 sits just above the labels.
        ancho = 60
        xIzquierdo = -10
        yAbajo = -2

        Me.lineArray = New Line_array

    End Sub

    ''' <summary>
    ''' Copies the external array, then clears its rotation and x/y location so it is always drawn
    ''' at the origin. z is left alone, so the height above ground is kept.
    ''' </summary>
    Public Sub autoCopiaLineArray()
        Me.lineArray.autoCopiarOtroLineArray(Me.lineArrayExterno)
        Me.lineArray.rotacionBumper = 0
        Me.lineArray.ubicacion.y = 0
        Me.lineArray.ubicacion.x = 0

    End Sub

    ''' <summary>
    ''' Must be called after _inicializar, since the mapping needs ancho.
    ''' </summary>
    Public Sub dibujaElMundo()
        ' Keeps world units square. Example: ancho 60 on a 600x300 picture gives alto = 60*300/600
        ' = 30, so z runs from -2 to 28.
        alto = ancho * PictureBox1.Height / PictureBox1.Width

        Dim image As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim g2d As Graphics = Graphics.FromImage(image)
        g2d.Clear(Me.colorFondo)
        ' The level map is drawn first so the grid and wireframes stay visible on top of it.
        If Me.generarBool = True Then
            g2d = generador(g2d)
        End If
        g2d = dibuja_rejillas(g2d)
        g2d = Me.dibujaLineArray(g2d)

        ' The old image is disposed only after the new one is assigned, so the PictureBox never
        ' holds a disposed bitmap.
        Dim imagenAnterior As Image = PictureBox1.Image
        PictureBox1.Image = image 'Esto hace que se dibuje en la caja este
        If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
        g2d.Dispose()


    End Sub

    ''' <summary>
    ''' Labels each grid line with its world coordinate rounded to one decimal. The bottom 30 px and
    ''' left 50 px stay free of lines for the labels.
    ''' </summary>
    Private Function dibuja_rejillas(ByVal g2d As Graphics)
        Dim Font As New Font("arial", 9)
        Dim letraAImprimir As String
        Dim intervalo As Integer = 0

        Dim sFormat = New StringFormat()
        sFormat.Alignment = StringAlignment.Center

        ' Example with width 600 and ancho 60: the lines fall at pixels 50, 150, …, 550 and are
        ' labelled -5, 5, …, 45.
        For x = 50 To PictureBox1.Width Step separacion_horizontal_de_rejillas
            letraAImprimir = Math.Round(xDePixelAReal(x) * 10) / 10
            g2d.DrawString(letraAImprimir, Font, brushLetras, x, PictureBox1.Height - 20, sFormat)
            g2d.DrawLine(lapizRejillas, x, PictureBox1.Height - 30, x, 0)
        Next

        ' The loop stops one spacing before the bottom edge so no horizontal line crosses the x
        ' labels.
        For y = 25 To PictureBox1.Height - separacion_vertical_de_rejillas Step separacion_vertical_de_rejillas
            letraAImprimir = Math.Round(yDePixelAReal(y) * 10) / 10
            g2d.DrawString(letraAImprimir, Font, brushLetras, 10, y - 7)
            g2d.DrawLine(lapizRejillas, 50, y, PictureBox1.Width, y)
        Next
        Font.Dispose()
        sFormat.Dispose()
        Return g2d
    End Function

    ''' <summary>
    ''' Pixel to world on x: i*ancho/Width + xIzquierdo. Example: width 600, pixel 100 gives 100*0.1
    ''' - 10 = 0.
    ''' </summary>
    Public Function xDePixelAReal(ByVal i As Integer)
        'De pixeles a valor real
        xDePixelAReal = ((i) * (ancho / (PictureBox1.Width))) + xIzquierdo
    End Function

    Public Function yDePixelAReal(ByVal i As Integer)
        ' Pixel rows grow downward, so Height - i flips the axis. Example: height 300, alto 30:
        ' row 300 gives -2, row 0 gives 28.
        yDePixelAReal = ((PictureBox1.Height - (i)) * ((alto) / (PictureBox1.Height))) + yAbajo
    End Function

    'De valor real a pixel:
    Public Function yDeRealAPixel(ByVal y As Double)
        ' Inverse of yDePixelAReal, rounded to whole pixels. Example: z=0 with alto 30 and height
        ' 300 gives 300 - 2/0.1 = 280.
        y = PictureBox1.Height - ((y - yAbajo) / (alto / PictureBox1.Height))
        yDeRealAPixel = CInt(Math.Round(y))
    End Function

    Public Function xDeRealAPixel(ByVal x As Double)
        ' Inverse of xDePixelAReal. Example: x=0 with ancho 60 and width 600 gives 10/0.1 = 100.
        x = (x - xIzquierdo) / (ancho / PictureBox1.Width)
        xDeRealAPixel = CInt(Math.Round(x))
    End Function


    ''' <summary>
    ''' Draws every face of each subwoofer and box as a polyline from vertex 1 to its last vertex,
    ''' projected onto x (horizontal) and z (vertical).
    ''' </summary>
    Public Function dibujaLineArray(ByVal g2d As Graphics)
        Dim x As Integer
        Dim x2 As Integer
        Dim y As Integer
        Dim y2 As Integer
        Dim dimension_frontal As Double
        Dim conFase As Boolean

        ' Recopied on every redraw so changes to the external array show up, always at the origin.
        autoCopiaLineArray()
        ' When the array is off, only the grid is drawn.
        If Me.lineArray.isOn() = False Then Return g2d
        lineArray.actualizarPuntos()
        'Dibuja la grafica
        For i = 1 To lineArray.numeroDeSubs
            '//////////////////////////////////////////////////////////
            'Obtemos el wire de los subs
            '//////////////////////////////////////////////////////////

            lineArray.subbajo(i).actualizar_wireframe()
            ' Wireframes are rebuilt before reading the vertices, so they follow the copied
            ' positions.
            For j = 1 To lineArray.subbajo(i).forma.numero_de_caras
                'Cara j
                For k = 1 To lineArray.subbajo(i).forma.cara(j).numero_de_vertices - 1
                    'Para todos los puntos de la cara:
                    x = xDeRealAPixel(lineArray.subbajo(i).forma.cara(j).p(k).x)
                    ' z is plotted upward, which turns this into a side elevation; y is dropped.
                    y = yDeRealAPixel(lineArray.subbajo(i).forma.cara(j).p(k).z)
                    x2 = xDeRealAPixel(lineArray.subbajo(i).forma.cara(j).p(k + 1).x)
                    y2 = yDeRealAPixel(lineArray.subbajo(i).forma.cara(j).p(k + 1).z)
                    g2d.DrawLine(lapiz, x, y, x2, y2)
                Next
            Next
        Next
        ' Boxes are drawn like the subwoofers, plus an aiming line for each box.
        For i = 1 To lineArray.numeroDeCajas
            '//////////////////////////////////////////////////////////
            'Obtemos el wire de las cajas
            '//////////////////////////////////////////////////////////

            lineArray.caja(i).actualizar_wireframe()
            For j = 1 To lineArray.caja(i).forma.numero_de_caras
                'Cara j
                For k = 1 To lineArray.caja(i).forma.cara(j).numero_de_vertices - 1
                    'Para todos los puntos de la cara:
                    x = xDeRealAPixel(lineArray.caja(i).forma.cara(j).p(k).x)
                    y = yDeRealAPixel(lineArray.caja(i).forma.cara(j).p(k).z)
                    x2 = xDeRealAPixel(lineArray.caja(i).forma.cara(j).p(k + 1).x)
                    y2 = yDeRealAPixel(lineArray.caja(i).forma.cara(j).p(k + 1).z)
                    g2d.DrawLine(lapiz, x, y, x2, y2)
                Next
            Next

            'Dibuja la punta:
            dimension_frontal = 60
            ' The aiming line starts at the box location and runs 60 world units along
            ' p_vector_laser, projected onto x and z. With the default view it can reach the right
            ' edge.
            x = xDeRealAPixel(lineArray.caja(i).forma.ubicacion.x)
            y = yDeRealAPixel(lineArray.caja(i).forma.ubicacion.z)
            x2 = xDeRealAPixel(lineArray.caja(i).forma.ubicacion.x + lineArray.caja(i).forma.p_vector_laser.x * dimension_frontal)
            y2 = yDeRealAPixel(lineArray.caja(i).forma.ubicacion.z + lineArray.caja(i).forma.p_vector_laser.z * dimension_frontal)
            g2d.DrawLine(lapiz, x, y, x2, y2)

        Next

        Return g2d
    End Function


    ''' <summary>
    ''' Level at a point for a band setting. For each frequency, every box and subwoofer
    ''' contributes. With conFase their amplitudes are added as phasors and the magnitude is taken.
    ''' Without it, each amplitude is squared (10^(2·log10 a) = a²) and added as power. Band
    ''' magnitudes are averaged, then 20·log10 is applied with phase or 10·log10 without. Example:
    ''' two sources of amplitude 1 at phase 0 give 20·log10 2 ≈ 6.02 with phase, and 10·log10 2 ≈
    ''' 3.01 without.
    ''' </summary>
    Private Function calcula_spl_en3(ByVal p1 As punto3d, ByVal f1 As Double, ByVal conFase As Boolean, ByVal ancho_de_banda As Integer)
        'Se da un punto 3d y calcula el spl generado en ese punto
        Dim spl_final As Double
        Dim acumulador_suma_spl As Double
        Dim f(), frecuenciaParaGenerarspl() As Double
        Dim indices() As Integer

        Dim reales As Double
        Dim imaginario As Double
        Dim maximo As Double

        ReDim f(10)
        ReDim indices(10)
        'Ponderacion A:
        ReDim frecuenciaParaGenerarspl(8)
        ' Index j matches f(j) in the Z and A weighting cases; only the A case multiplies these
        ' factors into the band magnitude. They are amplitude ratios, squared where the band
        ' holds power, without phase.
        frecuenciaParaGenerarspl(0) = 0.0107
        frecuenciaParaGenerarspl(1) = 0.048977
        frecuenciaParaGenerarspl(2) = (0.156675)
        frecuenciaParaGenerarspl(3) = (0.37153)
        frecuenciaParaGenerarspl(4) = (0.69183)
        frecuenciaParaGenerarspl(5) = (1.0#)
        frecuenciaParaGenerarspl(6) = (1.1481)
        frecuenciaParaGenerarspl(7) = (1.122)
        frecuenciaParaGenerarspl(8) = (0.881)


        'Para sumar las energias a este punto desde todos los subwoofer calculados:
        Dim j, i As Integer
        'Ver de precalcular si se quiere:
        Dim B As Double = 5.43

        ' ISO band index of f1; neighbouring bands are looked up from it by stepping the index.
        Dim num As Integer = get_numero_de_frecuencia_iso(f1)

        f(0) = f1 : indices(0) = num
        Dim repeticiones As Integer = 0
        ' Number of extra bands beyond f(0). A third octave uses f1 alone; one octave adds the
        ' bands at num±1 (three in all); two octaves adds num±1 and num±2 (five). An unmatched
        ' value leaves repeticiones at 0, so only f1 is used.
        Select Case ancho_de_banda
            Case ANCHO_BANDA_TERCIO_OCTAVA
                repeticiones = 0
            Case ANCHO_BANDA_UNA_OCTAVA
                repeticiones = 2
                f(1) = get_frecuencia_iso(num - 1)
                f(2) = get_frecuencia_iso(num + 1)

                indices(0) = get_numero_de_frecuencia_iso(f(0))
                indices(1) = get_numero_de_frecuencia_iso(f(1))
                indices(2) = get_numero_de_frecuencia_iso(f(2))
            Case ANCHO_BANDA_DOS_OCTAVAS
                repeticiones = 4
                f(1) = get_frecuencia_iso(num - 1)
                f(2) = get_frecuencia_iso(num + 1)
                f(3) = get_frecuencia_iso(num - 2)
                f(4) = get_frecuencia_iso(num + 2)

                indices(0) = get_numero_de_frecuencia_iso(f(0))
                indices(1) = get_numero_de_frecuencia_iso(f(1))
                indices(2) = get_numero_de_frecuencia_iso(f(2))
                indices(3) = get_numero_de_frecuencia_iso(f(3))
                indices(4) = get_numero_de_frecuencia_iso(f(4))
            ' Z and A both use nine fixed octave centres from 31 to 8000, replacing f1; they
            ' differ only in the weighting applied further down.
            Case ANCHO_BANDA_PONDERACION_Z
                repeticiones = 8

                f(0) = 31
                f(1) = 63
                f(2) = 125
                f(3) = 250
                f(4) = 500
                f(5) = 1000
                f(6) = 2000
                f(7) = 4000
                f(8) = 8000

                indices(0) = get_numero_de_frecuencia_iso(f(0))
                indices(1) = get_numero_de_frecuencia_iso(f(1))
                indices(2) = get_numero_de_frecuencia_iso(f(2))
                indices(3) = get_numero_de_frecuencia_iso(f(3))
                indices(4) = get_numero_de_frecuencia_iso(f(4))
                indices(5) = get_numero_de_frecuencia_iso(f(5))
                indices(6) = get_numero_de_frecuencia_iso(f(6))
                indices(7) = get_numero_de_frecuencia_iso(f(7))
                indices(8) = get_numero_de_frecuencia_iso(f(8))
            Case ANCHO_BANDA_PONDERACION_A
                repeticiones = 8

                f(0) = 31
                f(1) = 63
                f(2) = 125
                f(3) = 250
                f(4) = 500
                f(5) = 1000
                f(6) = 2000
                f(7) = 4000
                f(8) = 8000

                indices(0) = get_numero_de_frecuencia_iso(f(0))
                indices(1) = get_numero_de_frecuencia_iso(f(1))
                indices(2) = get_numero_de_frecuencia_iso(f(2))
                indices(3) = get_numero_de_frecuencia_iso(f(3))
                indices(4) = get_numero_de_frecuencia_iso(f(4))
                indices(5) = get_numero_de_frecuencia_iso(f(5))
                indices(6) = get_numero_de_frecuencia_iso(f(6))
                indices(7) = get_numero_de_frecuencia_iso(f(7))
                indices(8) = get_numero_de_frecuencia_iso(f(8))

        End Select

        Dim spl_final_linear As Double
        Dim pSumado As New punto3d
        pSumado.x = p1.x

        pSumado.y = p1.y

        pSumado.z = p1.z


        ' Each pass handles one band. reales and imaginario are reset at the end of the pass so
        ' bands never mix phasors.
        For j = 0 To repeticiones
            'Para cada posicion frente a esta:
            Me.frecuenciaParaGenerar = f(j)
            'Aca se trata de esta forma para poder acumular los subgrabes que se proporejan
            For i = 1 To lineArray.numeroDeCajas
                '///////////////////////////////////////////////////////////////////
                'Calcular el spl por puntos:

                lineArray.caja(i).calcula_spl_3d_lento(pSumado, Me.frecuenciaParaGenerar)

                ' This writes the squared value back into the box's amplitude field; the sum below
                ' reads it from there.
                If conFase = False Then
                    lineArray.caja(i).amplitud = 10 ^ (2 * Math.Log10(lineArray.caja(i).amplitud))
                End If

                ' With phase, each source adds amplitude·(cos φ, sin φ). Without it, imaginario
                ' stays 0, so the magnitude below equals the summed power.
                If conFase Then
                    'Sumar con fase
                    reales = reales + lineArray.caja(i).amplitud * Math.Cos(lineArray.caja(i).angulo_de_fase)
                    imaginario = imaginario + lineArray.caja(i).amplitud * Math.Sin(lineArray.caja(i).angulo_de_fase)
                Else
                    'Sumar sin fase
                    reales = reales + lineArray.caja(i).amplitud
                    imaginario = 0
                End If
                '///////////////////////////////////////////////////////////////////
            Next i


            'Rehacer tambien para los sub:
            For i = 1 To lineArray.numeroDeSubs
                '///////////////////////////////////////////////////////////////////
                'Calcular el spl por puntos:
                lineArray.subbajo(i).calcula_spl_3d_lento(pSumado, Me.frecuenciaParaGenerar)


                If conFase = False Then
                    lineArray.subbajo(i).amplitud = 10 ^ (2 * Math.Log10(lineArray.subbajo(i).amplitud))
                End If

                If conFase Then
                    'Sumar con fase
                    reales = reales + lineArray.subbajo(i).amplitud * Math.Cos(lineArray.subbajo(i).angulo_de_fase)
                    imaginario = imaginario + lineArray.subbajo(i).amplitud * Math.Sin(lineArray.subbajo(i).angulo_de_fase)
                Else
                    'Sumar sin fase
                    reales = reales + lineArray.subbajo(i).amplitud
                    imaginario = 0
                End If
                '///////////////////////////////////////////////////////////////////
            Next i
            '/////////////////////////////////////////////////////////

            maximo = Math.Sqrt(imaginario * imaginario + reales * reales)

            ' With phase the band holds amplitude, so the factor is applied as is; without phase
            ' the band holds power, so the factor is squared.
            If ancho_de_banda = ANCHO_BANDA_PONDERACION_A Then
                maximo = maximo * If(conFase, frecuenciaParaGenerarspl(j), frecuenciaParaGenerarspl(j) ^ 2) 'Ya esta en dba
            End If

            ' Bands are summed linearly before the logarithm; a level of zero in every band gives
            ' Log10(0), which is negative infinity.
            acumulador_suma_spl += maximo

            imaginario = 0
            reales = 0
        Next j

        '/////////////////////////////////////////////////////////

        If ancho_de_banda = ANCHO_BANDA_PONDERACION_A Then
            ' Both branches take the plain mean over repeticiones+1 bands. Example: one octave
            ' divides by 3.
            spl_final_linear = acumulador_suma_spl / (repeticiones + 1)
        Else
            spl_final_linear = acumulador_suma_spl / (repeticiones + 1)
        End If

        ' 20 for a summed pressure amplitude, 10 for a summed power, so both give the same dB
        ' scale.
        If conFase Then
            spl_final = 20 * Math.Log10(spl_final_linear)
        Else
            spl_final = 10 * Math.Log10(spl_final_linear)
        End If

        Return spl_final

    End Function


    ''' <summary>
    ''' Single-frequency level from the boxes only, at Me.frecuenciaParaGenerar. It combines them
    ''' the same way as calcula_spl_en3, without band averaging or weighting.
    ''' </summary>
    Private Function calcula_spl_en2(ByVal p1 As punto3d, ByVal f1 As Double, ByVal conFase As Boolean)
        'Se da un punto 3d y calcula el spl generado en ese punto
        Dim spl_final As Double
        Dim spl_final_linear As Double

        Dim reales As Double
        Dim imaginario As Double
        Dim amplitud As Double

        Dim pSumado As New punto3d

        pSumado.x = p1.x

        pSumado.y = p1.y

        pSumado.z = p1.z
        For i = 1 To lineArray.numeroDeCajas
            '///////////////////////////////////////////////////////////////////
            'Calcular el spl por puntos:

            lineArray.caja(i).calcula_spl_3d_lento(pSumado, Me.frecuenciaParaGenerar)

            If conFase = False Then
                lineArray.caja(i).amplitud = 10 ^ (2 * Math.Log10(lineArray.caja(i).amplitud))
            End If

            If conFase Then
                'Sumar con fase
                reales = reales + lineArray.caja(i).amplitud * Math.Cos(lineArray.caja(i).angulo_de_fase)
                imaginario = imaginario + lineArray.caja(i).amplitud * Math.Sin(lineArray.caja(i).angulo_de_fase)
            Else
                'Sumar sin fase
                reales = reales + lineArray.caja(i).amplitud
                imaginario = 0
            End If
            '///////////////////////////////////////////////////////////////////
        Next i

        ' Without phase this magnitude is the sum of the squared amplitudes, which is why 10·log10
        ' follows in that case.
        amplitud = Math.Sqrt(imaginario * imaginario + reales * reales)

        If conFase Then
            spl_final = 20 * Math.Log10(amplitud)
        Else
            spl_final = 10 * Math.Log10(amplitud)
        End If
        Return spl_final

    End Function

    ''' <summary>
    ''' Phase-summed level from the boxes, evaluated with calcula_spl_3d_rapido at the ISO band
    ''' index for 1000 Hz whatever f1 is.
    ''' </summary>
    Private Function calcula_spl_en(ByVal p1 As punto3d, ByVal f1 As Double)
        'Se da un punto 3d y calcula el spl generado en ese punto
        Dim acumulador_suma_spl As Double
        'Para sumar las energias a este punto desde todos los subwoofer calculados:
        Dim j, subwoofers, i As Integer
        Dim pSumado As New punto3d
        pSumado.x = p1.x

        pSumado.y = p1.y

        pSumado.z = p1.z
        Dim spl_final_linear As Double
        Dim conFase As Boolean
        Dim reales As Double
        Dim imaginario As Double
        Dim spl_final As Double
        Dim amplitud As Double


        ' Phase summing is fixed on, and the outer loop runs once (j = 0 only).
        conFase = True
        subwoofers = 0

        '################################################################
        For j = 0 To subwoofers
            '################################################################
            For i = 1 To lineArray.numeroDeCajas
                '///////////////////////////////////////////////////////////////////
                'Calcular el spl por puntos:
                f1 = frecuenciaParaGenerar

                ' The third argument is passed as True regardless of the conFase local.
                lineArray.caja(i).calcula_spl_3d_rapido(pSumado, get_numero_de_frecuencia_iso(1000.0), True)
                If conFase Then
                    'Sumar con fase
                    reales = reales + lineArray.caja(i).amplitud * Math.Cos(lineArray.caja(i).angulo_de_fase)
                    imaginario = imaginario + lineArray.caja(i).amplitud * Math.Sin(lineArray.caja(i).angulo_de_fase)
                Else
                    'Sumar sin fase
                    reales = reales + lineArray.caja(i).amplitud
                    imaginario = 0
                End If
                '///////////////////////////////////////////////////////////////////
            Next i

            amplitud = Math.Sqrt(imaginario * imaginario + reales * reales)
            acumulador_suma_spl += amplitud
            reales = 0
            imaginario = 0
        Next j
        '################################################################
        spl_final_linear = acumulador_suma_spl

        If conFase Then
            spl_final = 20 * Math.Log10(spl_final_linear)
        Else
            spl_final = 10 * Math.Log10(spl_final_linear)
        End If

        ' Levels below 1 are clamped to 0, so weak or empty sums, including Log10(0), never reach
        ' the colour scale as negatives.
        If spl_final < 1 Then
            Return 0
        End If

        ' reduccionPorSignalType is added only after the clamp, so a point returned as 0 gets no
        ' offset.
        Return spl_final + reduccionPorSignalType

    End Function

    ''' <summary>
    ''' Paints the level map. Every 4 px in x and y, the pixel is mapped to world (x, z) with y=0,
    ''' and a short stroke coloured by get_color_from_spl is drawn there.
    ''' </summary>
    Private Function generador(ByVal g2d As Graphics)
        Dim posicion As New punto3d
        Dim spl As Double = 0.0
        Dim x1 As Double
        Dim y1 As Double

        ' The boxes precompute constants for the current phase setting before the many per-point
        ' calls below.
        For i = 1 To lineArray.numeroDeCajas
            lineArray.caja(i).calcula_constantes_para_generador(Me.soundfield.fase_activada)
        Next

        ' A 7 px pen on a 2 px diagonal stroke covers roughly the 4 px step, so the samples merge
        ' into a continuous map.
        lapizSPL.Width = 7

        frecuenciaParaGenerar = soundfield.frecuencia_f1

        If lineArray.isOn() Then
            ' The loop bounds come from the control's own Width and Height, not from
            ' PictureBox1's.
            For x = 1 To Me.Width Step 4
                For y = 0 To Me.Height Step 4
                    x1 = xDePixelAReal(x)
                    y1 = yDePixelAReal(y)
                    posicion.x = x1
                    posicion.y = 0
                    posicion.z = y1
                    ' Points at or below the ground line z=0 get level 0 and skip the costly
                    ' calculation.
                    If posicion.z <= 0 Then
                        spl = 0.0
                    Else
                        spl = calcula_spl_en3(posicion, soundfield.frecuencia_f1, Me.soundfield.fase_activada, Me.soundfield.ancho_de_banda)
                    End If
                    lapizSPL.Color = get_color_from_spl(spl)
                    g2d.DrawLine(lapizSPL, x, y, x + 2, y + 2)
                Next
            Next
        End If

        Return g2d
    End Function

    Private Sub PictureBox1_Resize(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub

    Public Sub mouseMove()


    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Shows the cursor's world coordinates, rounded to one decimal, using the same mapping as
        ' the grid labels.
        Label1.Text = Math.Round(xDePixelAReal(e.X) * 10) / 10 & " , " & Math.Round(yDePixelAReal(e.Y) * 10) / 10
    End Sub

    ''' <summary>
    ''' The level map is costly, so the flag is on for this one redraw only; later redraws draw just
    ''' the grid and wireframes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.generarBool = True

        dibujaElMundo()
        Me.generarBool = False

    End Sub
End Class
