Imports System.Math

Partial Public Class Models

    ''' <summary>
    ''' Adds OPB3800X with a hand-built eight-face cabinet instead of
    ''' autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero, then centres, turns and scales
    ''' it.
    ''' </summary>
    Private Shared Sub ixdezo_opb3800x()
        ' Each sub increments the shared counter before writing, so within the sub
        ' speakerModel(numero_de_modelos_speaker) is always the new model. speakerModel must
        ' already have a slot at the new count, or the assignment throws IndexOutOfRangeException.
        numero_de_modelos_speaker += 1
        ' The name given to New Model is stored in the new slot before any setter runs, so every
        ' later call in this sub acts on that named instance and not on the model added before it.
        speakerModel(numero_de_modelos_speaker) = New Model("OPB3800X")
        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(factorLibrasKg * 100.0)
            .setPowerRating(1300)
            ' Every sub in this file passes this same info string to setUrlInfo, so changing it
            ' means editing each sub in turn.
            .setUrlInfo("http://www.oneal.com.br/produtos")
            ' This inner With evaluates speakerModel(numero_de_modelos_speaker) again; the counter
            ' does not change between the two With lines, so it resolves to the same slot as the
            ' outer With.
            With speakerModel(numero_de_modelos_speaker)
                ' 42.0 replaces the weight set at the top; the later call is the one that stays.
                .setPesoKg(42.0)
                ' From here to the matching End With, a leading dot addresses the model's forma,
                ' including the numero_de_caras count and the cara array filled below.
                With .forma
                    ' The whole resource text is wrapped in a StringReader and handed to the
                    ' loader; nothing else in this sub reads from it afterwards.
                    Dim archivo As New System.IO.StringReader(My.Resources.ago_OPB3800_agosto)
                    ' The loader gets the index rather than the model, so the counter has to be
                    ' incremented before this call.
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    ' The reader is closed right after loading; the faces written below are
                    ' literals and do not depend on it.
                    archivo.Close()
                    ' Inside With .forma a leading dot means the shape, so model-level setters are
                    ' reached through speakerModel(numero_de_modelos_speaker). These run after the
                    ' file is read, so they override anything the load wrote to the same fields.
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(109.3)
                    ' TIPO_RADIADOR_SUBBAJO is also what every other sub here passes, except
                    ' ixdezo_ola2060, ixdezo_ola2600 and ixdezo_ola2800, which pass
                    ' TIPO_RADIADOR_LINEARRAY.
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' Entries 1 to 7 of reduccion_frecuencia are forced to -60.0, and entries
                    ' above 7 keep whatever earlier code left. ixdezo_olb1202, ixdezo_olb602 and
                    ' ixdezo_opb3600x run the same loop; no other sub in this file touches the
                    ' array.
                    For freq = 1 To 7
                        speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(freq) = -60.0
                    Next

                    'AHORA HAY QUE COMPLETAR LAS 8 CARAS:
                    .numero_de_caras = 8
                    ' In x-y the outline is 0.21 wide and 0.37 tall, with two chamfered corners
                    ' near y = 0. It is extruded along z from 0 to 0.66. Faces 2 and 7 are the end
                    ' caps, and the other six are the sides.
                    With .cara(1)
                        ' Face 1 is the flat side in the plane y = -0.37: a rectangle 0.21 wide in
                        ' x (-0.1 to 0.11) and 0.66 long in z. Its corners are also corners of
                        ' faces 2, 3, 7 and 8.
                        .numero_de_vertices = 4
                        .vertice(1).x = 0.11
                        .vertice(1).y = -0.37
                        .vertice(1).z = 0
                        ' -0.0999999999999999 is the x of every left-side vertex at y = -0.37,
                        ' while left-side vertices at y = -0.03 use -0.1. Faces 1, 2, 7 and 8 all
                        ' carry this exact literal, so shared corners only coincide if every copy
                        ' is edited together.
                        .vertice(2).x = -0.0999999999999999
                        .vertice(2).y = -0.37
                        .vertice(2).z = 0
                        .vertice(3).x = -0.0999999999999999
                        .vertice(3).y = -0.37
                        .vertice(3).z = 0.66
                        .vertice(4).x = 0.11
                        .vertice(4).y = -0.37
                        .vertice(4).z = 0.66
                    End With
                    With .cara(2)
                        ' Face 2 is the end cap at z = 0.66. Its six vertices run right along the
                        ' top edge, down the right chamfer and right side, left along y = -0.37,
                        ' and back up the left side.
                        .numero_de_vertices = 6
                        .vertice(1).x = -0.07
                        ' About 1e-17, which is effectively zero. The same literal reappears
                        ' wherever another face shares this vertex. Change every copy together, or
                        ' adjacent faces stop meeting exactly.
                        .vertice(1).y = -8.45989944764369E-18
                        .vertice(1).z = 0.66
                        .vertice(2).x = 0.08
                        ' The right end of the top edge has its own near-zero literal,
                        ' 2.39697151016571E-17, repeated in faces 4, 5 and 7. It differs from the
                        ' left end's value, so the top edge is not exactly level.
                        .vertice(2).y = 2.39697151016571E-17
                        .vertice(2).z = 0.66
                        ' From (0.08, ~0) to (0.11, -0.03) the outline drops 0.03 in y over 0.03
                        ' in x, a 45-degree chamfer. The opposite chamfer runs from (-0.1, -0.03)
                        ' to (-0.07, ~0). The top edge is therefore 0.15 long, against the full
                        ' 0.21 width.
                        .vertice(3).x = 0.11
                        .vertice(3).y = -0.03
                        .vertice(3).z = 0.66
                        .vertice(4).x = 0.11
                        .vertice(4).y = -0.37
                        .vertice(4).z = 0.66
                        .vertice(5).x = -0.0999999999999999
                        .vertice(5).y = -0.37
                        .vertice(5).z = 0.66
                        .vertice(6).x = -0.1
                        .vertice(6).y = -0.03
                        .vertice(6).z = 0.66
                    End With
                    With .cara(3)
                        ' Face 3 is the right side in the plane x = 0.11. It spans y -0.03 to
                        ' -0.37, which is 0.34, and the full 0.66 in z.
                        .numero_de_vertices = 4
                        .vertice(1).x = 0.11
                        .vertice(1).y = -0.03
                        .vertice(1).z = 0
                        .vertice(2).x = 0.11
                        .vertice(2).y = -0.37
                        .vertice(2).z = 0
                        .vertice(3).x = 0.11
                        .vertice(3).y = -0.37
                        .vertice(3).z = 0.66
                        .vertice(4).x = 0.11
                        .vertice(4).y = -0.03
                        .vertice(4).z = 0.66
                    End With
                    With .cara(4)
                        ' Face 4 is the strip over the right chamfer. It joins the right end of
                        ' the top edge to the top of face 3 along the whole depth.
                        .numero_de_vertices = 4
                        .vertice(1).x = 0.08
                        .vertice(1).y = 2.39697151016571E-17
                        .vertice(1).z = 0
                        .vertice(2).x = 0.11
                        .vertice(2).y = -0.03
                        .vertice(2).z = 0
                        .vertice(3).x = 0.11
                        .vertice(3).y = -0.03
                        .vertice(3).z = 0.66
                        .vertice(4).x = 0.08
                        .vertice(4).y = 2.39697151016571E-17
                        .vertice(4).z = 0.66
                    End With
                    With .cara(5)
                        ' Face 5 is the top side at y ≈ 0, running x -0.07 to 0.08 (0.15) along z.
                        ' Its corners carry both near-zero y literals, one for each end.
                        .numero_de_vertices = 4
                        .vertice(1).x = -0.07
                        .vertice(1).y = -8.45989944764369E-18
                        .vertice(1).z = 0
                        .vertice(2).x = 0.08
                        .vertice(2).y = 2.39697151016571E-17
                        .vertice(2).z = 0
                        .vertice(3).x = 0.08
                        .vertice(3).y = 2.39697151016571E-17
                        .vertice(3).z = 0.66
                        .vertice(4).x = -0.07
                        .vertice(4).y = -8.45989944764369E-18
                        .vertice(4).z = 0.66
                    End With
                    With .cara(6)
                        ' Face 6 covers the left chamfer, the mirror of face 4, from (-0.1, -0.03)
                        ' up to (-0.07, ~0).
                        .numero_de_vertices = 4
                        .vertice(1).x = -0.1
                        .vertice(1).y = -0.03
                        .vertice(1).z = 0
                        .vertice(2).x = -0.07
                        .vertice(2).y = -8.45989944764369E-18
                        .vertice(2).z = 0
                        .vertice(3).x = -0.07
                        .vertice(3).y = -8.45989944764369E-18
                        .vertice(3).z = 0.66
                        .vertice(4).x = -0.1
                        .vertice(4).y = -0.03
                        .vertice(4).z = 0.66
                    End With
                    With .cara(7)
                        ' Face 7 is the z = 0 cap. It lists the same six outline points as face 2,
                        ' but in the reverse order, starting from (-0.1, -0.03). If either cap is
                        ' edited, keep that reversal so one list stays the other read backwards.
                        .numero_de_vertices = 6
                        .vertice(1).x = -0.1
                        .vertice(1).y = -0.03
                        .vertice(1).z = 0
                        .vertice(2).x = -0.0999999999999999
                        .vertice(2).y = -0.37
                        .vertice(2).z = 0
                        .vertice(3).x = 0.11
                        .vertice(3).y = -0.37
                        .vertice(3).z = 0
                        .vertice(4).x = 0.11
                        .vertice(4).y = -0.03
                        .vertice(4).z = 0
                        .vertice(5).x = 0.08
                        .vertice(5).y = 2.39697151016571E-17
                        .vertice(5).z = 0
                        .vertice(6).x = -0.07
                        .vertice(6).y = -8.45989944764369E-18
                        .vertice(6).z = 0
                    End With
                    With .cara(8)
                        ' Face 8 is the left side. Its y = -0.37 corners use x =
                        ' -0.0999999999999999 and its y = -0.03 corners use x = -0.1, so the face
                        ' lies within about 1e-16 of the plane x = -0.1.
                        .numero_de_vertices = 4
                        .vertice(1).x = -0.0999999999999999
                        .vertice(1).y = -0.37
                        .vertice(1).z = 0
                        .vertice(2).x = -0.1
                        .vertice(2).y = -0.03
                        .vertice(2).z = 0
                        .vertice(3).x = -0.1
                        .vertice(3).y = -0.03
                        .vertice(3).z = 0.66
                        .vertice(4).x = -0.0999999999999999
                        .vertice(4).y = -0.37
                        .vertice(4).z = 0.66
                    End With

                    ' Subtracting 0.33, half the 0.66 depth, moves z from 0..0.66 to -0.33..0.33,
                    ' so the cabinet is centred on the origin before it is turned by -90 about z.
                    For i = 1 To .numero_de_caras
                        ' Each face keeps its own copy of every corner it shares, so both loops
                        ' visit a shared corner once for each face that lists it. The copies start
                        ' identical and get the same operations, so they stay identical. The inner
                        ' bound is the face's own numero_de_vertices, which is 4 or 6 here.
                        For j = 1 To .cara(i).numero_de_vertices
                            .cara(i).vertice(j).z -= 0.33
                            ' rotar_en_z returns the turned vertex, and it is written back in
                            ' place of the original.
                            .cara(i).vertice(j) = Calculador.rotar_en_z(.cara(i).vertice(j), -90)
                        Next
                    Next
                    ' Scaling runs after the rotation, so 1.42 and 1.25 stretch the already
                    ' rotated x and y axes; moving this loop ahead of the rotation would stretch
                    ' different sides of the cabinet. The centred z range of -0.33 to 0.33 becomes
                    ' about -0.399 to 0.399 (0.33 × 1.21 = 0.3993).
                    For i = 1 To .numero_de_caras
                        For j = 1 To .cara(i).numero_de_vertices
                            ' Worked example: a vertex at rotated (x, y, z) = (0.2, -0.1, 0.33)
                            ' ends at (0.284, -0.125, 0.3993).
                            .cara(i).vertice(j).x *= 1.42
                            .cara(i).vertice(j).y *= 1.25
                            .cara(i).vertice(j).z *= 1.21
                        Next
                    Next
                    ' This call runs last, so 1532 replaces the 1300 set at the top of the sub.
                    speakerModel(numero_de_modelos_speaker).setPowerRating(1532)
                End With
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds OLB1202.5 with a hand-built ten-face cabinet, which is mirrored in x and centred along
    ''' z at the end.
    ''' </summary>
    Private Shared Sub ixdezo_olb1202()
        ' The slot rule is the same as in ixdezo_opb3800x: the counter grows first, then the slot
        ' at the new count receives the model.
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OLB1202.5")
        With speakerModel(numero_de_modelos_speaker)
            ' Weight stays at factorLibrasKg × 100.0 and power at 1300, because nothing later in
            ' this sub sets them again.
            .setPesoKg(factorLibrasKg * 100.0)
            .setPowerRating(1300)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                ' Here the With .forma block wraps only the load, so the setters after its End
                ' With run against the model again.
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.ago_OLB1202_agosto)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                End With
                ' 99.0 is written after the load and is the last maximum SPL set in this sub.
                ' ixdezo_olb602 reads the same data text but sets 96.0.
                speakerModel(numero_de_modelos_speaker).setMaxSpl(99.0)
                speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                ' This sets the same -60.0 on entries 1 to 7 as in ixdezo_opb3800x.
                For freq = 1 To 7
                    speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(freq) = -60.0
                Next
                ' Faces 1 and 2 are 8-vertex caps at z = 0 and z = 0.93. Faces 3 to 10 give one
                ' side for each edge of the eight-point outline, which spans x 0 to 0.1 and y
                ' -0.05 to 0.05.
                .forma.numero_de_caras = 10
                ' Face 1 is the cap at z ≈ 0, and its outline is symmetric about y = 0. The left
                ' edge lies on x = 0 from y -0.0208 to 0.0208 (about 0.0416). The right edge lies
                ' on x = 0.1 from -0.03 to 0.03 (0.06). Flat top and bottom edges at y = ±0.05 run
                ' between x 0.0165 and 0.0488 (about 0.0323), and four slanted edges join them.
                With .forma.cara(1)
                    .numero_de_vertices = 8
                    .vertice(1).x = 0.0164673415660168
                    .vertice(1).y = 0.0500000000000001
                    ' Some z values on this cap are near-zero literals rather than 0. Each one is
                    ' repeated exactly on the side faces that share the corner; for example,
                    ' -7.61390950287932E-17 appears again in faces 7, 8 and 9. Edit every copy
                    ' together.
                    .vertice(1).z = -7.61390950287932E-17
                    .vertice(2).x = 0
                    .vertice(2).y = 0.0208121199618044
                    .vertice(2).z = 3.10196313080269E-17
                    .vertice(3).x = 0
                    .vertice(3).y = -0.0208121199618045
                    .vertice(3).z = 0
                    .vertice(4).x = 0.0164673415660168
                    .vertice(4).y = -0.05
                    .vertice(4).z = 0
                    .vertice(5).x = 0.0488114940426461
                    .vertice(5).y = -0.05
                    .vertice(5).z = 0
                    .vertice(6).x = 0.1
                    .vertice(6).y = -0.03
                    .vertice(6).z = 0
                    .vertice(7).x = 0.1
                    .vertice(7).y = 0.03
                    .vertice(7).z = 2.96096480667529E-17
                    .vertice(8).x = 0.0488114940426461
                    .vertice(8).y = 0.0500000000000001
                    .vertice(8).z = -7.61390950287932E-17
                End With
                With .forma.cara(2)
                    ' Face 2, the cap at z = 0.93, lists the same eight outline points as face 1,
                    ' starting at (0, -0.0208) and going round the other way. Its y values carry
                    ' rounding noise of about 5e-16 (0.0500000000000006, -0.0499999999999995), so
                    ' the two caps are not exact copies.
                    .numero_de_vertices = 8
                    ' x = -1.07405715389138E-16 on this cap, against a plain 0 on face 1, leaves
                    ' the left edge off vertical by about 1e-16. Faces 3, 9 and 10 repeat this
                    ' literal for their z = 0.93 corners.
                    .vertice(1).x = -1.07405715389138E-16
                    .vertice(1).y = -0.0208121199618039
                    .vertice(1).z = 0.93
                    .vertice(2).x = -1.07405715389138E-16
                    .vertice(2).y = 0.0208121199618049
                    .vertice(2).z = 0.93
                    .vertice(3).x = 0.0164673415660168
                    .vertice(3).y = 0.0500000000000006
                    .vertice(3).z = 0.93
                    .vertice(4).x = 0.0488114940426461
                    .vertice(4).y = 0.0500000000000006
                    .vertice(4).z = 0.93
                    .vertice(5).x = 0.1
                    .vertice(5).y = 0.0300000000000005
                    .vertice(5).z = 0.93
                    .vertice(6).x = 0.1
                    .vertice(6).y = -0.0299999999999995
                    .vertice(6).z = 0.93
                    .vertice(7).x = 0.0488114940426461
                    .vertice(7).y = -0.0499999999999995
                    .vertice(7).z = 0.93
                    .vertice(8).x = 0.0164673415660168
                    .vertice(8).y = -0.0499999999999995
                    .vertice(8).z = 0.93
                End With
                With .forma.cara(3)
                    ' Faces 3 to 10 each join one outline edge of face 1 to the matching edge of
                    ' face 2. They take their z = 0 corners from face 1's literals and their z =
                    ' 0.93 corners from face 2's. Face 3 is the lower-left slant from (0.0165,
                    ' -0.05) to (0, -0.0208).
                    .numero_de_vertices = 4
                    .vertice(1).x = 0.0164673415660168
                    .vertice(1).y = -0.05
                    .vertice(1).z = 0
                    .vertice(2).x = 0
                    .vertice(2).y = -0.0208121199618045
                    .vertice(2).z = 0
                    .vertice(3).x = -1.07405715389138E-16
                    .vertice(3).y = -0.0208121199618039
                    .vertice(3).z = 0.93
                    .vertice(4).x = 0.0164673415660168
                    .vertice(4).y = -0.0499999999999995
                    .vertice(4).z = 0.93
                End With
                With .forma.cara(4)
                    ' Face 4 is the flat bottom at y ≈ -0.05 and is about 0.0323 wide.
                    .numero_de_vertices = 4
                    .vertice(1).x = 0.0488114940426461
                    .vertice(1).y = -0.05
                    .vertice(1).z = 0
                    .vertice(2).x = 0.0164673415660168
                    .vertice(2).y = -0.05
                    .vertice(2).z = 0
                    .vertice(3).x = 0.0164673415660168
                    .vertice(3).y = -0.0499999999999995
                    .vertice(3).z = 0.93
                    .vertice(4).x = 0.0488114940426461
                    .vertice(4).y = -0.0499999999999995
                    .vertice(4).z = 0.93
                End With
                With .forma.cara(5)
                    ' Face 5 is the lower-right slant from (0.1, -0.03) to (0.0488, -0.05); it
                    ' drops 0.02 in y over about 0.0512 in x.
                    .numero_de_vertices = 4
                    .vertice(1).x = 0.1
                    .vertice(1).y = -0.03
                    .vertice(1).z = 0
                    .vertice(2).x = 0.0488114940426461
                    .vertice(2).y = -0.05
                    .vertice(2).z = 0
                    .vertice(3).x = 0.0488114940426461
                    .vertice(3).y = -0.0499999999999995
                    .vertice(3).z = 0.93
                    .vertice(4).x = 0.1
                    .vertice(4).y = -0.0299999999999995
                    .vertice(4).z = 0.93
                End With
                With .forma.cara(6)
                    ' Face 6 is the right side in the plane x = 0.1 and is 0.06 tall. Unlike the
                    ' faces around it, it lists its z = 0.93 corners first.
                    .numero_de_vertices = 4
                    .vertice(1).x = 0.1
                    .vertice(1).y = -0.0299999999999995
                    .vertice(1).z = 0.93
                    .vertice(2).x = 0.1
                    .vertice(2).y = 0.0300000000000005
                    .vertice(2).z = 0.93
                    .vertice(3).x = 0.1
                    .vertice(3).y = 0.03
                    .vertice(3).z = 2.96096480667529E-17
                    .vertice(4).x = 0.1
                    .vertice(4).y = -0.03
                    .vertice(4).z = 0
                End With
                With .forma.cara(7)
                    ' Face 7 is the upper-right slant, the mirror of face 5 across y = 0.
                    .numero_de_vertices = 4
                    .vertice(1).x = 0.0488114940426461
                    .vertice(1).y = 0.0500000000000001
                    .vertice(1).z = -7.61390950287932E-17
                    .vertice(2).x = 0.1
                    .vertice(2).y = 0.03
                    .vertice(2).z = 2.96096480667529E-17
                    .vertice(3).x = 0.1
                    .vertice(3).y = 0.0300000000000005
                    .vertice(3).z = 0.93
                    .vertice(4).x = 0.0488114940426461
                    .vertice(4).y = 0.0500000000000006
                    .vertice(4).z = 0.93
                End With
                With .forma.cara(8)
                    ' Face 8 is the flat top at y ≈ 0.05, the mirror of face 4.
                    .numero_de_vertices = 4
                    .vertice(1).x = 0.0164673415660168
                    .vertice(1).y = 0.0500000000000001
                    .vertice(1).z = -7.61390950287932E-17
                    .vertice(2).x = 0.0488114940426461
                    .vertice(2).y = 0.0500000000000001
                    .vertice(2).z = -7.61390950287932E-17
                    .vertice(3).x = 0.0488114940426461
                    .vertice(3).y = 0.0500000000000006
                    .vertice(3).z = 0.93
                    .vertice(4).x = 0.0164673415660168
                    .vertice(4).y = 0.0500000000000006
                    .vertice(4).z = 0.93
                End With
                With .forma.cara(9)
                    ' Face 9 is the upper-left slant. It rises from (0, 0.0208) to (0.0165, 0.05),
                    ' about 0.0292 in y over 0.0165 in x, and face 3 is its mirror across y = 0.
                    .numero_de_vertices = 4
                    .vertice(1).x = 0
                    .vertice(1).y = 0.0208121199618044
                    .vertice(1).z = 3.10196313080269E-17
                    .vertice(2).x = 0.0164673415660168
                    .vertice(2).y = 0.0500000000000001
                    .vertice(2).z = -7.61390950287932E-17
                    .vertice(3).x = 0.0164673415660168
                    .vertice(3).y = 0.0500000000000006
                    .vertice(3).z = 0.93
                    .vertice(4).x = -1.07405715389138E-16
                    .vertice(4).y = 0.0208121199618049
                    .vertice(4).z = 0.93
                End With
                With .forma.cara(10)
                    ' Face 10 is the left side on x ≈ 0, about 0.0416 tall, and it closes the ring
                    ' of side faces.
                    .numero_de_vertices = 4
                    .vertice(1).x = -1.07405715389138E-16
                    .vertice(1).y = 0.0208121199618049
                    .vertice(1).z = 0.93
                    .vertice(2).x = -1.07405715389138E-16
                    .vertice(2).y = -0.0208121199618039
                    .vertice(2).z = 0.93
                    .vertice(3).x = 0
                    .vertice(3).y = -0.0208121199618045
                    .vertice(3).z = 0
                    .vertice(4).x = 0
                    .vertice(4).y = 0.0208121199618044
                    .vertice(4).z = 3.10196313080269E-17
                End With
                ' Negating x puts the outline on the negative side (0.1 becomes -0.1). Subtracting
                ' 0.465, half the 0.93 length, moves z from 0..0.93 to -0.465..0.465.
                For a = 1 To .forma.numero_de_caras
                    ' Unlike ixdezo_opb3800x, this sub applies no rotation or scaling; the loop
                    ' only mirrors and shifts. Mirroring in x reverses the turning direction of
                    ' every face's vertex list. Example: the corner (0.1, 0.03, 0) ends at (-0.1,
                    ' 0.03, -0.465).
                    For i = 1 To .forma.cara(a).numero_de_vertices
                        .forma.cara(a).vertice(i).x *= -1
                        .forma.cara(a).vertice(i).z -= 0.465
                    Next
                Next
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds the OLS1118 line-array sub. The box comes from autoCrear with width 0.647, height 0.54,
    ''' depth 0.56 and rear height 0.54, followed by its overhang vertices and centre of gravity.
    ''' </summary>
    Private Shared Sub ixdezo_ols1118_subDeLineArray()
        ' Weight and power are each set once, after the shape block. In ixdezo_opb3800x, by
        ' contrast, both are set and later replaced.
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OLS1118")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.ols1118_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    ' SPL and radiator type are set between the load and the autoCrear call, so
                    ' the box is built after both are in place.
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(88.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' This uses the same 0.647 width as OLA2060 and OLS4800.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.647, 0.54, 0.56, 0.54)
                    ' 0.27 is half the 0.54 height passed to
                    ' autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero. It is set after
                    ' that call, so these values are the ones left in place.
                    .verticeSuperiorDeVolado.z = +0.27
                    .verticeInferiorDeVolado.z = -0.27
                    ' Both overhang vertices sit at x = 0, so only their z differs, 0.54 apart.
                    ' Their y is not set in this sub.
                    .verticeSuperiorDeVolado.x = 0
                    .verticeInferiorDeVolado.x = 0
                    ' The centre of gravity is placed 0.31 toward negative x and 0.027 above zero
                    ' in z; its y keeps whatever earlier code set.
                    .centroDeGravedad.x = -0.31
                    .centroDeGravedad.z = 0.027
                End With
                ' The With .forma block has ended, so these setters act on the model itself, after
                ' the shape is complete.
                .setPesoKg(49.3)
                ' 3 × 210 = 630.
                .setPowerRating(3.0 * 210.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds the OLA2060 line-array cabinet: loaded shape, bumper mesh, seven bumper point lines,
    ''' eight angles, associated sub, maximum array weight and bumper name.
    ''' </summary>
    Private Shared Sub ixdezo_ola2060()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OLA2060")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    ' ixdezo_ola2600 reads the same ola2060_vmarzo2 text, so editing that resource
                    ' changes both models.
                    Dim archivo As New System.IO.StringReader(My.Resources.ola2060_vmarzo2)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(98.0)
                    ' TIPO_RADIADOR_LINEARRAY marks this as a line-array box; ixdezo_ola2600 and
                    ' ixdezo_ola2800 pass it too.
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_LINEARRAY)
                    ' The fourth argument, 0.124, is 0.087 smaller than the second, 0.211. By
                    ' contrast, ixdezo_ols1118_subDeLineArray, ixdezo_ols4800_subDeLineArray and
                    ' ixdezo_ols8500_subDeLineArray pass equal values for these two.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.647, 0.211, 0.377, 0.124)
                    ' 0.1055 is half the 0.211 height passed just above.
                    .verticeSuperiorDeVolado.z = 0.1055
                    .verticeInferiorDeVolado.z = -0.1055
                    ' As in the sub boxes, both overhang vertices sit at x = 0, so they are 0.211
                    ' apart in z only.
                    .verticeSuperiorDeVolado.x = 0
                    .verticeInferiorDeVolado.x = 0
                    ' The bumper mesh is read into this model's bumperMesh, and the reader is
                    ' closed before the bumper point lines are filled in.
                    Dim flbumper As New System.IO.StringReader(My.Resources.bumper_ola2060ola2600_v1)
                    ' leeMeshYCargaloAMesh receives the reader and this model's bumperMesh. The
                    ' reader has to stay open for the call, which is why Close comes after it.
                    leeMeshYCargaloAMesh(flbumper, speakerModel(numero_de_modelos_speaker).bumperMesh)
                    flbumper.Close()
                End With
                ' The seven lines sit about 0.056 to 0.057 apart along x, from -0.11 to -0.449.
                ' numeroDeLineas bounds the loop below and has to match the number of lines
                ' assigned.
                .puntosBumperMesh.numeroDeLineas = 7
                ' Only vertice1.x is set per line here. z and vertice2 come from the loop below,
                ' and linea entries above 7 are left untouched.
                .puntosBumperMesh.linea(1).vertice1.x = -0.11
                .puntosBumperMesh.linea(2).vertice1.x = -0.167
                .puntosBumperMesh.linea(3).vertice1.x = -0.223
                .puntosBumperMesh.linea(4).vertice1.x = -0.28
                .puntosBumperMesh.linea(5).vertice1.x = -0.336
                .puntosBumperMesh.linea(6).vertice1.x = -0.393
                .puntosBumperMesh.linea(7).vertice1.x = -0.449
                ' vertice2.x is copied from vertice1.x, so every line is vertical from z 0.025 to
                ' 0.2. The x values above must be set before this loop runs.
                For i = 1 To .puntosBumperMesh.numeroDeLineas
                    ' Each line gets z 0.025 to 0.2, a 0.175 span. The y of either end is never
                    ' set in this sub.
                    .puntosBumperMesh.linea(i).vertice1.z = +0.025
                    .puntosBumperMesh.linea(i).vertice2.z = +0.2
                    .puntosBumperMesh.linea(i).vertice2.x = .puntosBumperMesh.linea(i).vertice1.x
                Next
                ' Only the x of the centre of gravity is set. The sub boxes also set z; here z
                ' keeps whatever earlier code left.
                .forma.centroDeGravedad.x = -0.2
                ' Eight angles run from 0 to -14 in steps of -2. numeroDeAngulamientos has to
                ' equal the number of entries filled.
                .numeroDeAngulamientos = 8
                .angulacionLineArray(1) = +0
                .angulacionLineArray(2) = -2
                .angulacionLineArray(3) = -4
                .angulacionLineArray(4) = -6
                .angulacionLineArray(5) = -8
                .angulacionLineArray(6) = -10
                .angulacionLineArray(7) = -12
                .angulacionLineArray(8) = -14
                ' This is the same text as the name given to New Model in
                ' ixdezo_ols1118_subDeLineArray, and the two strings must stay identical.
                .nombreDeMiSubAsociado_cajaTipoLineArray = "OLS1118"
                ' 370 is a plain literal; this sub does not derive it from the 22.4 box weight set
                ' on the next line.
                .pesoMaximo_lineArray = 370
                ' 22.4 is the only weight this sub sets, so no earlier value is replaced.
                .setPesoKg(22.4)
                ' 2 × 210 = 420.
                .setPowerRating(2 * 210.0)
            End With
            ' This is set outside the inner With, but on the same model.
            speakerModel(numero_de_modelos_speaker).nombreDeBumper = "OBL60R"
        End With
    End Sub

    ''' <summary>
    ''' Adds OLS4800 with the same box and overhang vertices as OLS1118. Only the centre of gravity
    ''' x, SPL, weight and power differ.
    ''' </summary>
    Private Shared Sub ixdezo_ols4800_subDeLineArray()
        ' This sub has the same structure as ixdezo_ols1118_subDeLineArray; keep the two in step
        ' when changing the box arguments they share.
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OLS4800")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    ' ols4800_v10dic is read only by this sub.
                    Dim archivo As New System.IO.StringReader(My.Resources.ols4800_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(91.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' The autoCrear arguments are identical to those in
                    ' ixdezo_ols1118_subDeLineArray, so the two boxes have the same outer size.
                    ' The ±0.27 overhang values below match for the same reason.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.647, 0.54, 0.56, 0.54)
                    .verticeSuperiorDeVolado.z = +0.27
                    .verticeInferiorDeVolado.z = -0.27
                    .verticeSuperiorDeVolado.x = 0
                    .verticeInferiorDeVolado.x = 0
                    ' -0.3 here against -0.31 in ixdezo_ols1118_subDeLineArray is the one
                    ' geometric value that differs between the two subs, by 0.01.
                    .centroDeGravedad.x = -0.3
                    .centroDeGravedad.z = 0.027
                End With
                .setPesoKg(57.0)
                ' 449 × 4 = 1796.
                .setPowerRating(449 * 4.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds OLS8500, a wider box (0.864) and taller box (0.59) than OLS1118, with matching overhang
    ''' vertices at ±0.295.
    ''' </summary>
    Private Shared Sub ixdezo_ols8500_subDeLineArray()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OLS8500")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.ols8500_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(92.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' The 0.864 width is also the width given in ixdezo_ola2800, which names this
                    ' sub's model as its associated sub. The 0.56 depth matches the other two
                    ' line-array sub functions.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.864, 0.59, 0.56, 0.59)
                    ' 0.295 is half the 0.59 height passed just above.
                    .verticeSuperiorDeVolado.z = +0.295
                    .verticeInferiorDeVolado.z = -0.295
                    .verticeSuperiorDeVolado.x = 0
                    .verticeInferiorDeVolado.x = 0
                    .centroDeGravedad.x = -0.3
                    ' z is 0.005 here, against 0.027 in the other two line-array subs.
                    .centroDeGravedad.z = 0.005
                End With
                .setPesoKg(93.1)
                ' 790.5 × 4 = 3162.
                .setPowerRating(790.5 * 4.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds OPB404X as a plain autoCrear box. No overhang vertices or centre of gravity are set in
    ''' this sub.
    ''' </summary>
    Private Shared Sub ixdezo_opb404x()
        ' Nothing before the load sets weight or power; each is set once, at the end.
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPB404X")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.opb404x_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(92.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' The box is 0.15 wide, 0.602 tall and 0.16 deep, with the rear height equal
                    ' to the height. The height is about four times the width (0.602 / 0.15 ≈
                    ' 4.01).
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.15, 0.602, 0.16, 0.602)
                End With
                .setPesoKg(8.3)
                ' 1 × 174 = 174.
                .setPowerRating(1 * 174.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Registers a further SUBBAJO-type model, with data from opsb3200x_v10dic, maximum SPL 111.0
    ''' and a plain autoCrear box 0.47 wide, 0.415 tall and 0.53 deep. No overhang vertices or
    ''' centre of gravity are set.
    ''' </summary>
    Private Shared Sub ixdezo_opsb3200x()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPSB3200X")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    ' opsb3200x_v10dic is read only by this sub.
                    Dim archivo As New System.IO.StringReader(My.Resources.opsb3200x_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(111.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' The rear height equals the height (0.415). That holds for every SUBBAJO box
                    ' built with autoCrear in this file except the one in ixdezo_olb602.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.47, 0.415, 0.53, 0.415)
                End With
                .setPesoKg(28.7)
                ' 2 × 390 = 780.
                .setPowerRating(2 * 390.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Registers another SUBBAJO model with a 0.5 × 0.662 × 0.63 box. Its data text,
    ''' opsb3504x_v10dic, is also read by ixdezo_opsb3500, ixdezo_opsb7500x and ixdezo_opsb8500x.
    ''' </summary>
    Private Shared Sub ixdezo_opsb3504x()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPSB3504X")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.opsb3504x_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(107.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.5, 0.662, 0.63, 0.662)
                End With
                .setPesoKg(45.0)
                ' 2 × 425 = 850.
                .setPowerRating(2 * 425.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Registers a SUBBAJO model from opsb3804x_v10dic, the data text that ixdezo_opsb7800x and
    ''' ixdezo_opsb8800x also read.
    ''' </summary>
    Private Shared Sub ixdezo_opsb3804x()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPSB3804X")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.opsb3804x_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(90.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' At 0.655 × 0.755 × 0.685, this box is larger in every dimension than the one
                    ' in ixdezo_opsb3504x (0.5 × 0.662 × 0.63).
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.655, 0.755, 0.685, 0.755)
                End With
                .setPesoKg(52.0)
                ' 2 × 425 = 850, the same rating as OPSB3504X.
                .setPowerRating(2 * 425.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds the OLA2600 line-array cabinet, first in the catalogue and so the box of new line
    ''' arrays. It is built like OLA2060: the same cabinet, data text, bumper mesh (the resource
    ''' bumper_ola2060ola2600_v1 serves both), bumper points, angles, sub (OLS1118) and bumper
    ''' OBL60R.
    ''' </summary>
    Private Shared Sub ixdezo_ola2600()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OLA2600")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    ' This sub reads the same resource as ixdezo_ola2060 and differs from it only
                    ' in weight (23.5 against 22.4) and power (500 against 420).
                    Dim archivo As New System.IO.StringReader(My.Resources.ola2060_vmarzo2)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(98.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_LINEARRAY)
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.647, 0.211, 0.377, 0.124)
                    .verticeSuperiorDeVolado.z = 0.1055
                    .verticeInferiorDeVolado.z = -0.1055
                    .verticeSuperiorDeVolado.x = 0
                    .verticeInferiorDeVolado.x = 0
                    Dim flbumper As New System.IO.StringReader(My.Resources.bumper_ola2060ola2600_v1)
                    leeMeshYCargaloAMesh(flbumper, speakerModel(numero_de_modelos_speaker).bumperMesh)
                    flbumper.Close()
                End With
                ' The seven bumper lines and the loop below repeat ixdezo_ola2060 exactly; change
                ' both subs together if the shared bumper mesh changes.
                .puntosBumperMesh.numeroDeLineas = 7
                .puntosBumperMesh.linea(1).vertice1.x = -0.11
                .puntosBumperMesh.linea(2).vertice1.x = -0.167
                .puntosBumperMesh.linea(3).vertice1.x = -0.223
                .puntosBumperMesh.linea(4).vertice1.x = -0.28
                .puntosBumperMesh.linea(5).vertice1.x = -0.336
                .puntosBumperMesh.linea(6).vertice1.x = -0.393
                .puntosBumperMesh.linea(7).vertice1.x = -0.449
                For i = 1 To .puntosBumperMesh.numeroDeLineas
                    .puntosBumperMesh.linea(i).vertice1.z = +0.025
                    .puntosBumperMesh.linea(i).vertice2.z = +0.2
                    .puntosBumperMesh.linea(i).vertice2.x = .puntosBumperMesh.linea(i).vertice1.x
                Next
                .forma.centroDeGravedad.x = -0.2
                .numeroDeAngulamientos = 8
                .angulacionLineArray(1) = +0
                .angulacionLineArray(2) = -2
                .angulacionLineArray(3) = -4
                .angulacionLineArray(4) = -6
                .angulacionLineArray(5) = -8
                .angulacionLineArray(6) = -10
                .angulacionLineArray(7) = -12
                .angulacionLineArray(8) = -14
                .nombreDeMiSubAsociado_cajaTipoLineArray = "OLS1118"
                .pesoMaximo_lineArray = 370
                .setPesoKg(23.5)
                ' 2 × 250 = 500.
                .setPowerRating(2 * 250.0)
            End With
            speakerModel(numero_de_modelos_speaker).nombreDeBumper = "OBL60R"
        End With
    End Sub

    ''' <summary>
    ''' Adds the OLA2800 line-array cabinet, the larger sibling of OLA2600: as wide as the OLS8500
    ''' sub (0.864) that it takes as associated sub, with its own data text and bumper mesh and the
    ''' bumper OBL80R.
    ''' </summary>
    Private Shared Sub ixdezo_ola2800()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OLA2800")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.ola2800_v1)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(101.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_LINEARRAY)
                    ' The box is 0.864 × 0.26 × 0.45, with a rear height of 0.15, which is 0.11
                    ' less than the height. The ±0.13 overhang values below are half of 0.26.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.864, 0.26, 0.45, 0.15)
                    .verticeSuperiorDeVolado.z = 0.13
                    .verticeInferiorDeVolado.z = -0.13
                    .verticeSuperiorDeVolado.x = 0
                    .verticeInferiorDeVolado.x = 0
                    ' bumper_ola2800_v1 is read only here; ixdezo_ola2060 and ixdezo_ola2600 share
                    ' a different bumper mesh.
                    Dim flbumper As New System.IO.StringReader(My.Resources.bumper_ola2800_v1)
                    leeMeshYCargaloAMesh(flbumper, speakerModel(numero_de_modelos_speaker).bumperMesh)
                    flbumper.Close()
                End With
                .puntosBumperMesh.numeroDeLineas = 7
                ' These seven x values are evenly 0.065 apart: -0.13 - 6 × 0.065 = -0.52. Their
                ' spread of 0.39 is wider than the 0.339 used in ixdezo_ola2060 and
                ' ixdezo_ola2600.
                .puntosBumperMesh.linea(1).vertice1.x = -0.13
                .puntosBumperMesh.linea(2).vertice1.x = -0.195
                .puntosBumperMesh.linea(3).vertice1.x = -0.26
                .puntosBumperMesh.linea(4).vertice1.x = -0.325
                .puntosBumperMesh.linea(5).vertice1.x = -0.39
                .puntosBumperMesh.linea(6).vertice1.x = -0.455
                .puntosBumperMesh.linea(7).vertice1.x = -0.52
                For i = 1 To .puntosBumperMesh.numeroDeLineas
                    .puntosBumperMesh.linea(i).vertice1.z = +0.025
                    .puntosBumperMesh.linea(i).vertice2.z = +0.2
                    .puntosBumperMesh.linea(i).vertice2.x = .puntosBumperMesh.linea(i).vertice1.x
                Next
                ' -0.24 here, against -0.2 in the two smaller cabinets; as there, only the x of
                ' the centre of gravity is set.
                .forma.centroDeGravedad.x = -0.24
                .numeroDeAngulamientos = 8
                .angulacionLineArray(1) = +0
                .angulacionLineArray(2) = -2
                .angulacionLineArray(3) = -4
                .angulacionLineArray(4) = -6
                .angulacionLineArray(5) = -8
                .angulacionLineArray(6) = -10
                .angulacionLineArray(7) = -12
                .angulacionLineArray(8) = -14
                ' This string must equal the name given to New Model in
                ' ixdezo_ols8500_subDeLineArray.
                .nombreDeMiSubAsociado_cajaTipoLineArray = "OLS8500"
                ' 600 here, against 370 in ixdezo_ola2060 and ixdezo_ola2600.
                .pesoMaximo_lineArray = 600
                .setPesoKg(38.0)
                ' 2 × 350 = 700.
                .setPowerRating(2 * 350.0)
            End With
            speakerModel(numero_de_modelos_speaker).nombreDeBumper = "OBL80R"
        End With
    End Sub

    ''' <summary>
    ''' Adds the OLB602 column, the short sibling of OLB1202.5: same data text and the same cut
    ''' below 100 Hz, with a plain autoCrear box 0.1 wide, 0.5 tall and 0.1 deep.
    ''' </summary>
    Private Shared Sub ixdezo_olb602()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OLB602")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    ' This sub reads the same data as ixdezo_olb1202, but no mirroring or z shift
                    ' is applied to the box afterwards.
                    Dim archivo As New System.IO.StringReader(My.Resources.ago_OLB1202_agosto)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(96.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' This sets the same -60.0 on entries 1 to 7 as ixdezo_olb1202, here placed
                    ' before the autoCrear call.
                    For freq = 1 To 7
                        speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(freq) = -60.0
                    Next
                    ' The fourth argument is 0.1, well below the 0.5 height, unlike the other
                    ' SUBBAJO autoCrear boxes in this file, where the two are equal.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.1, 0.5, 0.1, 0.1)
                End With
                .setPesoKg(4.5)
                ' 2 × 150 = 300.
                .setPowerRating(2 * 150.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds OPSB3500, a plain autoCrear box like OPSB3504X, whose data text it shares.
    ''' </summary>
    Private Shared Sub ixdezo_opsb3500()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPSB3500")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    ' opsb3504x_v10dic is shared with ixdezo_opsb3504x, ixdezo_opsb7500x and
                    ' ixdezo_opsb8500x, so editing it changes all four models.
                    Dim archivo As New System.IO.StringReader(My.Resources.opsb3504x_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(106.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' The box is 0.6 tall and 0.6 deep on a 0.5 width, with the rear height equal
                    ' to the height.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.5, 0.6, 0.6, 0.6)
                End With
                .setPesoKg(40.0)
                ' 2 × 400 = 800.
                .setPowerRating(2 * 400.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds OPB3600X, the smaller sibling of OPB3800X: same data text and the same cut below 100
    ''' Hz, with a plain autoCrear box instead of the hand-built cabinet.
    ''' </summary>
    Private Shared Sub ixdezo_opb3600x()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPB3600X")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    ' ago_OPB3800_agosto also feeds ixdezo_opb3800x, which sets an SPL of 109.3;
                    ' this sub sets 107.0.
                    Dim archivo As New System.IO.StringReader(My.Resources.ago_OPB3800_agosto)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(107.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    For freq = 1 To 7
                        speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(freq) = -60.0
                    Next
                    ' The autoCrear box is 0.24 × 0.66 × 0.45. No rotation or scaling follows,
                    ' unlike the hand-built cabinet in ixdezo_opb3800x.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.24, 0.66, 0.45, 0.66)
                End With
                .setPesoKg(32.0)
                ' Power here is a single literal, 1000.0, rather than a product as in most other
                ' subs.
                .setPowerRating(1000.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds OPSB7500X, a plain autoCrear box sharing the data text of OPSB3504X.
    ''' </summary>
    Private Shared Sub ixdezo_opsb7500x()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPSB7500X")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.opsb3504x_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(110.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' The box is 0.55 × 0.7 × 0.65, with the rear height equal to the height.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.55, 0.7, 0.65, 0.7)
                End With
                .setPesoKg(55.0)
                ' 2 × 600 = 1200.
                .setPowerRating(2 * 600.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds OPSB7800X, a plain autoCrear box sharing the data text of OPSB3804X.
    ''' </summary>
    Private Shared Sub ixdezo_opsb7800x()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPSB7800X")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    ' opsb3804x_v10dic is shared with ixdezo_opsb3804x and ixdezo_opsb8800x.
                    Dim archivo As New System.IO.StringReader(My.Resources.opsb3804x_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(112.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' The box is 0.7 × 0.8 × 0.75, larger in every dimension than the one in
                    ' ixdezo_opsb3804x, which reads the same data.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.7, 0.8, 0.75, 0.8)
                End With
                .setPesoKg(68.0)
                ' 2 × 700 = 1400.
                .setPowerRating(2 * 700.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds OPSB8500X, a wide plain autoCrear box sharing the data text of OPSB3504X.
    ''' </summary>
    Private Shared Sub ixdezo_opsb8500x()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPSB8500X")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.opsb3504x_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(113.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' At 1.1, this is the second-widest box in this file, after the 1.3 in
                    ' ixdezo_opsb8800x. Its width is twice its 0.55 height.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(1.1, 0.55, 0.7, 0.55)
                End With
                .setPesoKg(80.0)
                ' 4 × 600 = 2400.
                .setPowerRating(4 * 600.0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Adds OPSB8800X, a wide plain autoCrear box sharing the data text of OPSB3804X.
    ''' </summary>
    Private Shared Sub ixdezo_opsb8800x()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OPSB8800X")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.oneal.com.br/produtos")
            With speakerModel(numero_de_modelos_speaker)
                With .forma
                    Dim archivo As New System.IO.StringReader(My.Resources.opsb3804x_v10dic)
                    lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(archivo, numero_de_modelos_speaker)
                    archivo.Close()
                    speakerModel(numero_de_modelos_speaker).setMaxSpl(115.0)
                    speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                    ' At 1.3 × 0.6 × 0.8, this is the widest box in this file.
                    speakerModel(numero_de_modelos_speaker).autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(1.3, 0.6, 0.8, 0.6)
                End With
                .setPesoKg(95.0)
                ' 4 × 700 = 2800.
                .setPowerRating(4 * 700.0)
            End With
        End With
    End Sub
End Class
