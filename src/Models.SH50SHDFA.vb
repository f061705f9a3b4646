' Adds one speaker model to the shared speakerModel table. The shared counter
' numero_de_modelos_speaker is advanced first, and its new value is the slot that every later step
' writes to. The model is created and given its fixed settings, then filled from an embedded text
' resource by lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL, which gets that same slot
' number. Last, the cabinet outline is written into the model's forma as 22 flat faces. Each call
' takes a fresh slot, so calling it twice adds two entries.
Partial Public Class Models
#Region "SPEAKER Models"


    Private Shared Sub sh50shdfa()
        ' The counter is raised before it is used as an index, so the new model goes in the next
        ' free slot and the counter then equals the number of speaker models registered so far.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        ' The object must exist in the slot before the With block and the loader below touch it,
        ' because both reach it only through speakerModel(numero_de_modelos_speaker).
        speakerModel(numero_de_modelos_speaker) = New Model("SH50 DFA")
        With speakerModel(numero_de_modelos_speaker)

            'apunto el en numeroListaEnDirect al que tiene en direct, para poder usar o no el buffer
            .numeroDeListaEnDirect = numero_de_modelos_speaker

            'Parlante de prueba
            .setMaxSpl(152)
            ' The cluster type comes from the shared constant on Model, so code that compares
            ' against Model.CLUSTER_SHDFA will pick out this entry.
            .setTipoCluster(Model.CLUSTER_SHDFA)
            ' Multiplying by 0 gives a weight of 0 whatever the conversion factor holds.
            .setPesoKg(Constantes.factorLibrasKg * 0)

            ' A power rating of 0 is stored, matching the zero weight above.
            .setPowerRating(0)
        End With
        ' The resource text is wrapped in a StringReader so the loader can read it like a file,
        ' with no disk access.
        Dim reader As New System.IO.StringReader(My.Resources.sh50dfa)
        ' The same slot index is passed in, so the loader fills the model created above and not
        ' some other entry.
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(reader, numero_de_modelos_speaker)

        ' The reader is closed only after the loader has returned.
        reader.Close()

        ' The geometry goes into the forma of the same slot. Every coordinate below is an absolute
        ' position, and the x axis runs from about 0 at the front back to negative values.
        With speakerModel(numero_de_modelos_speaker).forma
            .vertice_radiante.y = 0.0#
            ' The radiating vertex sits on the axis (y = 0, z = 0) at x = -0.8084. That is 0.335
            ' behind the narrow end of the taper at x = -0.4734 (-0.8084 - -0.4734 = -0.335).
            .vertice_radiante.x = -0.808399996757507
            .vertice_radiante.z = 0.0#

            ' This count must match the faces filled below, cara(1) to cara(22). A face added or
            ' removed needs this number changed with it.
            .numero_de_caras = 22

            ' Faces 1 to 4 are the four sides of a taper. It runs from a 0.1 by 0.1 square at x =
            ' -0.4734 (y and z = ±0.05) out to a 0.7 by 0.7 square at x = -0.05 (±0.35). This one
            ' is the z-positive side, and no face closes the narrow end.
            .cara(1).numero_de_vertices = 4
            ' The x values carry a tiny shift: -0.473399996757507 is -0.4734 minus about 3.24E-09,
            ' the same amount that makes the front-plane x 3.24249266325793E-09 instead of 0.
            .cara(1).vertice(1).x = -0.473399996757507
            .cara(1).vertice(1).y = 0.05
            .cara(1).vertice(1).z = 0.05
            .cara(1).vertice(2).x = -0.0499999967575073
            .cara(1).vertice(2).y = 0.35
            .cara(1).vertice(2).z = 0.35
            .cara(1).vertice(3).x = -0.0499999967575073
            .cara(1).vertice(3).y = -0.35
            .cara(1).vertice(3).z = 0.35
            .cara(1).vertice(4).x = -0.473399996757507
            .cara(1).vertice(4).y = -0.05
            .cara(1).vertice(4).z = 0.05

            ' Bottom side of the taper: every vertex has y negative (-0.05 at the narrow end,
            ' -0.35 at the wide end).
            .cara(2).numero_de_vertices = 4
            .cara(2).vertice(1).x = -0.0499999967575073
            .cara(2).vertice(1).y = -0.35
            .cara(2).vertice(1).z = -0.35
            .cara(2).vertice(2).x = -0.473399996757507
            .cara(2).vertice(2).y = -0.05
            .cara(2).vertice(2).z = -0.05
            .cara(2).vertice(3).x = -0.473399996757507
            .cara(2).vertice(3).y = -0.05
            .cara(2).vertice(3).z = 0.05
            .cara(2).vertice(4).x = -0.0499999967575073
            .cara(2).vertice(4).y = -0.35
            .cara(2).vertice(4).z = 0.35

            ' Side of the taper on z negative: z goes from -0.05 at x = -0.4734 to -0.35 at x =
            ' -0.05.
            .cara(3).numero_de_vertices = 4
            .cara(3).vertice(1).x = -0.0499999967575073
            .cara(3).vertice(1).y = 0.35
            .cara(3).vertice(1).z = -0.35
            .cara(3).vertice(2).x = -0.473399996757507
            .cara(3).vertice(2).y = 0.05
            .cara(3).vertice(2).z = -0.05
            .cara(3).vertice(3).x = -0.473399996757507
            .cara(3).vertice(3).y = -0.05
            .cara(3).vertice(3).z = -0.05
            .cara(3).vertice(4).x = -0.0499999967575073
            .cara(3).vertice(4).y = -0.35
            .cara(3).vertice(4).z = -0.35

            ' Top side of the taper, y positive, which closes the fourth side of the frustum.
            .cara(4).numero_de_vertices = 4
            .cara(4).vertice(1).x = -0.473399996757507
            .cara(4).vertice(1).y = 0.05
            .cara(4).vertice(1).z = -0.05
            .cara(4).vertice(2).x = -0.0499999967575073
            .cara(4).vertice(2).y = 0.35
            .cara(4).vertice(2).z = -0.35
            .cara(4).vertice(3).x = -0.0499999967575073
            .cara(4).vertice(3).y = 0.35
            .cara(4).vertice(3).z = 0.35
            .cara(4).vertice(4).x = -0.473399996757507
            .cara(4).vertice(4).y = 0.05
            .cara(4).vertice(4).z = 0.05

            ' Faces 5, 6, 17, 18 and 19 form a wedge from x = -0.65 to x = -0.05. It is 0.15 tall
            ' (y ±0.075) at the back, widens to 0.7 tall (y ±0.35) at x = -0.05, and runs between
            ' z = -0.35 and z = 0.35. This face is its flat side at z = -0.35.
            .cara(5).numero_de_vertices = 4
            .cara(5).vertice(1).x = -0.649999996757507
            .cara(5).vertice(1).y = 0.075
            .cara(5).vertice(1).z = -0.35
            .cara(5).vertice(2).x = -0.0499999967575073
            .cara(5).vertice(2).y = 0.35
            .cara(5).vertice(2).z = -0.35
            .cara(5).vertice(3).x = -0.0499999967575073
            .cara(5).vertice(3).y = -0.35
            .cara(5).vertice(3).z = -0.35
            .cara(5).vertice(4).x = -0.649999996757507
            .cara(5).vertice(4).y = -0.075
            .cara(5).vertice(4).z = -0.35

            ' Upper slanted panel of the wedge: y climbs from 0.075 at x = -0.65 to 0.35 at x =
            ' -0.05, over the full z span of 0.7.
            .cara(6).numero_de_vertices = 4
            .cara(6).vertice(1).x = -0.0499999967575073
            .cara(6).vertice(1).y = 0.35
            .cara(6).vertice(1).z = -0.35
            .cara(6).vertice(2).x = -0.649999996757507
            .cara(6).vertice(2).y = 0.075
            .cara(6).vertice(2).z = -0.35
            .cara(6).vertice(3).x = -0.649999996757507
            .cara(6).vertice(3).y = 0.075
            .cara(6).vertice(3).z = 0.35
            .cara(6).vertice(4).x = -0.0499999967575073
            .cara(6).vertice(4).y = 0.35
            .cara(6).vertice(4).z = 0.35

            ' Faces 7, 8, 20 and 21 form a 0.05-deep band between x = -0.05 and the front plane at
            ' about x = 0. This one lies in the plane z = -0.35.
            .cara(7).numero_de_vertices = 4
            .cara(7).vertice(1).x = -0.0499999967575073
            .cara(7).vertice(1).y = 0.35
            .cara(7).vertice(1).z = -0.35
            .cara(7).vertice(2).x = 3.24249266325793E-09
            .cara(7).vertice(2).y = 0.35
            .cara(7).vertice(2).z = -0.35
            .cara(7).vertice(3).x = 3.24249266325793E-09
            .cara(7).vertice(3).y = -0.35
            .cara(7).vertice(3).z = -0.35
            .cara(7).vertice(4).x = -0.0499999967575073
            .cara(7).vertice(4).y = -0.35
            .cara(7).vertice(4).z = -0.35

            ' Top of the front band, in the plane y = 0.35.
            .cara(8).numero_de_vertices = 4
            .cara(8).vertice(1).x = 3.24249266325793E-09
            .cara(8).vertice(1).y = 0.35
            .cara(8).vertice(1).z = -0.35
            .cara(8).vertice(2).x = -0.0499999967575073
            .cara(8).vertice(2).y = 0.35
            .cara(8).vertice(2).z = -0.35
            .cara(8).vertice(3).x = -0.0499999967575073
            .cara(8).vertice(3).y = 0.35
            .cara(8).vertice(3).z = 0.35
            .cara(8).vertice(4).x = 3.24249266325793E-09
            .cara(8).vertice(4).y = 0.35
            .cara(8).vertice(4).z = 0.35

            ' Faces 9 to 16 and 22 describe a second, slightly larger body below z = -0.35. Its y
            ' reaches ±0.355 at the front and ±0.08 at the back (x = -0.657). This face is its
            ' upper side at z = -0.3552, just 0.0052 below the wedge side at z = -0.35.
            .cara(9).numero_de_vertices = 4
            .cara(9).vertice(1).x = -0.656999997502565
            .cara(9).vertice(1).y = 0.08
            .cara(9).vertice(1).z = -0.355199973773956
            .cara(9).vertice(2).x = -0.0269999975025653
            .cara(9).vertice(2).y = 0.355
            .cara(9).vertice(2).z = -0.355199973773956
            .cara(9).vertice(3).x = -0.0269999975025653
            .cara(9).vertice(3).y = -0.355
            .cara(9).vertice(3).z = -0.355199973773956
            .cara(9).vertice(4).x = -0.656999997502565
            .cara(9).vertice(4).y = -0.08
            .cara(9).vertice(4).z = -0.355199973773956

            ' Back of the lower body, in the plane x = -0.657. It is 0.16 wide (y ±0.08) and runs
            ' from z = -0.3552 down to z = -0.63525.
            .cara(10).numero_de_vertices = 4
            .cara(10).vertice(1).x = -0.656999997502565
            .cara(10).vertice(1).y = -0.08
            .cara(10).vertice(1).z = -0.355199973773956
            .cara(10).vertice(2).x = -0.656999997502565
            .cara(10).vertice(2).y = -0.08
            .cara(10).vertice(2).z = -0.635249973773956
            .cara(10).vertice(3).x = -0.656999997502565
            .cara(10).vertice(3).y = 0.08
            .cara(10).vertice(3).z = -0.635249973773956
            .cara(10).vertice(4).x = -0.656999997502565
            .cara(10).vertice(4).y = 0.08
            .cara(10).vertice(4).z = -0.355199973773956

            ' Lower slanted panel. At the front it sits at z = -0.6902 and x = -0.067, and at the
            ' back at z = -0.63525 and x = -0.657, so it rises 0.055 toward the back.
            .cara(11).numero_de_vertices = 4
            .cara(11).vertice(1).x = -0.0669999975025653
            .cara(11).vertice(1).y = 0.355
            .cara(11).vertice(1).z = -0.690199973773956
            .cara(11).vertice(2).x = -0.656999997502565
            .cara(11).vertice(2).y = 0.08
            .cara(11).vertice(2).z = -0.635249973773956
            .cara(11).vertice(3).x = -0.656999997502565
            .cara(11).vertice(3).y = -0.08
            .cara(11).vertice(3).z = -0.635249973773956
            .cara(11).vertice(4).x = -0.0669999975025653
            .cara(11).vertice(4).y = -0.355
            .cara(11).vertice(4).z = -0.690199973773956

            ' This face has only three vertices, so vertice(4) is not set. Its upper side is split
            ' into two triangles, 12 and 13. They share the edge from (-0.657, 0.08, -0.3552) to
            ' (-0.067, 0.355, -0.6902), and the four corners of that side are not coplanar.
            .cara(12).numero_de_vertices = 3
            .cara(12).vertice(1).x = -0.656999997502565
            .cara(12).vertice(1).y = 0.08
            .cara(12).vertice(1).z = -0.355199973773956
            .cara(12).vertice(2).x = -0.0669999975025653
            .cara(12).vertice(2).y = 0.355
            .cara(12).vertice(2).z = -0.690199973773956
            .cara(12).vertice(3).x = -0.0269999975025653
            .cara(12).vertice(3).y = 0.355
            .cara(12).vertice(3).z = -0.355199973773956

            ' Second triangle of the upper side; it adds the back corner at z = -0.63525 to the
            ' shared diagonal.
            .cara(13).numero_de_vertices = 3
            .cara(13).vertice(1).x = -0.0669999975025653
            .cara(13).vertice(1).y = 0.355
            .cara(13).vertice(1).z = -0.690199973773956
            .cara(13).vertice(2).x = -0.656999997502565
            .cara(13).vertice(2).y = 0.08
            .cara(13).vertice(2).z = -0.355199973773956
            .cara(13).vertice(3).x = -0.656999997502565
            .cara(13).vertice(3).y = 0.08
            .cara(13).vertice(3).z = -0.635249973773956

            ' Mirror of face 12 on the y-negative side. It uses the diagonal from (-0.657, -0.08,
            ' -0.3552) to (-0.067, -0.355, -0.6902).
            .cara(14).numero_de_vertices = 3
            .cara(14).vertice(1).x = -0.0669999975025653
            .cara(14).vertice(1).y = -0.355
            .cara(14).vertice(1).z = -0.690199973773956
            .cara(14).vertice(2).x = -0.656999997502565
            .cara(14).vertice(2).y = -0.08
            .cara(14).vertice(2).z = -0.355199973773956
            .cara(14).vertice(3).x = -0.0269999975025653
            .cara(14).vertice(3).y = -0.355
            .cara(14).vertice(3).z = -0.355199973773956

            ' Mirror of face 13. Together with face 14 it covers the y-negative side of the lower
            ' body.
            .cara(15).numero_de_vertices = 3
            .cara(15).vertice(1).x = -0.656999997502565
            .cara(15).vertice(1).y = -0.08
            .cara(15).vertice(1).z = -0.355199973773956
            .cara(15).vertice(2).x = -0.0669999975025653
            .cara(15).vertice(2).y = -0.355
            .cara(15).vertice(2).z = -0.690199973773956
            .cara(15).vertice(3).x = -0.656999997502565
            .cara(15).vertice(3).y = -0.08
            .cara(15).vertice(3).z = -0.635249973773956

            ' This quad joins the two diagonals used by faces 12 to 15: two corners at the back on
            ' z = -0.3552 and two at the front on z = -0.6902.
            .cara(16).numero_de_vertices = 4
            .cara(16).vertice(1).x = -0.0669999975025653
            .cara(16).vertice(1).y = -0.355
            .cara(16).vertice(1).z = -0.690199973773956
            .cara(16).vertice(2).x = -0.656999997502565
            .cara(16).vertice(2).y = -0.08
            .cara(16).vertice(2).z = -0.355199973773956
            .cara(16).vertice(3).x = -0.656999997502565
            .cara(16).vertice(3).y = 0.08
            .cara(16).vertice(3).z = -0.355199973773956
            .cara(16).vertice(4).x = -0.0669999975025653
            .cara(16).vertice(4).y = 0.355
            .cara(16).vertice(4).z = -0.690199973773956

            ' Mirror of face 5 at z = 0.35, closing the other flat side of the wedge.
            .cara(17).numero_de_vertices = 4
            .cara(17).vertice(1).x = -0.649999996757507
            .cara(17).vertice(1).y = -0.075
            .cara(17).vertice(1).z = 0.35
            .cara(17).vertice(2).x = -0.0499999967575073
            .cara(17).vertice(2).y = -0.35
            .cara(17).vertice(2).z = 0.35
            .cara(17).vertice(3).x = -0.0499999967575073
            .cara(17).vertice(3).y = 0.35
            .cara(17).vertice(3).z = 0.35
            .cara(17).vertice(4).x = -0.649999996757507
            .cara(17).vertice(4).y = 0.075
            .cara(17).vertice(4).z = 0.35

            ' Lower slanted panel of the wedge: y drops from -0.075 at x = -0.65 to -0.35 at x =
            ' -0.05.
            .cara(18).numero_de_vertices = 4
            .cara(18).vertice(1).x = -0.0499999967575073
            .cara(18).vertice(1).y = -0.35
            .cara(18).vertice(1).z = 0.35
            .cara(18).vertice(2).x = -0.649999996757507
            .cara(18).vertice(2).y = -0.075
            .cara(18).vertice(2).z = 0.35
            .cara(18).vertice(3).x = -0.649999996757507
            .cara(18).vertice(3).y = -0.075
            .cara(18).vertice(3).z = -0.35
            .cara(18).vertice(4).x = -0.0499999967575073
            .cara(18).vertice(4).y = -0.35
            .cara(18).vertice(4).z = -0.35

            ' Back of the wedge, in the plane x = -0.65. It is 0.15 tall and 0.7 wide.
            .cara(19).numero_de_vertices = 4
            .cara(19).vertice(1).x = -0.649999996757507
            .cara(19).vertice(1).y = -0.075
            .cara(19).vertice(1).z = 0.35
            .cara(19).vertice(2).x = -0.649999996757507
            .cara(19).vertice(2).y = 0.075
            .cara(19).vertice(2).z = 0.35
            .cara(19).vertice(3).x = -0.649999996757507
            .cara(19).vertice(3).y = 0.075
            .cara(19).vertice(3).z = -0.35
            .cara(19).vertice(4).x = -0.649999996757507
            .cara(19).vertice(4).y = -0.075
            .cara(19).vertice(4).z = -0.35

            ' Side of the front band in the plane z = 0.35, the mirror of face 7.
            .cara(20).numero_de_vertices = 4
            .cara(20).vertice(1).x = -0.0499999967575073
            .cara(20).vertice(1).y = -0.35
            .cara(20).vertice(1).z = 0.35
            .cara(20).vertice(2).x = 3.24249266325793E-09
            .cara(20).vertice(2).y = -0.35
            .cara(20).vertice(2).z = 0.35
            .cara(20).vertice(3).x = 3.24249266325793E-09
            .cara(20).vertice(3).y = 0.35
            .cara(20).vertice(3).z = 0.35
            .cara(20).vertice(4).x = -0.0499999967575073
            .cara(20).vertice(4).y = 0.35
            .cara(20).vertice(4).z = 0.35

            ' Bottom of the front band, in the plane y = -0.35, the mirror of face 8.
            .cara(21).numero_de_vertices = 4
            .cara(21).vertice(1).x = 3.24249266325793E-09
            .cara(21).vertice(1).y = -0.35
            .cara(21).vertice(1).z = 0.35
            .cara(21).vertice(2).x = -0.0499999967575073
            .cara(21).vertice(2).y = -0.35
            .cara(21).vertice(2).z = 0.35
            .cara(21).vertice(3).x = -0.0499999967575073
            .cara(21).vertice(3).y = -0.35
            .cara(21).vertice(3).z = -0.35
            .cara(21).vertice(4).x = 3.24249266325793E-09
            .cara(21).vertice(4).y = -0.35
            .cara(21).vertice(4).z = -0.35

            ' Front of the lower body. It is 0.71 wide (y ±0.355) and leans back, with x going
            ' from -0.027 at z = -0.3552 to -0.067 at z = -0.6902.
            .cara(22).numero_de_vertices = 4
            .cara(22).vertice(1).x = -0.0269999975025653
            .cara(22).vertice(1).y = 0.355
            .cara(22).vertice(1).z = -0.355199973773956
            .cara(22).vertice(2).x = -0.0669999975025653
            .cara(22).vertice(2).y = 0.355
            .cara(22).vertice(2).z = -0.690199973773956
            .cara(22).vertice(3).x = -0.0669999975025653
            .cara(22).vertice(3).y = -0.355
            .cara(22).vertice(3).z = -0.690199973773956
            .cara(22).vertice(4).x = -0.0269999975025653
            .cara(22).vertice(4).y = -0.355
            .cara(22).vertice(4).z = -0.355199973773956

        End With
    End Sub

#End Region

End Class
