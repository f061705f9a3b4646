' Registers one speaker model in the shared speakerModel table and builds its 3D enclosure shape.
' The single shared method increments the global counter numero_de_modelos_speaker and creates a
' Model in the new slot. It sets that model's metadata, streams an embedded text resource into
' lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL using the same slot index, then lowers one
' frequency entry. Next it fills .forma with 33 planar faces: a box whose x=0 side has a recess
' bounded by two mirrored curves, lined with strip faces and closed at its inner end by two
' curved-edge panels. A final pass mirrors every vertex in x and shifts it in y, so every literal
' coordinate written here is in the frame before that transform.
Option Strict Off
Option Explicit On

Imports System.Math

Imports OpenTK
Imports OpenTK.Graphics.OpenGL
Imports OpenTK.Graphics
Imports OpenTK.Input

Partial Public Class Models

    ''' <summary>
    ''' Shared and parameterless, so its only inputs are the shared counter, the speakerModel array,
    ''' factorLibrasKg and the embedded resource. Each call claims one more slot; calling it twice
    ''' would register the same model twice under two indices.
    ''' </summary>
    Private Shared Sub bc418()
        'Danley BC418 (NOTAS CON CAIDA EN ALTAVOZ )
        'http://www.danleysoundlabs.com/products/subwoofers/bc-horns/bc218/
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        ' The slot must exist before the With block and before the loader is called, because the
        ' loader is given only the index and must find a Model there.
        speakerModel(numero_de_modelos_speaker) = New Model("BC418")
        With speakerModel(numero_de_modelos_speaker)
            .setUrlInfo("http://www.danleysoundlabs.com/products/subwoofers/bc-horns/bc218/")
            ' Stores the model's own slot index on it, so later code holding just the Model can
            ' find its position in speakerModel.
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
            ' The weight is stored already scaled: 1022 is multiplied by the shared factorLibrasKg
            ' before setPesoKg receives it.
            .setPesoKg(1022 * factorLibrasKg)
            .setPowerRating(6800)
            ' The resource text is wrapped in a StringReader so the loader can read it line by
            ' line, like a file, without touching disk.
            Dim t As New IO.StringReader(My.Resources.bc418)
            ' The loader gets the reader and the slot index rather than the Model. It works on
            ' speakerModel(numero_de_modelos_speaker) directly, which is why the slot was created
            ' first.
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(t, numero_de_modelos_speaker)
            ' The reader is closed only after the loader returns; an exception inside the loader
            ' would skip this Close.
            t.Close()
            ' This runs after the response data is loaded, so it adjusts the value exactly as the
            ' load leaves it. get_numero_de_frecuencia_iso(200) is converted with CInt to an array
            ' index, and that one entry of reduccion_frecuencia is lowered by 20. No other
            ' frequency is touched.
            .reduccion_frecuencia(CInt(get_numero_de_frecuencia_iso(200))) -= 20
        End With
        ' Reopens the same slot for the geometry. The counter has not changed since the line
        ' above, so both With blocks address the same Model.
        With speakerModel(numero_de_modelos_speaker)
            With .forma
                ' The face count is set first because the closing loop iterates exactly 1 to
                ' numero_de_caras. A face defined below an index beyond this count would never be
                ' transformed. A count larger than the faces defined would run the loop over faces
                ' filled with whatever the arrays already held.
                .numero_de_caras = 33
                ' Face 1 lies in the plane z=0 and spans x 0 to 0.762, y 0 to 3.048. Vertex 3 at
                ' (0, 1.524, 0) sits on a straight edge. It is kept so that this outline shares a
                ' vertex with the point where the recess curves meet at z=0.
                .cara(1).numero_de_vertices = 5 : With .cara(1).vertice(1) : .x = 0.762 : .y = 3.048 : .z = 0 : End With
                With .cara(1).vertice(2) : .x = 0 : .y = 3.048 : .z = 0 : End With
                With .cara(1).vertice(3) : .x = 0 : .y = 1.524 : .z = 0 : End With
                With .cara(1).vertice(4) : .x = 0 : .y = 0 : .z = 0 : End With
                With .cara(1).vertice(5) : .x = 0.762 : .y = 0 : .z = 0 : End With

                ' Face 2 is the same pentagon moved to z=1.524, listed in the opposite rotation so
                ' that, seen from outside, both side faces keep a consistent winding.
                .cara(2).numero_de_vertices = 5
                With .cara(2).vertice(1) : .x = 0 : .y = 3.048 : .z = 1.524 : End With
                With .cara(2).vertice(2) : .x = 0.762 : .y = 3.048 : .z = 1.524 : End With
                With .cara(2).vertice(3) : .x = 0.762 : .y = 0 : .z = 1.524 : End With
                With .cara(2).vertice(4) : .x = 0 : .y = 0 : .z = 1.524 : End With
                With .cara(2).vertice(5) : .x = 0 : .y = 1.524 : .z = 1.524 : End With

                ' Faces 3, 5 and 6 close the box at y=3.048, y=0 and x=0.762. Together with faces
                ' 1 and 2 they bound a block 0.762 by 3.048 by 1.524.
                .cara(3).numero_de_vertices = 4
                With .cara(3).vertice(1) : .x = 0 : .y = 3.048 : .z = 0 : End With
                With .cara(3).vertice(2) : .x = 0.762 : .y = 3.048 : .z = 0 : End With
                With .cara(3).vertice(3) : .x = 0.762 : .y = 3.048 : .z = 1.524 : End With
                With .cara(3).vertice(4) : .x = 0 : .y = 3.048 : .z = 1.524 : End With

                ' Face 4 covers the upper part of the x=0 side. It runs down the edge at z=1.524
                ' to y=1.524, then follows a curve that rises to y=2.1336 at z=0.762 and falls
                ' back to y=1.524 at z=0, then closes along the top. The curve's points are
                ' mirrored about z=0.762: vertices 7 and 9 share y=2.11392798205053, at z values
                ' 0.762±0.174191477830179.
                .cara(4).numero_de_vertices = 15
                With .cara(4).vertice(1) : .x = 0 : .y = 3.048 : .z = 1.524 : End With
                With .cara(4).vertice(2) : .x = 0 : .y = 1.524 : .z = 1.524 : End With
                With .cara(4).vertice(3) : .x = 0 : .y = 1.68962465735761 : .z = 1.46657063369633 : End With
                With .cara(4).vertice(4) : .x = 0 : .y = 1.83826976485324 : .z = 1.37364974661232 : End With
                With .cara(4).vertice(5) : .x = 0 : .y = 1.96244758361548 : .z = 1.24991806689238 : End With
                With .cara(4).vertice(6) : .x = 0 : .y = 2.05590287190663 : .z = 1.10160836279557 : End With
                With .cara(4).vertice(7) : .x = 0 : .y = 2.11392798205053 : .z = 0.936191477830179 : End With
                With .cara(4).vertice(8) : .x = 0 : .y = 2.1336 : .z = 0.762 : End With
                With .cara(4).vertice(9) : .x = 0 : .y = 2.11392798205053 : .z = 0.587808522169821 : End With
                With .cara(4).vertice(10) : .x = 0 : .y = 2.05590287190663 : .z = 0.422391637204426 : End With
                With .cara(4).vertice(11) : .x = 0 : .y = 1.96244758361548 : .z = 0.274081933107617 : End With
                With .cara(4).vertice(12) : .x = 0 : .y = 1.83826976485324 : .z = 0.150350253387678 : End With
                With .cara(4).vertice(13) : .x = 0 : .y = 1.68962465735761 : .z = 5.74293663036679E-02 : End With
                With .cara(4).vertice(14) : .x = 0 : .y = 1.524 : .z = 0 : End With
                With .cara(4).vertice(15) : .x = 0 : .y = 3.048 : .z = 0 : End With

                .cara(5).numero_de_vertices = 4
                With .cara(5).vertice(1) : .x = 0.762 : .y = 0 : .z = 0 : End With
                With .cara(5).vertice(2) : .x = 0 : .y = 0 : .z = 0 : End With
                With .cara(5).vertice(3) : .x = 0 : .y = 0 : .z = 1.524 : End With
                With .cara(5).vertice(4) : .x = 0.762 : .y = 0 : .z = 1.524 : End With

                .cara(6).numero_de_vertices = 4
                With .cara(6).vertice(1) : .x = 0.762 : .y = 3.048 : .z = 0 : End With
                With .cara(6).vertice(2) : .x = 0.762 : .y = 0 : .z = 0 : End With
                With .cara(6).vertice(3) : .x = 0.762 : .y = 0 : .z = 1.524 : End With
                With .cara(6).vertice(4) : .x = 0.762 : .y = 3.048 : .z = 1.524 : End With

                ' Face 7 is face 4 mirrored about y=1.524 and covers the lower part of the x=0
                ' side. Its curve dips to 0.9144, the same 0.6096 below 1.524 that 2.1336 lies
                ' above it. The region between the two curves on x=0 is covered by no face, which
                ' leaves an opening into the recess.
                .cara(7).numero_de_vertices = 15
                With .cara(7).vertice(1) : .x = 0 : .y = 0 : .z = 0 : End With
                With .cara(7).vertice(2) : .x = 0 : .y = 1.524 : .z = 0 : End With
                With .cara(7).vertice(3) : .x = 0 : .y = 1.35837534264239 : .z = 5.74293663036679E-02 : End With
                With .cara(7).vertice(4) : .x = 0 : .y = 1.20973023514676 : .z = 0.150350253387678 : End With
                With .cara(7).vertice(5) : .x = 0 : .y = 1.08555241638452 : .z = 0.274081933107617 : End With
                With .cara(7).vertice(6) : .x = 0 : .y = 0.992097128093366 : .z = 0.422391637204426 : End With
                With .cara(7).vertice(7) : .x = 0 : .y = 0.934072017949469 : .z = 0.587808522169821 : End With
                With .cara(7).vertice(8) : .x = 0 : .y = 0.9144 : .z = 0.762 : End With
                With .cara(7).vertice(9) : .x = 0 : .y = 0.934072017949469 : .z = 0.936191477830179 : End With
                With .cara(7).vertice(10) : .x = 0 : .y = 0.992097128093366 : .z = 1.10160836279557 : End With
                With .cara(7).vertice(11) : .x = 0 : .y = 1.08555241638452 : .z = 1.24991806689238 : End With
                With .cara(7).vertice(12) : .x = 0 : .y = 1.20973023514676 : .z = 1.37364974661232 : End With
                With .cara(7).vertice(13) : .x = 0 : .y = 1.35837534264239 : .z = 1.46657063369633 : End With
                With .cara(7).vertice(14) : .x = 0 : .y = 1.524 : .z = 1.524 : End With
                With .cara(7).vertice(15) : .x = 0 : .y = 0 : .z = 1.524 : End With

                ' Face 8 is the flat panel at depth x=0.5603875 that closes the lower half of the
                ' recess. It is bounded by the straight line y=1.524 from z=0 to z=1.524 and by
                ' the lower curve returning. These are the same curve points as face 7 with x
                ' replaced, so the panel outline matches the opening exactly.
                .cara(8).numero_de_vertices = 13
                With .cara(8).vertice(1) : .x = 0.5603875 : .y = 1.524 : .z = 0 : End With
                With .cara(8).vertice(2) : .x = 0.5603875 : .y = 1.524 : .z = 1.524 : End With
                With .cara(8).vertice(3) : .x = 0.5603875 : .y = 1.35837534264239 : .z = 1.46657063369633 : End With
                With .cara(8).vertice(4) : .x = 0.5603875 : .y = 1.20973023514676 : .z = 1.37364974661232 : End With
                With .cara(8).vertice(5) : .x = 0.5603875 : .y = 1.08555241638452 : .z = 1.24991806689238 : End With
                With .cara(8).vertice(6) : .x = 0.5603875 : .y = 0.992097128093366 : .z = 1.10160836279557 : End With
                With .cara(8).vertice(7) : .x = 0.5603875 : .y = 0.934072017949469 : .z = 0.936191477830179 : End With
                With .cara(8).vertice(8) : .x = 0.5603875 : .y = 0.9144 : .z = 0.762 : End With
                With .cara(8).vertice(9) : .x = 0.5603875 : .y = 0.934072017949469 : .z = 0.587808522169821 : End With
                With .cara(8).vertice(10) : .x = 0.5603875 : .y = 0.992097128093366 : .z = 0.422391637204426 : End With
                With .cara(8).vertice(11) : .x = 0.5603875 : .y = 1.08555241638452 : .z = 0.274081933107617 : End With
                With .cara(8).vertice(12) : .x = 0.5603875 : .y = 1.20973023514676 : .z = 0.150350253387678 : End With
                With .cara(8).vertice(13) : .x = 0.5603875 : .y = 1.35837534264239 : .z = 5.74293663036679E-02 : End With

                ' Faces 9 to 20 are strips joining consecutive lower-curve points at x=0 to the
                ' same points at x=0.5603875. Each strip's first two vertices are one curve
                ' segment at x=0, and its last two repeat them in reverse at the panel depth.
                ' Changing any curve point means editing it in face 7, face 8 and the two strips
                ' that share it.
                .cara(9).numero_de_vertices = 4
                With .cara(9).vertice(1) : .x = 0 : .y = 1.524 : .z = 1.524 : End With
                With .cara(9).vertice(2) : .x = 0 : .y = 1.35837534264239 : .z = 1.46657063369633 : End With
                With .cara(9).vertice(3) : .x = 0.5603875 : .y = 1.35837534264239 : .z = 1.46657063369633 : End With
                With .cara(9).vertice(4) : .x = 0.5603875 : .y = 1.524 : .z = 1.524 : End With

                .cara(10).numero_de_vertices = 4
                With .cara(10).vertice(1) : .x = 0 : .y = 1.35837534264239 : .z = 1.46657063369633 : End With
                With .cara(10).vertice(2) : .x = 0 : .y = 1.20973023514676 : .z = 1.37364974661232 : End With
                With .cara(10).vertice(3) : .x = 0.5603875 : .y = 1.20973023514676 : .z = 1.37364974661232 : End With
                With .cara(10).vertice(4) : .x = 0.5603875 : .y = 1.35837534264239 : .z = 1.46657063369633 : End With

                .cara(11).numero_de_vertices = 4
                With .cara(11).vertice(1) : .x = 0 : .y = 1.20973023514676 : .z = 1.37364974661232 : End With
                With .cara(11).vertice(2) : .x = 0 : .y = 1.08555241638452 : .z = 1.24991806689238 : End With
                With .cara(11).vertice(3) : .x = 0.5603875 : .y = 1.08555241638452 : .z = 1.24991806689238 : End With
                With .cara(11).vertice(4) : .x = 0.5603875 : .y = 1.20973023514676 : .z = 1.37364974661232 : End With

                .cara(12).numero_de_vertices = 4
                With .cara(12).vertice(1) : .x = 0 : .y = 1.08555241638452 : .z = 1.24991806689238 : End With
                With .cara(12).vertice(2) : .x = 0 : .y = 0.992097128093366 : .z = 1.10160836279557 : End With
                With .cara(12).vertice(3) : .x = 0.5603875 : .y = 0.992097128093366 : .z = 1.10160836279557 : End With
                With .cara(12).vertice(4) : .x = 0.5603875 : .y = 1.08555241638452 : .z = 1.24991806689238 : End With

                .cara(13).numero_de_vertices = 4
                With .cara(13).vertice(1) : .x = 0 : .y = 0.992097128093366 : .z = 1.10160836279557 : End With
                With .cara(13).vertice(2) : .x = 0 : .y = 0.934072017949469 : .z = 0.936191477830179 : End With
                With .cara(13).vertice(3) : .x = 0.5603875 : .y = 0.934072017949469 : .z = 0.936191477830179 : End With
                With .cara(13).vertice(4) : .x = 0.5603875 : .y = 0.992097128093366 : .z = 1.10160836279557 : End With

                .cara(14).numero_de_vertices = 4
                With .cara(14).vertice(1) : .x = 0 : .y = 0.934072017949469 : .z = 0.936191477830179 : End With
                With .cara(14).vertice(2) : .x = 0 : .y = 0.9144 : .z = 0.762 : End With
                With .cara(14).vertice(3) : .x = 0.5603875 : .y = 0.9144 : .z = 0.762 : End With
                With .cara(14).vertice(4) : .x = 0.5603875 : .y = 0.934072017949469 : .z = 0.936191477830179 : End With

                .cara(15).numero_de_vertices = 4
                With .cara(15).vertice(1) : .x = 0 : .y = 0.9144 : .z = 0.762 : End With
                With .cara(15).vertice(2) : .x = 0 : .y = 0.934072017949469 : .z = 0.587808522169821 : End With
                With .cara(15).vertice(3) : .x = 0.5603875 : .y = 0.934072017949469 : .z = 0.587808522169821 : End With
                With .cara(15).vertice(4) : .x = 0.5603875 : .y = 0.9144 : .z = 0.762 : End With

                .cara(16).numero_de_vertices = 4
                With .cara(16).vertice(1) : .x = 0 : .y = 0.934072017949469 : .z = 0.587808522169821 : End With
                With .cara(16).vertice(2) : .x = 0 : .y = 0.992097128093366 : .z = 0.422391637204426 : End With
                With .cara(16).vertice(3) : .x = 0.5603875 : .y = 0.992097128093366 : .z = 0.422391637204426 : End With
                With .cara(16).vertice(4) : .x = 0.5603875 : .y = 0.934072017949469 : .z = 0.587808522169821 : End With

                .cara(17).numero_de_vertices = 4
                With .cara(17).vertice(1) : .x = 0 : .y = 0.992097128093366 : .z = 0.422391637204426 : End With
                With .cara(17).vertice(2) : .x = 0 : .y = 1.08555241638452 : .z = 0.274081933107617 : End With
                With .cara(17).vertice(3) : .x = 0.5603875 : .y = 1.08555241638452 : .z = 0.274081933107617 : End With
                With .cara(17).vertice(4) : .x = 0.5603875 : .y = 0.992097128093366 : .z = 0.422391637204426 : End With

                .cara(18).numero_de_vertices = 4
                With .cara(18).vertice(1) : .x = 0 : .y = 1.08555241638452 : .z = 0.274081933107617 : End With
                With .cara(18).vertice(2) : .x = 0 : .y = 1.20973023514676 : .z = 0.150350253387678 : End With
                With .cara(18).vertice(3) : .x = 0.5603875 : .y = 1.20973023514676 : .z = 0.150350253387678 : End With
                With .cara(18).vertice(4) : .x = 0.5603875 : .y = 1.08555241638452 : .z = 0.274081933107617 : End With

                .cara(19).numero_de_vertices = 4
                With .cara(19).vertice(1) : .x = 0 : .y = 1.20973023514676 : .z = 0.150350253387678 : End With
                With .cara(19).vertice(2) : .x = 0 : .y = 1.35837534264239 : .z = 5.74293663036679E-02 : End With
                With .cara(19).vertice(3) : .x = 0.5603875 : .y = 1.35837534264239 : .z = 5.74293663036679E-02 : End With
                With .cara(19).vertice(4) : .x = 0.5603875 : .y = 1.20973023514676 : .z = 0.150350253387678 : End With

                .cara(20).numero_de_vertices = 4
                With .cara(20).vertice(1) : .x = 0 : .y = 1.35837534264239 : .z = 5.74293663036679E-02 : End With
                With .cara(20).vertice(2) : .x = 0 : .y = 1.524 : .z = 0 : End With
                With .cara(20).vertice(3) : .x = 0.5603875 : .y = 1.524 : .z = 0 : End With
                With .cara(20).vertice(4) : .x = 0.5603875 : .y = 1.35837534264239 : .z = 5.74293663036679E-02 : End With

                ' Face 21 is the matching panel at x=0.5603875 for the upper curve. It starts at
                ' z=1.524 and walks the curve from z=0 back round. Together with face 8 it closes
                ' the whole recess along the shared line y=1.524.
                .cara(21).numero_de_vertices = 13
                With .cara(21).vertice(1) : .x = 0.5603875 : .y = 1.524 : .z = 1.524 : End With
                With .cara(21).vertice(2) : .x = 0.5603875 : .y = 1.524 : .z = 0 : End With
                With .cara(21).vertice(3) : .x = 0.5603875 : .y = 1.68962465735761 : .z = 5.74293663036679E-02 : End With
                With .cara(21).vertice(4) : .x = 0.5603875 : .y = 1.83826976485324 : .z = 0.150350253387678 : End With
                With .cara(21).vertice(5) : .x = 0.5603875 : .y = 1.96244758361548 : .z = 0.274081933107617 : End With
                With .cara(21).vertice(6) : .x = 0.5603875 : .y = 2.05590287190663 : .z = 0.422391637204426 : End With
                With .cara(21).vertice(7) : .x = 0.5603875 : .y = 2.11392798205053 : .z = 0.587808522169821 : End With
                With .cara(21).vertice(8) : .x = 0.5603875 : .y = 2.1336 : .z = 0.762 : End With
                With .cara(21).vertice(9) : .x = 0.5603875 : .y = 2.11392798205053 : .z = 0.936191477830179 : End With
                With .cara(21).vertice(10) : .x = 0.5603875 : .y = 2.05590287190663 : .z = 1.10160836279557 : End With
                With .cara(21).vertice(11) : .x = 0.5603875 : .y = 1.96244758361548 : .z = 1.24991806689238 : End With
                With .cara(21).vertice(12) : .x = 0.5603875 : .y = 1.83826976485324 : .z = 1.37364974661232 : End With
                With .cara(21).vertice(13) : .x = 0.5603875 : .y = 1.68962465735761 : .z = 1.46657063369633 : End With

                ' Faces 22 to 33 line the upper curve the same way faces 9 to 20 line the lower
                ' one. They go from z=0 at y=1.524 over the peak at 2.1336 back to z=1.524, and
                ' face 33 closes onto the point where face 21 begins.
                .cara(22).numero_de_vertices = 4
                With .cara(22).vertice(1) : .x = 0 : .y = 1.524 : .z = 0 : End With
                With .cara(22).vertice(2) : .x = 0 : .y = 1.68962465735761 : .z = 5.74293663036679E-02 : End With
                With .cara(22).vertice(3) : .x = 0.5603875 : .y = 1.68962465735761 : .z = 5.74293663036679E-02 : End With
                With .cara(22).vertice(4) : .x = 0.5603875 : .y = 1.524 : .z = 0 : End With

                .cara(23).numero_de_vertices = 4
                With .cara(23).vertice(1) : .x = 0 : .y = 1.68962465735761 : .z = 5.74293663036679E-02 : End With
                With .cara(23).vertice(2) : .x = 0 : .y = 1.83826976485324 : .z = 0.150350253387678 : End With
                With .cara(23).vertice(3) : .x = 0.5603875 : .y = 1.83826976485324 : .z = 0.150350253387678 : End With
                With .cara(23).vertice(4) : .x = 0.5603875 : .y = 1.68962465735761 : .z = 5.74293663036679E-02 : End With

                .cara(24).numero_de_vertices = 4
                With .cara(24).vertice(1) : .x = 0 : .y = 1.83826976485324 : .z = 0.150350253387678 : End With
                With .cara(24).vertice(2) : .x = 0 : .y = 1.96244758361548 : .z = 0.274081933107617 : End With
                With .cara(24).vertice(3) : .x = 0.5603875 : .y = 1.96244758361548 : .z = 0.274081933107617 : End With
                With .cara(24).vertice(4) : .x = 0.5603875 : .y = 1.83826976485324 : .z = 0.150350253387678 : End With

                .cara(25).numero_de_vertices = 4
                With .cara(25).vertice(1) : .x = 0 : .y = 1.96244758361548 : .z = 0.274081933107617 : End With
                With .cara(25).vertice(2) : .x = 0 : .y = 2.05590287190663 : .z = 0.422391637204426 : End With
                With .cara(25).vertice(3) : .x = 0.5603875 : .y = 2.05590287190663 : .z = 0.422391637204426 : End With
                With .cara(25).vertice(4) : .x = 0.5603875 : .y = 1.96244758361548 : .z = 0.274081933107617 : End With

                .cara(26).numero_de_vertices = 4
                With .cara(26).vertice(1) : .x = 0 : .y = 2.05590287190663 : .z = 0.422391637204426 : End With
                With .cara(26).vertice(2) : .x = 0 : .y = 2.11392798205053 : .z = 0.587808522169821 : End With
                With .cara(26).vertice(3) : .x = 0.5603875 : .y = 2.11392798205053 : .z = 0.587808522169821 : End With
                With .cara(26).vertice(4) : .x = 0.5603875 : .y = 2.05590287190663 : .z = 0.422391637204426 : End With

                .cara(27).numero_de_vertices = 4
                With .cara(27).vertice(1) : .x = 0 : .y = 2.11392798205053 : .z = 0.587808522169821 : End With
                With .cara(27).vertice(2) : .x = 0 : .y = 2.1336 : .z = 0.762 : End With
                With .cara(27).vertice(3) : .x = 0.5603875 : .y = 2.1336 : .z = 0.762 : End With
                With .cara(27).vertice(4) : .x = 0.5603875 : .y = 2.11392798205053 : .z = 0.587808522169821 : End With

                .cara(28).numero_de_vertices = 4
                With .cara(28).vertice(1) : .x = 0 : .y = 2.1336 : .z = 0.762 : End With
                With .cara(28).vertice(2) : .x = 0 : .y = 2.11392798205053 : .z = 0.936191477830179 : End With
                With .cara(28).vertice(3) : .x = 0.5603875 : .y = 2.11392798205053 : .z = 0.936191477830179 : End With
                With .cara(28).vertice(4) : .x = 0.5603875 : .y = 2.1336 : .z = 0.762 : End With

                .cara(29).numero_de_vertices = 4
                With .cara(29).vertice(1) : .x = 0 : .y = 2.11392798205053 : .z = 0.936191477830179 : End With
                With .cara(29).vertice(2) : .x = 0 : .y = 2.05590287190663 : .z = 1.10160836279557 : End With
                With .cara(29).vertice(3) : .x = 0.5603875 : .y = 2.05590287190663 : .z = 1.10160836279557 : End With
                With .cara(29).vertice(4) : .x = 0.5603875 : .y = 2.11392798205053 : .z = 0.936191477830179 : End With

                .cara(30).numero_de_vertices = 4
                With .cara(30).vertice(1) : .x = 0 : .y = 2.05590287190663 : .z = 1.10160836279557 : End With
                With .cara(30).vertice(2) : .x = 0 : .y = 1.96244758361548 : .z = 1.24991806689238 : End With
                With .cara(30).vertice(3) : .x = 0.5603875 : .y = 1.96244758361548 : .z = 1.24991806689238 : End With
                With .cara(30).vertice(4) : .x = 0.5603875 : .y = 2.05590287190663 : .z = 1.10160836279557 : End With

                .cara(31).numero_de_vertices = 4
                With .cara(31).vertice(1) : .x = 0 : .y = 1.96244758361548 : .z = 1.24991806689238 : End With
                With .cara(31).vertice(2) : .x = 0 : .y = 1.83826976485324 : .z = 1.37364974661232 : End With
                With .cara(31).vertice(3) : .x = 0.5603875 : .y = 1.83826976485324 : .z = 1.37364974661232 : End With
                With .cara(31).vertice(4) : .x = 0.5603875 : .y = 1.96244758361548 : .z = 1.24991806689238 : End With

                .cara(32).numero_de_vertices = 4
                With .cara(32).vertice(1) : .x = 0 : .y = 1.83826976485324 : .z = 1.37364974661232 : End With
                With .cara(32).vertice(2) : .x = 0 : .y = 1.68962465735761 : .z = 1.46657063369633 : End With
                With .cara(32).vertice(3) : .x = 0.5603875 : .y = 1.68962465735761 : .z = 1.46657063369633 : End With
                With .cara(32).vertice(4) : .x = 0.5603875 : .y = 1.83826976485324 : .z = 1.37364974661232 : End With

                .cara(33).numero_de_vertices = 4
                With .cara(33).vertice(1) : .x = 0 : .y = 1.68962465735761 : .z = 1.46657063369633 : End With
                With .cara(33).vertice(2) : .x = 0 : .y = 1.524 : .z = 1.524 : End With
                With .cara(33).vertice(3) : .x = 0.5603875 : .y = 1.524 : .z = 1.524 : End With
                With .cara(33).vertice(4) : .x = 0.5603875 : .y = 1.68962465735761 : .z = 1.46657063369633 : End With
                ' Runs once over every defined vertex of every face. It must come after all faces
                ' are filled, since a vertex written later would stay in the untransformed frame.
                For i As Integer = 1 To .numero_de_caras
                    For j As Integer = 1 To .cara(i).numero_de_vertices
                        ' Negating x mirrors the whole shape into negative x, so the box spans x
                        ' from -0.762 to 0, and the recess opening stays on the plane x=0.
                        ' Mirroring one axis also reverses the rotation sense of every face's
                        ' vertex order.
                        .cara(i).vertice(j).x = -.cara(i).vertice(j).x
                        ' The y shift is 1.52, not 1.524. A top corner (0.762, 3.048, 0) becomes
                        ' (-0.762, 1.528, 0), a bottom corner (0, 0, 0) becomes (0, -1.52, 0), and
                        ' the line where the two curves meet, y=1.524, ends at y=0.004. The block
                        ' therefore spans y from -1.52 to 1.528 after the transform.
                        .cara(i).vertice(j).y = .cara(i).vertice(j).y - 1.52
                    Next
                Next


            End With
        End With

    End Sub


End Class
