' Two shared routines of Models each add one speaker model to the shared speakerModel array. Each
' first increments numero_de_modelos_speaker and builds the model in that slot, then sets weight
' (pounds converted by factorLibrasKg), power rating and maximum SPL, and fills forma's 1-based
' cara/vertice arrays with the enclosure faces. The TH MINI routine derives per-band offsets and a
' full angle table from a pattern produced by zzz_crear_patron_thmini, then reorients its box.
' SBH20 instead passes an embedded text resource to a loader before defining its nine-face shape.
' Both rely on the counter and array as shared state.
Option Strict Off
Option Explicit On

Imports OpenTK.Graphics.OpenGL
Imports OpenTK

Partial Public Class Models

    ''' <summary>
    ''' Registers the TH MINI model. The order of steps matters: offsets are read from the raw
    ''' index-0 levels before normalisation zeroes them, and the angle spreading must run before the
    ''' odd-index interpolation and the final row copy.
    ''' </summary>
    Private Shared Sub thmini()
        ' The counter is increased before the slot is used, so it equals the index of the model
        ' being built, and every later reference to speakerModel(numero_de_modelos_speaker) in
        ' this routine means that new model.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        speakerModel(numero_de_modelos_speaker) = New Model("TH MINI")
        speakerModel(numero_de_modelos_speaker).setPesoKg(factorLibrasKg * 76)
        speakerModel(numero_de_modelos_speaker).setPowerRating(700)

        With speakerModel(numero_de_modelos_speaker)

            .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
            .setMaxSpl(132.0#)

            ' The pattern must exist before anything below reads .patron. The first index (1..31)
            ' is the frequency band and the third index (0..36) holds angle samples that are later
            ' spread over 0..72.
            zzz_crear_patron_thmini(speakerModel(numero_de_modelos_speaker))
            ' ref starts at -1000 so that any real level replaces it, and after the loop it holds
            ' the largest patron(l,0,0) over bands 1..31.
            Dim ref As Double = -1000
            For l = 1 To 31
                If .patron(l, 0, 0) > ref Then ref = .patron(l, 0, 0)
            Next
            ' Offsets are relative to the loudest band: it gets 0 and every other band a negative
            ' value. For example, levels of 120 and 114 give 0 and -6.
            For l = 1 To 31
                .reduccion_frecuencia(l) = .patron(l, 0, 0) - ref
            Next
            ' The band for 20 is forced to 6 below the band for 25, whatever the pattern produced
            ' there.
            .reduccion_frecuencia(get_numero_de_frecuencia_iso(20)) = .reduccion_frecuencia(get_numero_de_frecuencia_iso(25)) - 6
            ' From the band for 200 up to band 31, each value becomes the previous one minus 12,
            ' so the drop accumulates. If the band before it is -3, the results are -15, then -27,
            ' and so on. The offsets computed for these bands from the pattern are discarded.
            For l = get_numero_de_frecuencia_iso(200) To 31
                .reduccion_frecuencia(l) = .reduccion_frecuencia(l - 1) - 12
            Next
            'normaliza a cada frecuencia a 0º
            For f = 1 To 31
                ' h is read before the inner loop because the w = 0 entry is set to 0 on the first
                ' pass. Reading it inside the loop would subtract 0 from all later angles.
                Dim h = .patron(f, 0, 0)
                For w = 0 To 36
                    .patron(f, 0, w) = .patron(f, 0, w) - h
                Next
            Next
            'extiende todos los patrones hasta -180º
            Dim g As Integer
            ' Spreads the 37 samples onto the even slots 0..72 (slot g moves to 2g). g runs
            ' downward because the target 2g is never below g. Going upward, g = 1 would overwrite
            ' slot 2 before g = 2 reads it.
            For f = 1 To 31
                For w = 0 To 36
                    For g = 36 To 0 Step -1
                        .patron(f, w, g * 2) = .patron(f, w, g)
                    Next
                Next
            Next
            'extiende -175 a 175
            For f = 1 To 31
                For w = 0 To 36
                    ' Each odd slot from 1 to 71 becomes the mean of its even neighbours, so slot
                    ' 1 = (slot 0 + slot 2) / 2. Slot 72 is the last even slot, which keeps g + 1
                    ' within range.
                    For g = 1 To 71 Step 2
                        .patron(f, w, g) = (.patron(f, w, g - 1) + .patron(f, w, g + 1)) / 2
                    Next
                Next
            Next
            'extiende todas las frecuencias
            For f = 1 To 31
                For w = 0 To 36
                    For g = 0 To 72
                        .patron(f, w, g) = .patron(f, 0, g)
                    Next
                Next
            Next

            ' Faces 1 to 6 are the sides of a rectangular box with corners at 0 and 0.381 in x,
            ' and at 0 and 0.6096 in y and z.
            With .forma
                .numero_de_caras = 7

                .cara(1).numero_de_vertices = 4
                .cara(1).vertice(1).x = 0.381 : .cara(1).vertice(1).y = 0.0 : .cara(1).vertice(1).z = 0.6096
                .cara(1).vertice(2).x = 0.381 : .cara(1).vertice(2).y = 0.6096 : .cara(1).vertice(2).z = 0.6096
                .cara(1).vertice(3).x = 0.0 : .cara(1).vertice(3).y = 0.6096 : .cara(1).vertice(3).z = 0.6096
                .cara(1).vertice(4).x = 0.0 : .cara(1).vertice(4).y = 0.0 : .cara(1).vertice(4).z = 0.6096

                .cara(2).numero_de_vertices = 4
                .cara(2).vertice(1).x = 0.381 : .cara(2).vertice(1).y = 0.0 : .cara(2).vertice(1).z = 0.0
                .cara(2).vertice(2).x = 0.381 : .cara(2).vertice(2).y = 0.6096 : .cara(2).vertice(2).z = 0.0
                .cara(2).vertice(3).x = 0.381 : .cara(2).vertice(3).y = 0.6096 : .cara(2).vertice(3).z = 0.6096
                .cara(2).vertice(4).x = 0.381 : .cara(2).vertice(4).y = 0.0 : .cara(2).vertice(4).z = 0.6096

                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = 0.0 : .cara(3).vertice(1).y = 0.6096 : .cara(3).vertice(1).z = 0.0
                .cara(3).vertice(2).x = 0.0 : .cara(3).vertice(2).y = 0.0 : .cara(3).vertice(2).z = 0.0
                .cara(3).vertice(3).x = 0.0 : .cara(3).vertice(3).y = 0.0 : .cara(3).vertice(3).z = 0.6096
                .cara(3).vertice(4).x = 0.0 : .cara(3).vertice(4).y = 0.6096 : .cara(3).vertice(4).z = 0.6096

                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = 0.381 : .cara(4).vertice(1).y = 0.6096 : .cara(4).vertice(1).z = 0.0
                .cara(4).vertice(2).x = 0.0 : .cara(4).vertice(2).y = 0.6096 : .cara(4).vertice(2).z = 0.0
                .cara(4).vertice(3).x = 0.0 : .cara(4).vertice(3).y = 0.6096 : .cara(4).vertice(3).z = 0.6096
                .cara(4).vertice(4).x = 0.381 : .cara(4).vertice(4).y = 0.6096 : .cara(4).vertice(4).z = 0.6096

                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = 0.0 : .cara(5).vertice(1).y = 0.6096 : .cara(5).vertice(1).z = 0.0
                .cara(5).vertice(2).x = 0.381 : .cara(5).vertice(2).y = 0.6096 : .cara(5).vertice(2).z = 0.0
                .cara(5).vertice(3).x = 0.381 : .cara(5).vertice(3).y = 0.0 : .cara(5).vertice(3).z = 0.0
                .cara(5).vertice(4).x = 0.0 : .cara(5).vertice(4).y = 0.0 : .cara(5).vertice(4).z = 0.0

                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = 0.0 : .cara(6).vertice(1).y = 0.0 : .cara(6).vertice(1).z = 0.0
                .cara(6).vertice(2).x = 0.381 : .cara(6).vertice(2).y = 0.0 : .cara(6).vertice(2).z = 0.0
                .cara(6).vertice(3).x = 0.381 : .cara(6).vertice(3).y = 0.0 : .cara(6).vertice(3).z = 0.6096
                .cara(6).vertice(4).x = 0.0 : .cara(6).vertice(4).y = 0.0 : .cara(6).vertice(4).z = 0.6096

                .cara(7).numero_de_vertices = 4
                ' Face 7 is a smaller rectangle inset on the y = 0.6096 plane, the same plane as
                ' face 4, spanning x 0.0306..0.3528 and z 0.0254..0.2619.
                .cara(7).vertice(1).x = 0.030583413648916 : .cara(7).vertice(1).y = 0.6096 : .cara(7).vertice(1).z = 0.0253767147005022
                .cara(7).vertice(2).x = 0.030583413648916 : .cara(7).vertice(2).y = 0.6096 : .cara(7).vertice(2).z = 0.261914214700502
                .cara(7).vertice(3).x = 0.352845913648916 : .cara(7).vertice(3).y = 0.6096 : .cara(7).vertice(3).z = 0.261914214700502
                .cara(7).vertice(4).x = 0.352845913648916 : .cara(7).vertice(4).y = 0.6096 : .cara(7).vertice(4).z = 0.0253767147005022
                Dim t As Double

                ' Swaps x and y of every vertex, then shifts the new y by -0.176422956824458. The
                ' shift follows the swap so that it applies to the former x. For example, (0.381,
                ' 0, 0.6096) becomes (0, 0.204577, 0.6096). The box then spans x 0..0.6096 and y
                ' -0.176423..0.204577, and face 7 lands on the x = 0.6096 plane.
                For c = 1 To .numero_de_caras
                    For v = 1 To .cara(c).numero_de_vertices
                        t = .cara(c).vertice(v).x
                        .cara(c).vertice(v).x = .cara(c).vertice(v).y
                        .cara(c).vertice(v).y = t
                        .cara(c).vertice(v).y = .cara(c).vertice(v).y - 0.176422956824458
                    Next
                Next
            End With
        End With
    End Sub

    ''' <summary>
    ''' Registers the SBH20 model. Apart from constants, its only data input in this routine is the
    ''' sbh20 text resource. No radiator type or per-band offsets are set here.
    ''' </summary>
    Private Shared Sub sbh20()
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        speakerModel(numero_de_modelos_speaker) = New Model("SBH20")
        speakerModel(numero_de_modelos_speaker).setPesoKg(factorLibrasKg * 50)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1300)
        speakerModel(numero_de_modelos_speaker).setMaxSpl(136.5)
        With speakerModel(numero_de_modelos_speaker)
            With .forma
                ' The loader receives the slot index, not the Model, so it must reach the model
                ' through the speakerModel slot assigned above. The reader is closed once the
                ' loader returns.
                Dim lista As New System.IO.StringReader(My.Resources.sbh20)
                lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(lista, numero_de_modelos_speaker)
                lista.Close()

                ' The shape spans x -0.119351..0.109249, y -0.105247..0.108367 and z
                ' -0.365125..0.346075. The box side at x = 0.109249 has no face of its own; faces
                ' 6 and 9 take its place.
                .numero_de_caras = 9

                ' Face 1 covers the y = 0.108367 plane across the full x and z extents. Face 4 is
                ' its opposite on y = -0.105247, and face 2 closes the x = -0.119351 side.
                .cara(1).numero_de_vertices = 4
                .cara(1).vertice(1).x = 0.109248956657115 : .cara(1).vertice(1).y = 0.108366575225208 : .cara(1).vertice(1).z = -0.365125
                .cara(1).vertice(2).x = -0.119351043342885 : .cara(1).vertice(2).y = 0.108366575225208 : .cara(1).vertice(2).z = -0.365125
                .cara(1).vertice(3).x = -0.119351043342885 : .cara(1).vertice(3).y = 0.108366575225208 : .cara(1).vertice(3).z = 0.346075
                .cara(1).vertice(4).x = 0.109248956657115 : .cara(1).vertice(4).y = 0.108366575225208 : .cara(1).vertice(4).z = 0.346075

                .cara(2).numero_de_vertices = 4
                .cara(2).vertice(1).x = -0.119351043342885 : .cara(2).vertice(1).y = -0.105247424774792 : .cara(2).vertice(1).z = -0.365125
                .cara(2).vertice(2).x = -0.119351043342885 : .cara(2).vertice(2).y = -0.105247424774792 : .cara(2).vertice(2).z = 0.346075
                .cara(2).vertice(3).x = -0.119351043342885 : .cara(2).vertice(3).y = 0.108366575225208 : .cara(2).vertice(3).z = 0.346075
                .cara(2).vertice(4).x = -0.119351043342885 : .cara(2).vertice(4).y = 0.108366575225208 : .cara(2).vertice(4).z = -0.365125

                ' Faces 3 and 5 are five-point end caps, each indented to a point near the axis on
                ' the x = 0.109249 side. Triangles 7 and 8 fill that notch on the same planes, and
                ' faces 6 and 9 join the inner point to the top and bottom corners along the full
                ' length.
                .cara(3).numero_de_vertices = 5
                .cara(3).vertice(1).x = -0.119351043342885 : .cara(3).vertice(1).y = -0.105247424774792 : .cara(3).vertice(1).z = -0.365125
                .cara(3).vertice(2).x = 0.109248956657115 : .cara(3).vertice(2).y = -0.105247424774792 : .cara(3).vertice(2).z = -0.365125
                .cara(3).vertice(3).x = -0.00115887202370886 : .cara(3).vertice(3).y = 0.00102477757752678 : .cara(3).vertice(3).z = -0.365125
                .cara(3).vertice(4).x = 0.109248956657115 : .cara(3).vertice(4).y = 0.108366575225208 : .cara(3).vertice(4).z = -0.365125
                .cara(3).vertice(5).x = -0.119351043342885 : .cara(3).vertice(5).y = 0.108366575225208 : .cara(3).vertice(5).z = -0.365125

                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = -0.119351043342885 : .cara(4).vertice(1).y = -0.105247424774792 : .cara(4).vertice(1).z = -0.365125
                .cara(4).vertice(2).x = 0.109248956657115 : .cara(4).vertice(2).y = -0.105247424774792 : .cara(4).vertice(2).z = -0.365125
                .cara(4).vertice(3).x = 0.109248956657115 : .cara(4).vertice(3).y = -0.105247424774792 : .cara(4).vertice(3).z = 0.346075
                .cara(4).vertice(4).x = -0.119351043342885 : .cara(4).vertice(4).y = -0.105247424774792 : .cara(4).vertice(4).z = 0.346075

                .cara(5).numero_de_vertices = 5
                .cara(5).vertice(1).x = -0.119351043342885 : .cara(5).vertice(1).y = -0.105247424774792 : .cara(5).vertice(1).z = 0.346075
                .cara(5).vertice(2).x = 0.109248956657115 : .cara(5).vertice(2).y = -0.105247424774792 : .cara(5).vertice(2).z = 0.346075
                ' The inner point's x differs in its last digits from face 3's value. Faces 6 to 9
                ' each use the value that matches the cap at the same z, so shared edges meet at
                ' identical vertices.
                .cara(5).vertice(3).x = -0.00115887202370857 : .cara(5).vertice(3).y = 0.00102477757752678 : .cara(5).vertice(3).z = 0.346075
                .cara(5).vertice(4).x = 0.109248956657115 : .cara(5).vertice(4).y = 0.108366575225208 : .cara(5).vertice(4).z = 0.346075
                .cara(5).vertice(5).x = -0.119351043342885 : .cara(5).vertice(5).y = 0.108366575225208 : .cara(5).vertice(5).z = 0.346075

                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = 0.109248956657115 : .cara(6).vertice(1).y = 0.108366575225208 : .cara(6).vertice(1).z = 0.346075
                .cara(6).vertice(2).x = -0.00115887202370857 : .cara(6).vertice(2).y = 0.00102477757752678 : .cara(6).vertice(2).z = 0.346075
                .cara(6).vertice(3).x = -0.00115887202370886 : .cara(6).vertice(3).y = 0.00102477757752678 : .cara(6).vertice(3).z = -0.365125
                .cara(6).vertice(4).x = 0.109248956657115 : .cara(6).vertice(4).y = 0.108366575225208 : .cara(6).vertice(4).z = -0.365125

                .cara(7).numero_de_vertices = 3
                .cara(7).vertice(1).x = 0.109248956657115 : .cara(7).vertice(1).y = -0.105247424774792 : .cara(7).vertice(1).z = -0.365125
                .cara(7).vertice(2).x = 0.109248956657115 : .cara(7).vertice(2).y = 0.108366575225208 : .cara(7).vertice(2).z = -0.365125
                .cara(7).vertice(3).x = -0.00115887202370886 : .cara(7).vertice(3).y = 0.00102477757752678 : .cara(7).vertice(3).z = -0.365125

                .cara(8).numero_de_vertices = 3
                .cara(8).vertice(1).x = 0.109248956657115 : .cara(8).vertice(1).y = -0.105247424774792 : .cara(8).vertice(1).z = 0.346075
                .cara(8).vertice(2).x = 0.109248956657115 : .cara(8).vertice(2).y = 0.108366575225208 : .cara(8).vertice(2).z = 0.346075
                .cara(8).vertice(3).x = -0.00115887202370857 : .cara(8).vertice(3).y = 0.00102477757752678 : .cara(8).vertice(3).z = 0.346075

                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = 0.109248956657115 : .cara(9).vertice(1).y = -0.105247424774792 : .cara(9).vertice(1).z = -0.365125
                .cara(9).vertice(2).x = -0.00115887202370886 : .cara(9).vertice(2).y = 0.00102477757752678 : .cara(9).vertice(2).z = -0.365125
                .cara(9).vertice(3).x = -0.00115887202370857 : .cara(9).vertice(3).y = 0.00102477757752678 : .cara(9).vertice(3).z = 0.346075
                .cara(9).vertice(4).x = 0.109248956657115 : .cara(9).vertice(4).y = -0.105247424774792 : .cara(9).vertice(4).z = 0.346075
            End With
        End With
    End Sub

End Class
