' Adds one more speaker model to the shared speakerModel table and fills it in three stages. First
' come fixed ratings set through the Model setters, then further data read from the embedded text
' resource sh69_2 by lee_txt_y_cargalo_a_modelo_caja_numero, then a hard-coded 20-face solid
' written into the model's forma. The shared counter numero_de_modelos_speaker is both the running
' total and the slot index, so each call adds another entry, and a second call within one table
' build leaves a duplicate. The entry is tagged CLUSTER_2 and carries "SH69" as its base model
' name.
Partial Public Class Models

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its whole effect is on the shared counter and on
    ''' speakerModel, and being Private Shared it is reached only from inside Models.
    ''' </summary>
    Private Shared Sub sh69_2()
        ' The counter is incremented before use, so the new model goes into the slot after the
        ' last one registered. For example, with the counter at 4 on entry, this model lands in
        ' slot 5 and the counter is left at 5 for the next registration.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        ' Puts a new Model named "SH69 2" in that slot, replacing whatever object the slot held.
        ' The assignment fails if the counter has passed the upper bound of speakerModel.
        speakerModel(numero_de_modelos_speaker) = New Model("SH69 2")
        ' c freezes the slot index, so every following line addresses the same entry without
        ' reading the shared counter again.
        Dim c As Integer = numero_de_modelos_speaker
        ' Stores the model's own slot number inside it, so code holding only the Model can find
        ' its position in speakerModel.
        speakerModel(c).numeroDeListaEnDirect = (c)
        speakerModel(c).setMaxSpl(141)
        ' The weight is 116 multiplied by Constantes.factorLibrasKg rather than a literal, so
        ' changing that shared constant changes this value too.
        speakerModel(c).setPesoKg(Constantes.factorLibrasKg * 116)
        speakerModel(c).setPowerRating(1000)
        ' The cluster type and the base name are set as a pair. The base name is a plain string,
        ' not a reference to another entry, so renaming that model means editing this literal as
        ' well.
        speakerModel(c).setTipoCluster(Model.CLUSTER_2)
        speakerModel(c).nombreModeloBaseDeCluster = "SH69"
        ' The loader receives the reader and the slot index c, not the Model object. It can
        ' therefore run only after the object has been placed in the slot above.
        Dim msrModelo As New IO.StringReader(My.Resources.sh69_2)
        lee_txt_y_cargalo_a_modelo_caja_numero(msrModelo, c)
        ' Close releases the reader once loading is done. It is not reached if the loader throws.
        msrModelo.Close()

        ' The shape assignments come after the load, so anything the loader wrote into .forma is
        ' overwritten by the values below.
        With speakerModel(c)
            With .forma
                ' Faces and vertices are numbered from 1. The count 20 matches the faces written
                ' below, and every face sets numero_de_vertices to exactly the number of vertice
                ' entries that follow it; any edit must keep both counts in step.
                .numero_de_caras = 20
                ' Faces 1 to 4 are triangles on the positive-y side. Each uses the point (-0.4294,
                ' 0.11, 0), which lies on z = 0, midway between the planes z = 0.435 and z =
                ' -0.435, so the solid is 0.87 deep.
                .cara(1).numero_de_vertices = 3
                ' Shared corners are repeated as identical literals in every face that uses them,
                ' so moving one corner means editing each face that lists it. For example, (-0.27,
                ' 0.5138, ±0.435) appears in faces 1, 2, 4, 9, 17 and 20.
                .cara(1).vertice(1).x = -0.270000012000515
                .cara(1).vertice(1).y = 0.513826858425752
                .cara(1).vertice(1).z = 0.435
                .cara(1).vertice(2).x = -0.429448649287224
                .cara(1).vertice(2).y = 0.109999999403954
                .cara(1).vertice(2).z = 0
                .cara(1).vertice(3).x = -0.270000012000515
                .cara(1).vertice(3).y = 0.513826858425752
                .cara(1).vertice(3).z = -0.435
                .cara(2).numero_de_vertices = 3
                .cara(2).vertice(1).x = -0.429448649287224
                .cara(2).vertice(1).y = 0.109999999403954
                .cara(2).vertice(1).z = 0
                .cara(2).vertice(2).x = -0.270000012000515
                .cara(2).vertice(2).y = 0.513826858425752
                .cara(2).vertice(2).z = 0.435
                ' -1.2E-08 is effectively zero, so this point sits on the plane x = 0 at y =
                ' 0.0462.
                .cara(2).vertice(3).x = -1.20005150261449E-08
                .cara(2).vertice(3).y = 0.0461731403821551
                .cara(2).vertice(3).z = 0.435
                .cara(3).numero_de_vertices = 3
                .cara(3).vertice(1).x = -1.20005150261449E-08
                .cara(3).vertice(1).y = 0.0461731403821551
                .cara(3).vertice(1).z = -0.435
                .cara(3).vertice(2).x = -0.429448649287224
                .cara(3).vertice(2).y = 0.109999999403954
                .cara(3).vertice(2).z = 0
                .cara(3).vertice(3).x = -1.20005150261449E-08
                .cara(3).vertice(3).y = 0.0461731403821551
                .cara(3).vertice(3).z = 0.435
                .cara(4).numero_de_vertices = 3
                .cara(4).vertice(1).x = -0.429448649287224
                .cara(4).vertice(1).y = 0.109999999403954
                .cara(4).vertice(1).z = 0
                .cara(4).vertice(2).x = -1.20005150261449E-08
                .cara(4).vertice(2).y = 0.0461731403821551
                .cara(4).vertice(2).z = -0.435
                .cara(4).vertice(3).x = -0.270000012000515
                .cara(4).vertice(3).y = 0.513826858425752
                .cara(4).vertice(3).z = -0.435
                ' Faces 5 to 8 mirror faces 1 to 4 across y = 0. They keep the same x and z and
                ' negate y, so 0.5138 becomes -0.5138 and 0.11 becomes -0.11.
                .cara(5).numero_de_vertices = 3
                .cara(5).vertice(1).x = -0.270000012000514
                .cara(5).vertice(1).y = -0.513826858425752
                .cara(5).vertice(1).z = 0.435
                .cara(5).vertice(2).x = -0.429448649287224
                .cara(5).vertice(2).y = -0.109999999403954
                .cara(5).vertice(2).z = 0
                .cara(5).vertice(3).x = -0.270000012000514
                .cara(5).vertice(3).y = -0.513826858425752
                .cara(5).vertice(3).z = -0.435
                .cara(6).numero_de_vertices = 3
                .cara(6).vertice(1).x = -0.429448649287224
                .cara(6).vertice(1).y = -0.109999999403954
                .cara(6).vertice(1).z = 0
                .cara(6).vertice(2).x = -0.270000012000514
                .cara(6).vertice(2).y = -0.513826858425752
                .cara(6).vertice(2).z = 0.435
                .cara(6).vertice(3).x = -1.20005150261449E-08
                .cara(6).vertice(3).y = -0.0461731403821551
                .cara(6).vertice(3).z = 0.435
                .cara(7).numero_de_vertices = 3
                .cara(7).vertice(1).x = -1.20005150261449E-08
                .cara(7).vertice(1).y = -0.0461731403821551
                .cara(7).vertice(1).z = -0.435
                .cara(7).vertice(2).x = -0.429448649287224
                .cara(7).vertice(2).y = -0.109999999403954
                .cara(7).vertice(2).z = 0
                .cara(7).vertice(3).x = -1.20005150261449E-08
                .cara(7).vertice(3).y = -0.0461731403821551
                .cara(7).vertice(3).z = 0.435
                .cara(8).numero_de_vertices = 3
                .cara(8).vertice(1).x = -0.429448649287224
                .cara(8).vertice(1).y = -0.109999999403954
                .cara(8).vertice(1).z = 0
                .cara(8).vertice(2).x = -1.20005150261449E-08
                .cara(8).vertice(2).y = -0.0461731403821551
                .cara(8).vertice(2).z = -0.435
                .cara(8).vertice(3).x = -0.270000012000514
                .cara(8).vertice(3).y = -0.513826858425752
                .cara(8).vertice(3).z = -0.435
                ' Face 9 is a flat seven-sided polygon lying entirely on z = 0.435. Its second
                ' vertex has a y of about -1.7E-17, which is effectively on y = 0.
                .cara(9).numero_de_vertices = 7
                .cara(9).vertice(1).x = -0.0866025523789581
                .cara(9).vertice(1).y = -0.00382685961784494
                .cara(9).vertice(1).z = 0.435
                .cara(9).vertice(2).x = -0.0799742370874171
                .cara(9).vertice(2).y = -0.0000000000000000172722947056059
                .cara(9).vertice(2).z = 0.435
                .cara(9).vertice(3).x = -1.20005150261449E-08
                .cara(9).vertice(3).y = 0.0461731403821551
                .cara(9).vertice(3).z = 0.435
                .cara(9).vertice(4).x = -0.270000012000515
                .cara(9).vertice(4).y = 0.513826858425752
                .cara(9).vertice(4).z = 0.435
                .cara(9).vertice(5).x = -0.356602552378958
                .cara(9).vertice(5).y = 0.463826858425752
                .cara(9).vertice(5).z = 0.435
                .cara(9).vertice(6).x = -0.547390935627823
                .cara(9).vertice(6).y = 0.134282031706709
                .cara(9).vertice(6).z = 0.435
                .cara(9).vertice(7).x = -0.467390935627823
                .cara(9).vertice(7).y = -0.00428203289880152
                .cara(9).vertice(7).z = 0.435
                ' Faces 10 and 12 have five vertices each and span both planes. Three of their
                ' points lie on z = 0.435 and two on z = -0.435, joining the front and back
                ' outlines near x = 0.
                .cara(10).numero_de_vertices = 5
                .cara(10).vertice(1).x = -0.0799742370874171
                .cara(10).vertice(1).y = -0.0000000000000000172722947056059
                .cara(10).vertice(1).z = 0.435
                .cara(10).vertice(2).x = -0.0866025523789581
                .cara(10).vertice(2).y = -0.00382685961784494
                .cara(10).vertice(2).z = 0.435
                .cara(10).vertice(3).x = -0.0866025523789581
                .cara(10).vertice(3).y = -0.00382685961784494
                .cara(10).vertice(3).z = -0.435
                .cara(10).vertice(4).x = -1.20005150261449E-08
                .cara(10).vertice(4).y = 0.0461731403821551
                .cara(10).vertice(4).z = -0.435
                .cara(10).vertice(5).x = -1.20005150261449E-08
                .cara(10).vertice(5).y = 0.0461731403821551
                .cara(10).vertice(5).z = 0.435
                ' Face 11 is the y-mirrored partner of face 9 on the same z = 0.435 plane. It
                ' lists its points in a different order, starting from the near-zero point at x =
                ' -0.08.
                .cara(11).numero_de_vertices = 7
                .cara(11).vertice(1).x = -0.0799742370874171
                .cara(11).vertice(1).y = -0.0000000000000000172722947056059
                .cara(11).vertice(1).z = 0.435
                .cara(11).vertice(2).x = -1.20005150261449E-08
                .cara(11).vertice(2).y = -0.0461731403821551
                .cara(11).vertice(2).z = 0.435
                .cara(11).vertice(3).x = -0.270000012000514
                .cara(11).vertice(3).y = -0.513826858425752
                .cara(11).vertice(3).z = 0.435
                .cara(11).vertice(4).x = -0.356602552378958
                .cara(11).vertice(4).y = -0.463826858425752
                .cara(11).vertice(4).z = 0.435
                .cara(11).vertice(5).x = -0.547390935627823
                .cara(11).vertice(5).y = -0.134282031706709
                .cara(11).vertice(5).z = 0.435
                .cara(11).vertice(6).x = -0.467390935627823
                .cara(11).vertice(6).y = 0.00428203289880152
                .cara(11).vertice(6).z = 0.435
                .cara(11).vertice(7).x = -0.0866025523789581
                .cara(11).vertice(7).y = 0.0038268596178449
                .cara(11).vertice(7).z = 0.435
                .cara(12).numero_de_vertices = 5
                .cara(12).vertice(1).x = -0.0799742370874171
                .cara(12).vertice(1).y = -0.0000000000000000172722947056059
                .cara(12).vertice(1).z = 0.435
                .cara(12).vertice(2).x = -0.0866025523789581
                .cara(12).vertice(2).y = 0.0038268596178449
                .cara(12).vertice(2).z = 0.435
                .cara(12).vertice(3).x = -0.0866025523789581
                .cara(12).vertice(3).y = 0.0038268596178449
                .cara(12).vertice(3).z = -0.435
                .cara(12).vertice(4).x = -1.20005150261449E-08
                .cara(12).vertice(4).y = -0.0461731403821551
                .cara(12).vertice(4).z = -0.435
                .cara(12).vertice(5).x = -1.20005150261449E-08
                .cara(12).vertice(5).y = -0.0461731403821551
                .cara(12).vertice(5).z = 0.435
                ' Faces 13, 15, 16 and 20 are four-sided walls joining matching corners on the two
                ' z planes. In face 13 the edge from (-0.27, -0.5138) to (-0.3566, -0.4638) has dx
                ' 0.0866 and dy 0.05, so its length is √(0.0075 + 0.0025) = 0.1 and the wall
                ' measures 0.1 by 0.87.
                .cara(13).numero_de_vertices = 4
                .cara(13).vertice(1).x = -0.270000012000514
                .cara(13).vertice(1).y = -0.513826858425752
                .cara(13).vertice(1).z = -0.435
                .cara(13).vertice(2).x = -0.356602552378958
                .cara(13).vertice(2).y = -0.463826858425752
                .cara(13).vertice(2).z = -0.435
                .cara(13).vertice(3).x = -0.356602552378958
                .cara(13).vertice(3).y = -0.463826858425752
                .cara(13).vertice(3).z = 0.435
                .cara(13).vertice(4).x = -0.270000012000514
                .cara(13).vertice(4).y = -0.513826858425752
                .cara(13).vertice(4).z = 0.435
                ' Faces 14 and 17 are seven-sided polygons on the z = -0.435 plane. Face 14 covers
                ' mostly negative y and face 17 mostly positive y.
                .cara(14).numero_de_vertices = 7
                .cara(14).vertice(1).x = -0.356602552378958
                .cara(14).vertice(1).y = -0.463826858425752
                .cara(14).vertice(1).z = -0.435
                .cara(14).vertice(2).x = -0.270000012000514
                .cara(14).vertice(2).y = -0.513826858425752
                .cara(14).vertice(2).z = -0.435
                .cara(14).vertice(3).x = -1.20005150261449E-08
                .cara(14).vertice(3).y = -0.0461731403821551
                .cara(14).vertice(3).z = -0.435
                .cara(14).vertice(4).x = -0.0866025523789581
                .cara(14).vertice(4).y = 0.0038268596178449
                .cara(14).vertice(4).z = -0.435
                .cara(14).vertice(5).x = -0.467390935627823
                .cara(14).vertice(5).y = 0.00428203289880152
                .cara(14).vertice(5).z = -0.435
                .cara(14).vertice(6).x = -0.469863168474625
                ' -7.75E-18 is effectively zero. The point (-0.4699, 0, -0.435) is shared by faces
                ' 14, 17, 18 and 19, so an edit to it must be repeated in all four.
                .cara(14).vertice(6).y = -0.00000000000000000775490782700672
                .cara(14).vertice(6).z = -0.435
                .cara(14).vertice(7).x = -0.547390935627823
                .cara(14).vertice(7).y = -0.134282031706709
                .cara(14).vertice(7).z = -0.435
                ' In face 15 the edge from (-0.3566, -0.4638) to (-0.5474, -0.1343) has dx 0.1908
                ' and dy 0.3295. That gives √(0.0364 + 0.1086) ≈ 0.381, and face 16 repeats the
                ' same wall with y negated.
                .cara(15).numero_de_vertices = 4
                .cara(15).vertice(1).x = -0.356602552378958
                .cara(15).vertice(1).y = -0.463826858425752
                .cara(15).vertice(1).z = -0.435
                .cara(15).vertice(2).x = -0.547390935627823
                .cara(15).vertice(2).y = -0.134282031706709
                .cara(15).vertice(2).z = -0.435
                .cara(15).vertice(3).x = -0.547390935627823
                .cara(15).vertice(3).y = -0.134282031706709
                .cara(15).vertice(3).z = 0.435
                .cara(15).vertice(4).x = -0.356602552378958
                .cara(15).vertice(4).y = -0.463826858425752
                .cara(15).vertice(4).z = 0.435
                .cara(16).numero_de_vertices = 4
                .cara(16).vertice(1).x = -0.356602552378958
                .cara(16).vertice(1).y = 0.463826858425752
                .cara(16).vertice(1).z = -0.435
                .cara(16).vertice(2).x = -0.547390935627823
                .cara(16).vertice(2).y = 0.134282031706709
                .cara(16).vertice(2).z = -0.435
                .cara(16).vertice(3).x = -0.547390935627823
                .cara(16).vertice(3).y = 0.134282031706709
                .cara(16).vertice(3).z = 0.435
                .cara(16).vertice(4).x = -0.356602552378958
                .cara(16).vertice(4).y = 0.463826858425752
                .cara(16).vertice(4).z = 0.435
                .cara(17).numero_de_vertices = 7
                .cara(17).vertice(1).x = -0.547390935627823
                .cara(17).vertice(1).y = 0.134282031706709
                .cara(17).vertice(1).z = -0.435
                .cara(17).vertice(2).x = -0.356602552378958
                .cara(17).vertice(2).y = 0.463826858425752
                .cara(17).vertice(2).z = -0.435
                .cara(17).vertice(3).x = -0.270000012000515
                .cara(17).vertice(3).y = 0.513826858425752
                .cara(17).vertice(3).z = -0.435
                .cara(17).vertice(4).x = -1.20005150261449E-08
                .cara(17).vertice(4).y = 0.0461731403821551
                .cara(17).vertice(4).z = -0.435
                .cara(17).vertice(5).x = -0.0866025523789581
                .cara(17).vertice(5).y = -0.00382685961784494
                .cara(17).vertice(5).z = -0.435
                .cara(17).vertice(6).x = -0.467390935627823
                .cara(17).vertice(6).y = -0.00428203289880152
                .cara(17).vertice(6).z = -0.435
                .cara(17).vertice(7).x = -0.469863168474625
                .cara(17).vertice(7).y = -0.00000000000000000775490782700672
                .cara(17).vertice(7).z = -0.435
                ' Faces 18 and 19 have five vertices each and span both z planes around the outer
                ' end of the outline, between x = -0.467 and x = -0.547.
                .cara(18).numero_de_vertices = 5
                .cara(18).vertice(1).x = -0.469863168474625
                .cara(18).vertice(1).y = -0.00000000000000000775490782700672
                .cara(18).vertice(1).z = -0.435
                .cara(18).vertice(2).x = -0.467390935627823
                .cara(18).vertice(2).y = 0.00428203289880152
                .cara(18).vertice(2).z = -0.435
                .cara(18).vertice(3).x = -0.467390935627823
                .cara(18).vertice(3).y = 0.00428203289880152
                .cara(18).vertice(3).z = 0.435
                .cara(18).vertice(4).x = -0.547390935627823
                .cara(18).vertice(4).y = -0.134282031706709
                .cara(18).vertice(4).z = 0.435
                .cara(18).vertice(5).x = -0.547390935627823
                .cara(18).vertice(5).y = -0.134282031706709
                .cara(18).vertice(5).z = -0.435
                .cara(19).numero_de_vertices = 5
                .cara(19).vertice(1).x = -0.547390935627823
                .cara(19).vertice(1).y = 0.134282031706709
                .cara(19).vertice(1).z = -0.435
                .cara(19).vertice(2).x = -0.469863168474625
                .cara(19).vertice(2).y = -0.00000000000000000775490782700672
                .cara(19).vertice(2).z = -0.435
                .cara(19).vertice(3).x = -0.467390935627823
                .cara(19).vertice(3).y = -0.00428203289880152
                .cara(19).vertice(3).z = -0.435
                .cara(19).vertice(4).x = -0.467390935627823
                .cara(19).vertice(4).y = -0.00428203289880152
                .cara(19).vertice(4).z = 0.435
                .cara(19).vertice(5).x = -0.547390935627823
                .cara(19).vertice(5).y = 0.134282031706709
                .cara(19).vertice(5).z = 0.435
                ' Face 20 is the last face, matching numero_de_caras = 20, and it mirrors face 13
                ' across y = 0. Adding a face means raising that count as well as filling the next
                ' cara with its own numero_de_vertices and vertices.
                .cara(20).numero_de_vertices = 4
                .cara(20).vertice(1).x = -0.270000012000515
                .cara(20).vertice(1).y = 0.513826858425752
                .cara(20).vertice(1).z = -0.435
                .cara(20).vertice(2).x = -0.356602552378958
                .cara(20).vertice(2).y = 0.463826858425752
                .cara(20).vertice(2).z = -0.435
                .cara(20).vertice(3).x = -0.356602552378958
                .cara(20).vertice(3).y = 0.463826858425752
                .cara(20).vertice(3).z = 0.435
                .cara(20).vertice(4).x = -0.270000012000515
                .cara(20).vertice(4).y = 0.513826858425752
                .cara(20).vertice(4).z = 0.435
            End With
        End With
    End Sub

End Class
