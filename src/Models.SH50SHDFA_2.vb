Partial Public Class Models



    ''' <summary>
    ''' Registers the "SH50 DFA 2" cabinet in the next free slot of speakerModel. It sets the name,
    ''' limits and cluster type, then the acoustic data from the embedded resource, then the 38-face
    ''' shape. Every call takes another slot, so calling it twice registers the model twice.
    ''' </summary>
    Private Shared Sub sh50shdfa_2()
        ' The counter is raised before it is used, so it doubles as the index of the slot this
        ' model takes, and index 0 is never written by this step. speakerModel must already be
        ' sized to hold the new index, since nothing here resizes it. If the array is full, an
        ' IndexOutOfRangeException is thrown after the counter has already moved.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        ' Every statement below finds the model through numero_de_modelos_speaker, so that counter
        ' has to keep its value from here to the end of the sub. If it changed in between, for
        ' example during the resource load, the remaining writes would go to another slot.
        With speakerModel(numero_de_modelos_speaker)
            ' Assigning a fresh Model replaces whatever the slot held, so no value from an earlier
            ' registration at this index carries over. The model name is the one value this sub
            ' passes to the constructor; everything else goes through setters or direct field
            ' writes.
            speakerModel(numero_de_modelos_speaker) = New Model("SH50 DFA 2")
            ' This block reads the slot again after the assignment above, so the setters act on
            ' the Model just created.
            With speakerModel(numero_de_modelos_speaker)
                ' The model keeps its own slot number so it can be matched back to its place in
                ' speakerModel.
                .numeroDeListaEnDirect = numero_de_modelos_speaker
                ' These setters run before the resource text is read into the same slot. If the
                ' loader writes any of the same values, the loader's value is the one that
                ' remains.
                .setMaxSpl(149)
                ' The cluster type comes from a shared constant on Model rather than a literal, so
                ' this model carries whatever value CLUSTER_SHDFA2 holds.
                .setTipoCluster(Model.CLUSTER_SHDFA2)
                ' Zero times factorLibrasKg is always zero, so the weight stays 0 kg whatever the
                ' conversion factor is.
                .setPesoKg(0 * Constantes.factorLibrasKg)
                ' Like the weight, the power rating is set to 0 here rather than left to the
                ' constructor, so this model's value does not depend on what New Model starts
                ' with.
                .setPowerRating(0)
            End With


            ' The acoustic data is read as a string from the embedded text resource sh50shdfa_2.
            Dim sr As New System.IO.StringReader(My.Resources.sh50shdfa_2)
            ' The loader gets the slot number, not the Model, and fills speakerModel at that
            ' index. If it throws, the exception leaves this sub with the counter already raised
            ' and the slot holding a partly set Model, and the reader on the next line is never
            ' closed.
            lee_txt_y_cargalo_a_modelo_caja_numero(sr, numero_de_modelos_speaker)
            ' StringReader reads from an in-memory string, so closing it releases only the reader.
            ' The loader must finish with sr before it returns, because any read after this Close
            ' throws ObjectDisposedException.
            sr.Close()

            ' The shape is set after the text load, so any face data the loader might write into
            ' forma is overwritten here.
            With speakerModel(numero_de_modelos_speaker)
                ' Every assignment below writes one coordinate at a time into the model's forma.
                ' Faces and vertices are numbered from 1, and index 0 of cara and of each vertice
                ' array is not written. All corners lie between x = -0.777170042322738 and x =
                ' 2.69840942923594E-08, within y = ±0.657275211166921, and between z =
                ' -0.690199973773956 and z = 0.35.
                With .forma
                    ' This must equal the highest face index assigned below, 38. The cara array
                    ' must already reach index 38, and each vertice array must reach index 6,
                    ' which face 19 uses.
                    .numero_de_caras = 38
                    ' Only vertices 1 through numero_de_vertices are assigned for each face, and
                    ' faces here have 3, 4, 5 or 6 vertices, so code reading a face must stop at
                    ' that count. When changing a face, keep the count and the assigned vertices
                    ' in step.
                    .cara(1).numero_de_vertices = 4
                    ' Shared corners repeat the same literal across faces. For example,
                    ' (-0.0453153623677387, 0.00172884715423105, 0.35) appears in faces 1, 5, 7,
                    ' 8, 14 and 19. Editing a corner means editing every copy, or the faces no
                    ' longer meet.
                    .cara(1).vertice(1).x = -0.598093384095336
                    .cara(1).vertice(1).y = 0.185315389947879
                    .cara(1).vertice(1).z = 0.05
                    ' Face 1 is a trapezoid. The step in x and y from vertex 3 to vertex 2 is
                    ' (-0.2958327832, 0.6344154509), which is exactly 7 times the step from vertex
                    ' 4 to vertex 1, (-0.0422618262, 0.0906307787). Those two sides are therefore
                    ' parallel. They are about 0.7 and 0.1 long (0.2958² + 0.6344² ≈ 0.49, 0.0423²
                    ' + 0.0906² ≈ 0.01) and lie at z = 0.35 and z = 0.05.
                    .cara(1).vertice(2).x = -0.341148145586228
                    .cara(1).vertice(2).y = 0.636144298079886
                    .cara(1).vertice(2).z = 0.35
                    .cara(1).vertice(3).x = -0.0453153623677387
                    .cara(1).vertice(3).y = 0.00172884715423105
                    .cara(1).vertice(3).z = 0.35
                    .cara(1).vertice(4).x = -0.555831557921266
                    .cara(1).vertice(4).y = 0.094684611244214
                    .cara(1).vertice(4).z = 0.05
                    .cara(2).numero_de_vertices = 4
                    ' Face 2 is face 1 mirrored in y with the vertex order reversed. For example,
                    ' face 1 vertex 1 (-0.598, 0.185, 0.05) reappears as face 2 vertex 4 (-0.598,
                    ' -0.185, 0.05). Reversing the order undoes the flip in winding that the
                    ' mirror alone would cause, so a change to one face of such a pair belongs in
                    ' the other too. Mirrored y values agree only to about 14 digits, e.g.
                    ' 0.00172884715423105 against -0.00172884715423111.
                    .cara(2).vertice(1).x = -0.555831557921266
                    .cara(2).vertice(1).y = -0.094684611244214
                    .cara(2).vertice(1).z = 0.05
                    .cara(2).vertice(2).x = -0.0453153623677387
                    .cara(2).vertice(2).y = -0.00172884715423111
                    .cara(2).vertice(2).z = 0.35
                    .cara(2).vertice(3).x = -0.341148145586228
                    .cara(2).vertice(3).y = -0.636144298079886
                    .cara(2).vertice(3).z = 0.35
                    .cara(2).vertice(4).x = -0.598093384095336
                    .cara(2).vertice(4).y = -0.185315389947879
                    .cara(2).vertice(4).z = 0.05
                    .cara(3).numero_de_vertices = 4
                    ' Face 3 joins the x = -0.598 corner, taken at z = ±0.05, to the x = -0.341
                    ' corner, taken at z = ±0.35, so its two z sides are 0.1 and 0.7 long. Face 28
                    ' has the same corners mirrored in y. Its order is reversed and starts from a
                    ' different vertex, which is equivalent cyclically. Only faces 1 to 6, 27 and
                    ' 28 use the corners at z = ±0.05.
                    .cara(3).vertice(1).x = -0.598093384095336
                    .cara(3).vertice(1).y = 0.185315389947879
                    .cara(3).vertice(1).z = -0.05
                    .cara(3).vertice(2).x = -0.341148145586228
                    .cara(3).vertice(2).y = 0.636144298079886
                    .cara(3).vertice(2).z = -0.35
                    .cara(3).vertice(3).x = -0.341148145586228
                    .cara(3).vertice(3).y = 0.636144298079886
                    .cara(3).vertice(3).z = 0.35
                    .cara(3).vertice(4).x = -0.598093384095336
                    .cara(3).vertice(4).y = 0.185315389947879
                    .cara(3).vertice(4).z = 0.05
                    .cara(4).numero_de_vertices = 4
                    ' Face 4 is face 1 reflected through z = 0 with its vertex order reversed.
                    ' Face 27 is face 4 reflected in y and reversed again, which makes it face 1
                    ' reflected in both y and z in face 1's own order.
                    .cara(4).vertice(1).x = -0.555831557921266
                    .cara(4).vertice(1).y = 0.094684611244214
                    .cara(4).vertice(1).z = -0.05
                    .cara(4).vertice(2).x = -0.0453153623677387
                    .cara(4).vertice(2).y = 0.00172884715423105
                    .cara(4).vertice(2).z = -0.35
                    .cara(4).vertice(3).x = -0.341148145586228
                    .cara(4).vertice(3).y = 0.636144298079886
                    .cara(4).vertice(3).z = -0.35
                    .cara(4).vertice(4).x = -0.598093384095336
                    .cara(4).vertice(4).y = 0.185315389947879
                    .cara(4).vertice(4).z = -0.05
                    .cara(5).numero_de_vertices = 4
                    ' Face 5 spans the full z range from -0.35 to 0.35 only along its x = -0.0453
                    ' edge, while its x = -0.556 edge covers z = -0.05 to 0.05 only. Face 6 is its
                    ' mirror in y, cyclically reversed.
                    .cara(5).vertice(1).x = -0.0453153623677387
                    .cara(5).vertice(1).y = 0.00172884715423105
                    .cara(5).vertice(1).z = -0.35
                    .cara(5).vertice(2).x = -0.555831557921266
                    .cara(5).vertice(2).y = 0.094684611244214
                    .cara(5).vertice(2).z = -0.05
                    .cara(5).vertice(3).x = -0.555831557921266
                    .cara(5).vertice(3).y = 0.094684611244214
                    .cara(5).vertice(3).z = 0.05
                    .cara(5).vertice(4).x = -0.0453153623677387
                    .cara(5).vertice(4).y = 0.00172884715423105
                    .cara(5).vertice(4).z = 0.35
                    .cara(6).numero_de_vertices = 4
                    .cara(6).vertice(1).x = -0.555831557921266
                    .cara(6).vertice(1).y = -0.094684611244214
                    .cara(6).vertice(1).z = -0.05
                    .cara(6).vertice(2).x = -0.0453153623677387
                    .cara(6).vertice(2).y = -0.00172884715423111
                    .cara(6).vertice(2).z = -0.35
                    .cara(6).vertice(3).x = -0.0453153623677387
                    .cara(6).vertice(3).y = -0.00172884715423111
                    .cara(6).vertice(3).z = 0.35
                    .cara(6).vertice(4).x = -0.555831557921266
                    .cara(6).vertice(4).y = -0.094684611244214
                    .cara(6).vertice(4).z = 0.05
                    .cara(7).numero_de_vertices = 4
                    ' An x of 2.69840942923594E-08 is within 3E-08 of zero, but it is repeated
                    ' verbatim in faces 7, 8, 10, 11, 12 and 29, like every shared corner.
                    .cara(7).vertice(1).x = 2.69840942923594E-08
                    .cara(7).vertice(1).y = 0.0228597602412662
                    .cara(7).vertice(1).z = 0.35
                    .cara(7).vertice(2).x = -0.0453153623677387
                    .cara(7).vertice(2).y = 0.00172884715423105
                    .cara(7).vertice(2).z = 0.35
                    .cara(7).vertice(3).x = -0.341148145586228
                    .cara(7).vertice(3).y = 0.636144298079886
                    .cara(7).vertice(3).z = 0.35
                    .cara(7).vertice(4).x = -0.295832756234396
                    .cara(7).vertice(4).y = 0.657275211166921
                    .cara(7).vertice(4).z = 0.35
                    .cara(8).numero_de_vertices = 4
                    ' Face 8 is a rectangle over the full z range. Its two corners differ in x and
                    ' y by (0.0453153894, 0.0211309131), about 0.05 long. Face 12 is its mirror in
                    ' y with reversed order.
                    .cara(8).vertice(1).x = -0.0453153623677387
                    .cara(8).vertice(1).y = 0.00172884715423105
                    .cara(8).vertice(1).z = 0.35
                    .cara(8).vertice(2).x = 2.69840942923594E-08
                    .cara(8).vertice(2).y = 0.0228597602412662
                    .cara(8).vertice(2).z = 0.35
                    .cara(8).vertice(3).x = 2.69840942923594E-08
                    .cara(8).vertice(3).y = 0.0228597602412662
                    .cara(8).vertice(3).z = -0.35
                    .cara(8).vertice(4).x = -0.0453153623677387
                    .cara(8).vertice(4).y = 0.00172884715423105
                    .cara(8).vertice(4).z = -0.35
                    .cara(9).numero_de_vertices = 4
                    ' The x = -0.341 and x = -0.296 corners differ by the same (0.0453153894,
                    ' 0.0211309131) step as face 8's corners, so this face is a second 0.05-wide
                    ' strip over the full z range. Faces 7 and 10 are therefore parallelograms
                    ' with sides about 0.05 and 0.7.
                    .cara(9).vertice(1).x = -0.295832756234396
                    .cara(9).vertice(1).y = 0.657275211166921
                    .cara(9).vertice(1).z = 0.35
                    .cara(9).vertice(2).x = -0.341148145586228
                    .cara(9).vertice(2).y = 0.636144298079886
                    .cara(9).vertice(2).z = 0.35
                    .cara(9).vertice(3).x = -0.341148145586228
                    .cara(9).vertice(3).y = 0.636144298079886
                    .cara(9).vertice(3).z = -0.35
                    .cara(9).vertice(4).x = -0.295832756234396
                    .cara(9).vertice(4).y = 0.657275211166921
                    .cara(9).vertice(4).z = -0.35
                    .cara(10).numero_de_vertices = 4
                    ' Face 10 puts face 7's four corners at z = -0.35 and lists them in reverse.
                    ' Faces 11 and 29 form the same pair on the negative-y side.
                    .cara(10).vertice(1).x = -0.295832756234396
                    .cara(10).vertice(1).y = 0.657275211166921
                    .cara(10).vertice(1).z = -0.35
                    .cara(10).vertice(2).x = -0.341148145586228
                    .cara(10).vertice(2).y = 0.636144298079886
                    .cara(10).vertice(2).z = -0.35
                    .cara(10).vertice(3).x = -0.0453153623677387
                    .cara(10).vertice(3).y = 0.00172884715423105
                    .cara(10).vertice(3).z = -0.35
                    .cara(10).vertice(4).x = 2.69840942923594E-08
                    .cara(10).vertice(4).y = 0.0228597602412662
                    .cara(10).vertice(4).z = -0.35
                    .cara(11).numero_de_vertices = 4
                    ' Face 11 lists face 7's corners mirrored in y and in reverse order. The
                    ' near-zero-x corner has y = 0.0228597602412662 in faces 7, 8 and 10 but
                    ' -0.022859760241266 in faces 11, 12 and 29, so each side keeps its own
                    ' literal.
                    .cara(11).vertice(1).x = -0.295832756234396
                    .cara(11).vertice(1).y = -0.657275211166921
                    .cara(11).vertice(1).z = 0.35
                    .cara(11).vertice(2).x = -0.341148145586228
                    .cara(11).vertice(2).y = -0.636144298079886
                    .cara(11).vertice(2).z = 0.35
                    .cara(11).vertice(3).x = -0.0453153623677387
                    .cara(11).vertice(3).y = -0.00172884715423111
                    .cara(11).vertice(3).z = 0.35
                    .cara(11).vertice(4).x = 2.69840942923594E-08
                    .cara(11).vertice(4).y = -0.022859760241266
                    .cara(11).vertice(4).z = 0.35
                    .cara(12).numero_de_vertices = 4
                    .cara(12).vertice(1).x = -0.0453153623677387
                    .cara(12).vertice(1).y = -0.00172884715423111
                    .cara(12).vertice(1).z = -0.35
                    .cara(12).vertice(2).x = 2.69840942923594E-08
                    .cara(12).vertice(2).y = -0.022859760241266
                    .cara(12).vertice(2).z = -0.35
                    .cara(12).vertice(3).x = 2.69840942923594E-08
                    .cara(12).vertice(3).y = -0.022859760241266
                    .cara(12).vertice(3).z = 0.35
                    .cara(12).vertice(4).x = -0.0453153623677387
                    .cara(12).vertice(4).y = -0.00172884715423111
                    .cara(12).vertice(4).z = 0.35
                    ' Face 13 is a triangle; faces 31 to 35 are the only other three-vertex faces.
                    .cara(13).numero_de_vertices = 3
                    .cara(13).vertice(1).x = -0.768712795829526
                    .cara(13).vertice(1).y = -0.133338699600388
                    .cara(13).vertice(1).z = 0.35
                    ' The x = -0.706535939077436 corner exists only at z = 0.35 and appears in
                    ' faces 13, 17, 18, 19 and 20. The same holds for the x = -0.308452859760699
                    ' corner in faces 14, 15, 17 and 19. Neither has a copy at z = -0.35, and
                    ' their y literals lie within 2E-17 of zero.
                    .cara(13).vertice(2).x = -0.706535939077436
                    .cara(13).vertice(2).y = 1.65673030849689E-17
                    .cara(13).vertice(2).z = 0.35
                    .cara(13).vertice(3).x = -0.705320056568421
                    .cara(13).vertice(3).y = -0.00260746845510984
                    .cara(13).vertice(3).z = 0.35
                    ' Face 14 lies almost in the y = 0 plane, with y between -0.0026 and 0.0017,
                    ' and spans the full z range from -0.35 to 0.35.
                    .cara(14).numero_de_vertices = 5
                    ' Face 14 is the only face that joins the x = -0.0453 corner on the positive-y
                    ' side to the x = -0.7053 corner on the negative-y side.
                    .cara(14).vertice(1).x = -0.308452859760699
                    .cara(14).vertice(1).y = -1.19848575508286E-17
                    .cara(14).vertice(1).z = 0.35
                    .cara(14).vertice(2).x = -0.0453153623677387
                    .cara(14).vertice(2).y = 0.00172884715423105
                    .cara(14).vertice(2).z = 0.35
                    .cara(14).vertice(3).x = -0.0453153623677387
                    .cara(14).vertice(3).y = 0.00172884715423105
                    .cara(14).vertice(3).z = -0.35
                    .cara(14).vertice(4).x = -0.705320056568421
                    .cara(14).vertice(4).y = -0.00260746845510984
                    .cara(14).vertice(4).z = -0.35
                    .cara(14).vertice(5).x = -0.705320056568421
                    .cara(14).vertice(5).y = -0.00260746845510984
                    .cara(14).vertice(5).z = 0.35
                    .cara(15).numero_de_vertices = 5
                    ' Faces 13, 15, 17 and 19 all lie at z = 0.35. Face 13 shares face 15's edge
                    ' from the x = -0.7687 corner to the x = -0.7053 corner on the negative-y
                    ' side, and it adds the x = -0.7065 corner, which face 15 does not list.
                    .cara(15).vertice(1).x = -0.768712795829526
                    .cara(15).vertice(1).y = -0.133338699600388
                    .cara(15).vertice(1).z = 0.35
                    .cara(15).vertice(2).x = -0.705320056568421
                    .cara(15).vertice(2).y = -0.00260746845510984
                    .cara(15).vertice(2).z = 0.35
                    .cara(15).vertice(3).x = -0.308452859760699
                    .cara(15).vertice(3).y = -1.19848575508286E-17
                    .cara(15).vertice(3).z = 0.35
                    .cara(15).vertice(4).x = -0.0453153623677387
                    .cara(15).vertice(4).y = -0.00172884715423111
                    .cara(15).vertice(4).z = 0.35
                    .cara(15).vertice(5).x = -0.341148145586228
                    .cara(15).vertice(5).y = -0.636144298079886
                    .cara(15).vertice(5).z = 0.35
                    .cara(16).numero_de_vertices = 4
                    ' Face 16 runs from the x = -0.341 corner to the x = -0.7687 corner on the
                    ' positive-y side over the full z range, a step of (-0.4276, -0.5028) in x and
                    ' y. Face 23 is its mirror in y with reversed order.
                    .cara(16).vertice(1).x = -0.341148145586228
                    .cara(16).vertice(1).y = 0.636144298079886
                    .cara(16).vertice(1).z = 0.35
                    .cara(16).vertice(2).x = -0.768712795829526
                    .cara(16).vertice(2).y = 0.133338699600388
                    .cara(16).vertice(2).z = 0.35
                    .cara(16).vertice(3).x = -0.768712795829526
                    .cara(16).vertice(3).y = 0.133338699600388
                    .cara(16).vertice(3).z = -0.35
                    .cara(16).vertice(4).x = -0.341148145586228
                    .cara(16).vertice(4).y = 0.636144298079886
                    .cara(16).vertice(4).z = -0.35
                    .cara(17).numero_de_vertices = 4
                    ' Face 17 uses both mirror copies of the x = -0.705320056568421 corner. Their
                    ' y values, -0.00260746845510984 and 0.00260746845510987, differ in magnitude
                    ' in the last two digits.
                    .cara(17).vertice(1).x = -0.308452859760699
                    .cara(17).vertice(1).y = -1.19848575508286E-17
                    .cara(17).vertice(1).z = 0.35
                    .cara(17).vertice(2).x = -0.705320056568421
                    .cara(17).vertice(2).y = -0.00260746845510984
                    .cara(17).vertice(2).z = 0.35
                    .cara(17).vertice(3).x = -0.706535939077436
                    .cara(17).vertice(3).y = 1.65673030849689E-17
                    .cara(17).vertice(3).z = 0.35
                    .cara(17).vertice(4).x = -0.705320056568421
                    .cara(17).vertice(4).y = 0.00260746845510987
                    .cara(17).vertice(4).z = 0.35
                    .cara(18).numero_de_vertices = 5
                    ' Face 18 reflected in y with its order reversed gives face 20 vertex for
                    ' vertex. For example, vertex 5 here (-0.7687, 0.1333, 0.35) becomes face 20
                    ' vertex 1 (-0.7687, -0.1333, 0.35). The x = -0.7065 corner keeps the same
                    ' literal, y = 1.65673030849689E-17, in both faces.
                    .cara(18).vertice(1).x = -0.706535939077436
                    .cara(18).vertice(1).y = 1.65673030849689E-17
                    .cara(18).vertice(1).z = 0.35
                    .cara(18).vertice(2).x = -0.705320056568421
                    .cara(18).vertice(2).y = -0.00260746845510984
                    .cara(18).vertice(2).z = 0.35
                    .cara(18).vertice(3).x = -0.705320056568421
                    .cara(18).vertice(3).y = -0.00260746845510984
                    .cara(18).vertice(3).z = -0.35
                    .cara(18).vertice(4).x = -0.768712795829526
                    .cara(18).vertice(4).y = 0.133338699600388
                    .cara(18).vertice(4).z = -0.35
                    .cara(18).vertice(5).x = -0.768712795829526
                    .cara(18).vertice(5).y = 0.133338699600388
                    .cara(18).vertice(5).z = 0.35
                    ' Face 19 is the only six-vertex face. All its vertices sit at z = 0.35, as do
                    ' those of faces 7, 11, 13, 15 and 17.
                    .cara(19).numero_de_vertices = 6
                    .cara(19).vertice(1).x = -0.706535939077436
                    .cara(19).vertice(1).y = 1.65673030849689E-17
                    .cara(19).vertice(1).z = 0.35
                    .cara(19).vertice(2).x = -0.768712795829526
                    .cara(19).vertice(2).y = 0.133338699600388
                    .cara(19).vertice(2).z = 0.35
                    .cara(19).vertice(3).x = -0.341148145586228
                    .cara(19).vertice(3).y = 0.636144298079886
                    .cara(19).vertice(3).z = 0.35
                    .cara(19).vertice(4).x = -0.0453153623677387
                    .cara(19).vertice(4).y = 0.00172884715423105
                    .cara(19).vertice(4).z = 0.35
                    .cara(19).vertice(5).x = -0.308452859760699
                    .cara(19).vertice(5).y = -1.19848575508286E-17
                    .cara(19).vertice(5).z = 0.35
                    .cara(19).vertice(6).x = -0.705320056568421
                    .cara(19).vertice(6).y = 0.00260746845510987
                    .cara(19).vertice(6).z = 0.35
                    .cara(20).numero_de_vertices = 5
                    .cara(20).vertice(1).x = -0.768712795829526
                    .cara(20).vertice(1).y = -0.133338699600388
                    .cara(20).vertice(1).z = 0.35
                    .cara(20).vertice(2).x = -0.768712795829526
                    .cara(20).vertice(2).y = -0.133338699600388
                    .cara(20).vertice(2).z = -0.35
                    .cara(20).vertice(3).x = -0.705320056568421
                    .cara(20).vertice(3).y = 0.00260746845510987
                    .cara(20).vertice(3).z = -0.35
                    .cara(20).vertice(4).x = -0.705320056568421
                    .cara(20).vertice(4).y = 0.00260746845510987
                    .cara(20).vertice(4).z = 0.35
                    .cara(20).vertice(5).x = -0.706535939077436
                    .cara(20).vertice(5).y = 1.65673030849689E-17
                    .cara(20).vertice(5).z = 0.35
                    .cara(21).numero_de_vertices = 5
                    ' Faces 21, 22, 24 to 26 and 31 to 38 use vertices at z = -0.3552, -0.63525,
                    ' -0.59 and -0.6902, below the -0.35 to 0.35 span of the other faces. Faces 21
                    ' and 26 lie wholly in the z = -0.3552 plane.
                    .cara(21).vertice(1).x = -0.777170042322738
                    .cara(21).vertice(1).y = 0.134911910388511
                    ' The depths used by the lower faces all end in ...73773956 and differ from
                    ' -0.355199973773956 by round amounts: 0.28005 for -0.635249973773956, 0.335
                    ' for -0.690199973773956 and 0.2348 for -0.589999973773956. Moving this level
                    ' means moving every one of them by the same amount.
                    .cara(21).vertice(1).z = -0.355199973773956
                    ' The faces that stay within z = -0.35 to 0.35 stop at -0.35, so this level
                    ' sits 0.005199973773956 below them. No corner from z = -0.3552 downward
                    ' matches any corner of those faces.
                    .cara(21).vertice(2).x = -0.322416158468341
                    .cara(21).vertice(2).y = 0.65039605672023
                    .cara(21).vertice(2).z = -0.355199973773956
                    ' Mirror pairs on this level also differ in their last digits. This corner has
                    ' y = 0.00691752792420894 in faces 21 and 38, while its mirror has
                    ' -0.00691752792420888 in faces 26 and 37.
                    .cara(21).vertice(3).x = -0.0223571926324437
                    .cara(21).vertice(3).y = 0.00691752792420894
                    .cara(21).vertice(3).z = -0.355199973773956
                    .cara(21).vertice(4).x = -0.709551120444226
                    .cara(21).vertice(4).y = -0.0100973355373531
                    .cara(21).vertice(4).z = -0.355199973773956
                    .cara(21).vertice(5).x = -0.714259585332254
                    .cara(21).vertice(5).y = -6.34492458573277E-18
                    .cara(21).vertice(5).z = -0.355199973773956
                    .cara(22).numero_de_vertices = 5
                    ' The five corners of face 22 lie on one line in x and y, so the face is
                    ' parallel to the z axis. The step from the x = -0.7772 corner to the x =
                    ' -0.7143 corner is (0.0629, -0.1349), and from there to the x = -0.7096
                    ' corner it is (0.0047, -0.0101). Both give dy/dx ≈ -2.1445. Moving one of
                    ' these corners in x or y bends the face unless the others move with it.
                    .cara(22).vertice(1).x = -0.777170042322738
                    .cara(22).vertice(1).y = 0.134911910388511
                    .cara(22).vertice(1).z = -0.635249973773956
                    .cara(22).vertice(2).x = -0.777170042322738
                    .cara(22).vertice(2).y = 0.134911910388511
                    .cara(22).vertice(2).z = -0.355199973773956
                    .cara(22).vertice(3).x = -0.714259585332254
                    .cara(22).vertice(3).y = -6.34492458573277E-18
                    .cara(22).vertice(3).z = -0.355199973773956
                    .cara(22).vertice(4).x = -0.709551120444226
                    .cara(22).vertice(4).y = -0.0100973355373531
                    .cara(22).vertice(4).z = -0.355199973773956
                    .cara(22).vertice(5).x = -0.709551120444226
                    .cara(22).vertice(5).y = -0.0100973355373531
                    .cara(22).vertice(5).z = -0.635249973773956
                    .cara(23).numero_de_vertices = 4
                    ' Face 23 sits among the lower faces by number, but its corners are face 16's
                    ' mirrored in y and all lie within z = -0.35 to 0.35.
                    .cara(23).vertice(1).x = -0.768712795829526
                    .cara(23).vertice(1).y = -0.133338699600388
                    .cara(23).vertice(1).z = -0.35
                    .cara(23).vertice(2).x = -0.768712795829526
                    .cara(23).vertice(2).y = -0.133338699600388
                    .cara(23).vertice(2).z = 0.35
                    .cara(23).vertice(3).x = -0.341148145586228
                    .cara(23).vertice(3).y = -0.636144298079886
                    .cara(23).vertice(3).z = 0.35
                    .cara(23).vertice(4).x = -0.341148145586228
                    .cara(23).vertice(4).y = -0.636144298079886
                    .cara(23).vertice(4).z = -0.35
                    .cara(24).numero_de_vertices = 4
                    ' Face 24 lies between z = -0.6902 and -0.63525. It joins corners at negative
                    ' y (-0.6335 and -0.1349) to corners at positive y (+0.0101 and +0.00999).
                    ' Face 36 is its mirror and does the reverse.
                    .cara(24).vertice(1).x = -0.358668469949806
                    .cara(24).vertice(1).y = -0.633491326250602
                    .cara(24).vertice(1).z = -0.690199973773956
                    .cara(24).vertice(2).x = -0.777170042322738
                    .cara(24).vertice(2).y = -0.134911910388511
                    .cara(24).vertice(2).z = -0.635249973773956
                    .cara(24).vertice(3).x = -0.709551120444226
                    .cara(24).vertice(3).y = 0.0100973355373531
                    .cara(24).vertice(3).z = -0.635249973773956
                    .cara(24).vertice(4).x = -0.0586095041139097
                    .cara(24).vertice(4).y = 0.00998720254541907
                    .cara(24).vertice(4).z = -0.690199973773956
                    .cara(25).numero_de_vertices = 5
                    ' Face 25 is face 22 mirrored in y, but it keeps face 22's cyclic order
                    ' instead of reversing it as the mirror pairs among faces 1 to 20 do. Faces 21
                    ' and 26, 24 and 36, 31 and 33, 32 and 34, and 37 and 38 pair the same way, so
                    ' a change to one face of these pairs belongs in its partner with the order
                    ' kept.
                    .cara(25).vertice(1).x = -0.714259585332254
                    .cara(25).vertice(1).y = -6.34492458573277E-18
                    .cara(25).vertice(1).z = -0.355199973773956
                    .cara(25).vertice(2).x = -0.709551120444226
                    .cara(25).vertice(2).y = 0.0100973355373531
                    .cara(25).vertice(2).z = -0.355199973773956
                    .cara(25).vertice(3).x = -0.709551120444226
                    .cara(25).vertice(3).y = 0.0100973355373531
                    .cara(25).vertice(3).z = -0.635249973773956
                    .cara(25).vertice(4).x = -0.777170042322738
                    .cara(25).vertice(4).y = -0.134911910388511
                    .cara(25).vertice(4).z = -0.635249973773956
                    .cara(25).vertice(5).x = -0.777170042322738
                    .cara(25).vertice(5).y = -0.134911910388511
                    .cara(25).vertice(5).z = -0.355199973773956
                    .cara(26).numero_de_vertices = 5
                    ' Each corner of face 26 is the y-mirror of a corner of face 21. The x =
                    ' -0.7143 corner, with y = -6.34492458573277E-18, is the one corner both faces
                    ' list with the same literal.
                    .cara(26).vertice(1).x = -0.709551120444226
                    .cara(26).vertice(1).y = 0.0100973355373531
                    .cara(26).vertice(1).z = -0.355199973773956
                    .cara(26).vertice(2).x = -0.714259585332254
                    .cara(26).vertice(2).y = -6.34492458573277E-18
                    .cara(26).vertice(2).z = -0.355199973773956
                    .cara(26).vertice(3).x = -0.777170042322738
                    .cara(26).vertice(3).y = -0.134911910388511
                    .cara(26).vertice(3).z = -0.355199973773956
                    .cara(26).vertice(4).x = -0.322416158468341
                    .cara(26).vertice(4).y = -0.65039605672023
                    .cara(26).vertice(4).z = -0.355199973773956
                    .cara(26).vertice(5).x = -0.0223571926324437
                    .cara(26).vertice(5).y = -0.00691752792420888
                    .cara(26).vertice(5).z = -0.355199973773956
                    .cara(27).numero_de_vertices = 4
                    .cara(27).vertice(1).x = -0.598093384095336
                    .cara(27).vertice(1).y = -0.185315389947879
                    .cara(27).vertice(1).z = -0.05
                    .cara(27).vertice(2).x = -0.341148145586228
                    .cara(27).vertice(2).y = -0.636144298079886
                    .cara(27).vertice(2).z = -0.35
                    .cara(27).vertice(3).x = -0.0453153623677387
                    .cara(27).vertice(3).y = -0.00172884715423111
                    .cara(27).vertice(3).z = -0.35
                    .cara(27).vertice(4).x = -0.555831557921266
                    .cara(27).vertice(4).y = -0.094684611244214
                    .cara(27).vertice(4).z = -0.05
                    .cara(28).numero_de_vertices = 4
                    .cara(28).vertice(1).x = -0.341148145586228
                    .cara(28).vertice(1).y = -0.636144298079886
                    .cara(28).vertice(1).z = -0.35
                    .cara(28).vertice(2).x = -0.598093384095336
                    .cara(28).vertice(2).y = -0.185315389947879
                    .cara(28).vertice(2).z = -0.05
                    .cara(28).vertice(3).x = -0.598093384095336
                    .cara(28).vertice(3).y = -0.185315389947879
                    .cara(28).vertice(3).z = 0.05
                    .cara(28).vertice(4).x = -0.341148145586228
                    .cara(28).vertice(4).y = -0.636144298079886
                    .cara(28).vertice(4).z = 0.35
                    .cara(29).numero_de_vertices = 4
                    ' Face 29 places face 11's corners at z = -0.35 in reverse order, the same
                    ' relation face 10 has to face 7.
                    .cara(29).vertice(1).x = 2.69840942923594E-08
                    .cara(29).vertice(1).y = -0.022859760241266
                    .cara(29).vertice(1).z = -0.35
                    .cara(29).vertice(2).x = -0.0453153623677387
                    .cara(29).vertice(2).y = -0.00172884715423111
                    .cara(29).vertice(2).z = -0.35
                    .cara(29).vertice(3).x = -0.341148145586228
                    .cara(29).vertice(3).y = -0.636144298079886
                    .cara(29).vertice(3).z = -0.35
                    .cara(29).vertice(4).x = -0.295832756234396
                    .cara(29).vertice(4).y = -0.657275211166921
                    .cara(29).vertice(4).z = -0.35
                    .cara(30).numero_de_vertices = 4
                    ' Face 30 is face 9 mirrored in y with reversed order. Its edge from x =
                    ' -0.341 to x = -0.296 is again about 0.05 long.
                    .cara(30).vertice(1).x = -0.341148145586228
                    .cara(30).vertice(1).y = -0.636144298079886
                    .cara(30).vertice(1).z = 0.35
                    .cara(30).vertice(2).x = -0.295832756234396
                    .cara(30).vertice(2).y = -0.657275211166921
                    .cara(30).vertice(2).z = 0.35
                    .cara(30).vertice(3).x = -0.295832756234396
                    .cara(30).vertice(3).y = -0.657275211166921
                    .cara(30).vertice(3).z = -0.35
                    .cara(30).vertice(4).x = -0.341148145586228
                    .cara(30).vertice(4).y = -0.636144298079886
                    .cara(30).vertice(4).z = -0.35
                    .cara(31).numero_de_vertices = 3
                    ' Faces 31 to 34 are triangles that each start from the x = -0.3587 corner at
                    ' z = -0.6902. Faces 31 and 33 reach the x = -0.7772 corner at both z =
                    ' -0.3552 and z = -0.63525. Faces 32 and 34 reach the x = -0.7772 and x =
                    ' -0.3224 corners at z = -0.3552.
                    .cara(31).vertice(1).x = -0.358668469949806
                    .cara(31).vertice(1).y = -0.633491326250602
                    .cara(31).vertice(1).z = -0.690199973773956
                    .cara(31).vertice(2).x = -0.777170042322738
                    .cara(31).vertice(2).y = -0.134911910388511
                    .cara(31).vertice(2).z = -0.355199973773956
                    .cara(31).vertice(3).x = -0.777170042322738
                    .cara(31).vertice(3).y = -0.134911910388511
                    .cara(31).vertice(3).z = -0.635249973773956
                    .cara(32).numero_de_vertices = 3
                    .cara(32).vertice(1).x = -0.777170042322738
                    .cara(32).vertice(1).y = -0.134911910388511
                    .cara(32).vertice(1).z = -0.355199973773956
                    .cara(32).vertice(2).x = -0.358668469949806
                    .cara(32).vertice(2).y = -0.633491326250602
                    .cara(32).vertice(2).z = -0.690199973773956
                    .cara(32).vertice(3).x = -0.322416158468341
                    .cara(32).vertice(3).y = -0.65039605672023
                    .cara(32).vertice(3).z = -0.355199973773956
                    .cara(33).numero_de_vertices = 3
                    ' The positive-y copy of this corner has x = -0.358668469949807 in faces 33 to
                    ' 36 and 38, while the negative-y copy in faces 24, 31, 32 and 37 has x =
                    ' -0.358668469949806. The mirror pair therefore differs in x as well as y, so
                    ' copy the literal of the side being edited.
                    .cara(33).vertice(1).x = -0.358668469949807
                    .cara(33).vertice(1).y = 0.633491326250602
                    .cara(33).vertice(1).z = -0.690199973773956
                    .cara(33).vertice(2).x = -0.777170042322738
                    .cara(33).vertice(2).y = 0.134911910388511
                    .cara(33).vertice(2).z = -0.355199973773956
                    .cara(33).vertice(3).x = -0.777170042322738
                    .cara(33).vertice(3).y = 0.134911910388511
                    .cara(33).vertice(3).z = -0.635249973773956
                    .cara(34).numero_de_vertices = 3
                    .cara(34).vertice(1).x = -0.777170042322738
                    .cara(34).vertice(1).y = 0.134911910388511
                    .cara(34).vertice(1).z = -0.355199973773956
                    .cara(34).vertice(2).x = -0.358668469949807
                    .cara(34).vertice(2).y = 0.633491326250602
                    .cara(34).vertice(2).z = -0.690199973773956
                    .cara(34).vertice(3).x = -0.322416158468341
                    .cara(34).vertice(3).y = 0.65039605672023
                    .cara(34).vertice(3).z = -0.355199973773956
                    .cara(35).numero_de_vertices = 3
                    ' Face 35 is the one face below z = -0.35 without a y-mirrored partner, since
                    ' no face lists a corner at z = -0.59 with negative y.
                    .cara(35).vertice(1).x = -0.358668469949807
                    .cara(35).vertice(1).y = 0.633491326250602
                    .cara(35).vertice(1).z = -0.690199973773956
                    .cara(35).vertice(2).x = -0.777170042322738
                    .cara(35).vertice(2).y = 0.134911910388511
                    .cara(35).vertice(2).z = -0.635249973773956
                    ' This vertex at z = -0.59 is the only corner at that depth, and face 35 alone
                    ' uses it.
                    .cara(35).vertice(3).x = -0.644275141558989
                    .cara(35).vertice(3).y = 0.166042407509394
                    .cara(35).vertice(3).z = -0.589999973773956
                    .cara(36).numero_de_vertices = 4
                    ' Face 36 is face 24 mirrored in y with the same vertex order. It joins the
                    ' positive-y corners to the x = -0.7096 and x = -0.0586 corners on the
                    ' negative-y side.
                    .cara(36).vertice(1).x = -0.358668469949807
                    .cara(36).vertice(1).y = 0.633491326250602
                    .cara(36).vertice(1).z = -0.690199973773956
                    .cara(36).vertice(2).x = -0.777170042322738
                    .cara(36).vertice(2).y = 0.134911910388511
                    .cara(36).vertice(2).z = -0.635249973773956
                    .cara(36).vertice(3).x = -0.709551120444226
                    .cara(36).vertice(3).y = -0.0100973355373531
                    .cara(36).vertice(3).z = -0.635249973773956
                    .cara(36).vertice(4).x = -0.0586095041139097
                    .cara(36).vertice(4).y = -0.00998720254541902
                    .cara(36).vertice(4).z = -0.690199973773956
                    .cara(37).numero_de_vertices = 4
                    ' Faces 37 and 38 connect the z = -0.3552 level to z = -0.6902 between x ≈
                    ' -0.02 and x ≈ -0.36. Like face 24, each takes corners from both sides of y =
                    ' 0. Face 37, for example, has y = +0.00999 at -0.6902 but y = -0.0069 at
                    ' -0.3552.
                    .cara(37).vertice(1).x = -0.322416158468341
                    .cara(37).vertice(1).y = -0.65039605672023
                    .cara(37).vertice(1).z = -0.355199973773956
                    .cara(37).vertice(2).x = -0.358668469949806
                    .cara(37).vertice(2).y = -0.633491326250602
                    .cara(37).vertice(2).z = -0.690199973773956
                    .cara(37).vertice(3).x = -0.0586095041139097
                    .cara(37).vertice(3).y = 0.00998720254541907
                    .cara(37).vertice(3).z = -0.690199973773956
                    .cara(37).vertice(4).x = -0.0223571926324437
                    .cara(37).vertice(4).y = -0.00691752792420888
                    .cara(37).vertice(4).z = -0.355199973773956
                    .cara(38).numero_de_vertices = 4
                    ' Face 38 mirrors face 37 in y in the same order. Its third corner is at y =
                    ' -0.00998720254541902, where face 37 has +0.00998720254541907.
                    .cara(38).vertice(1).x = -0.322416158468341
                    .cara(38).vertice(1).y = 0.65039605672023
                    .cara(38).vertice(1).z = -0.355199973773956
                    .cara(38).vertice(2).x = -0.358668469949807
                    .cara(38).vertice(2).y = 0.633491326250602
                    .cara(38).vertice(2).z = -0.690199973773956
                    .cara(38).vertice(3).x = -0.0586095041139097
                    .cara(38).vertice(3).y = -0.00998720254541902
                    .cara(38).vertice(3).z = -0.690199973773956
                    .cara(38).vertice(4).x = -0.0223571926324437
                    .cara(38).vertice(4).y = 0.00691752792420894
                    .cara(38).vertice(4).z = -0.355199973773956

                End With
            End With
        End With

    End Sub
    
End Class
