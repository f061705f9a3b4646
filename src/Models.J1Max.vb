' Registers the J1 MAX speaker in the shared speakerModel table. j1max takes the slot after the
' current count, sets its weight, power, SPL and cluster fields, and fills the rest by passing the
' embedded sh25_2 text to lee_txt_y_cargalo_a_modelo_caja_numero for that same slot. It then
' copies slot 0 of patron's third index into slot 72, and writes a fixed outline of 31 planar
' polygons into .forma. The count is a shared field, so each call adds one more entry, and a
' second call registers the model twice. The load must come before the patron copy, because the
' copy reads what the loader wrote.
Option Strict Off
Option Explicit On

Partial Public Class Models

    ''' <summary>
    ''' Private and Shared, so it is called only from inside Models and needs no instance. It
    ''' returns nothing; its whole result is the new speakerModel entry and the raised count.
    ''' </summary>
    Private Shared Sub j1max()
        ' The increment comes first, so every later use of numero_de_modelos_speaker in this
        ' routine means this model's own slot. For example, with 12 models already counted, the J1
        ' MAX is written to index 13.
        numero_de_modelos_speaker += 1
        ' Replaces whatever was at that index. The array must already reach this index, or the
        ' assignment throws IndexOutOfRangeException.
        speakerModel(numero_de_modelos_speaker) = New Model("J1 MAX")
        With speakerModel(numero_de_modelos_speaker)
            ' The weight is 176 multiplied by factorLibrasKg at run time rather than a fixed
            ' literal, so it follows whatever value that factor holds when this runs.
            .setPesoKg(factorLibrasKg * 176)
            .setPowerRating(1000)
            ' Stores the entry's own index on the model, so code holding only the Model can find
            ' its place in speakerModel. If the entry is ever moved to another index, this field
            ' has to change with it.
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(160)
            ' Marks the entry as a CLUSTER_2 type and names SH25 as its base model; the data
            ' loaded just below comes from the sh25_2 resource.
            .setTipoCluster(Model.CLUSTER_2)
            .nombreModeloBaseDeCluster = "SH25"
            ' The embedded text is wrapped in a StringReader so the loader can read it through the
            ' same TextReader interface it would use for a file.
            Dim lector As New System.IO.StringReader(My.Resources.sh25_2)
            ' Loads the text into the model at the current index. The index must be the value
            ' raised on the first line; passing any other number would fill a different entry.
            lee_txt_y_cargalo_a_modelo_caja_numero(lector, numero_de_modelos_speaker)
            ' Runs only if the loader returns normally. If the loader throws, nothing below runs,
            ' and the entry keeps the fields set above but gets no pattern copy and no outline.
            lector.Close()
        End With
        ' A second With on the same entry. It is opened after the load, so patron already holds
        ' the loaded values when the copy reads them.
        With speakerModel(numero_de_modelos_speaker)
            ' For every j from 1 to 31 and i from 0 to 36, sets patron's third-index slot 72 equal
            ' to slot 0, so a lookup at 72 returns the same value as one at 0. For example,
            ' patron(5, 10, 72) receives patron(5, 10, 0). Row j = 0 and columns above 36 are left
            ' exactly as loaded.
            For j = 1 To 31
                For i = 0 To 36
                    ' Overwrites whatever the loader put at index 72 for these j and i.
                    .patron(j, i, 72) = .patron(j, i, 0)
                Next
            Next
            ' The outline is a list of flat polygons. numero_de_caras says how many faces are
            ' used, each cara(k) sets its vertex count before its vertices, and faces and vertices
            ' are both numbered from 1. Here there are twelve triangles, ten quadrilaterals, seven
            ' pentagons and two hexagons.
            With .forma
                ' Must equal the highest cara index filled below, which is 31. Raising it without
                ' filling more faces would bring unset entries into the shape.
                .numero_de_caras = 31
                ' Faces 1 to 8 each use one of the two points at x -1.2085, y ±0.1352, z 0. Their
                ' other vertices lie on the planes z = 0.355 or z = -0.355, which bound the whole
                ' outline in depth, giving 0.71 overall.
                .cara(1).numero_de_vertices = 3
                .cara(1).vertice(1).x = -1.20845983552107
                .cara(1).vertice(1).y = 0.135151784749096
                .cara(1).vertice(1).z = 0

                .cara(1).vertice(2).x = -0.136940632532283
                .cara(1).vertice(2).y = 0.0000206888772906200
                .cara(1).vertice(2).z = 0.355

                .cara(1).vertice(3).x = -0.284557933012893
                .cara(1).vertice(3).y = 0.694464107643711
                .cara(1).vertice(3).z = 0.355


                ' Face 2 is face 1 mirrored across y = 0, with every y negated and its last two
                ' vertices swapped. Mirroring alone would reverse the order in which the vertices
                ' go round, and the swap restores the same order as face 1.
                .cara(2).numero_de_vertices = 3
                .cara(2).vertice(1).x = -1.20845983552107
                .cara(2).vertice(1).y = -0.135151784749096
                .cara(2).vertice(1).z = 0

                .cara(2).vertice(2).x = -0.284557933012893
                .cara(2).vertice(2).y = -0.694464107643711
                .cara(2).vertice(2).z = 0.355

                .cara(2).vertice(3).x = -0.136940632532283
                .cara(2).vertice(3).y = -0.0000206888772905367
                .cara(2).vertice(3).z = 0.355

                ' Vertices 1 and 3 share x and y and differ only in z, from -0.355 to 0.355, so
                ' one edge of this triangle runs through the full depth.
                .cara(3).numero_de_vertices = 3

                .cara(3).vertice(1).x = -0.284557933012893
                .cara(3).vertice(1).y = 0.694464107643711
                .cara(3).vertice(1).z = -0.355

                .cara(3).vertice(2).x = -1.20845983552107
                .cara(3).vertice(2).y = 0.135151784749096
                .cara(3).vertice(2).z = 0

                .cara(3).vertice(3).x = -0.284557933012893
                .cara(3).vertice(3).y = 0.694464107643711
                .cara(3).vertice(3).z = 0.355

                ' Face 4 uses the full-depth edge at x -0.13694, y near 0, that also appears in
                ' faces 13, 16, 25 and 30, and joins it to the point at y 0.1352.
                .cara(4).numero_de_vertices = 3

                .cara(4).vertice(1).x = -1.20845983552107
                .cara(4).vertice(1).y = 0.135151784749096
                .cara(4).vertice(1).z = 0

                .cara(4).vertice(2).x = -0.136940632532283
                .cara(4).vertice(2).y = 0.0000206888772906200
                .cara(4).vertice(2).z = -0.355

                .cara(4).vertice(3).x = -0.136940632532283
                .cara(4).vertice(3).y = 0.0000206888772906200
                .cara(4).vertice(3).z = 0.355

                .cara(5).numero_de_vertices = 3

                .cara(5).vertice(1).x = -0.136940632532283
                .cara(5).vertice(1).y = 0.0000206888772906200
                .cara(5).vertice(1).z = -0.355

                .cara(5).vertice(2).x = -1.20845983552107
                .cara(5).vertice(2).y = 0.135151784749096
                .cara(5).vertice(2).z = 0

                .cara(5).vertice(3).x = -0.284557933012893
                .cara(5).vertice(3).y = 0.694464107643711
                .cara(5).vertice(3).z = -0.355

                ' Face 6 is face 3 mirrored in y with its vertex order reversed, which puts its
                ' full-depth edge at y -0.6945.
                .cara(6).numero_de_vertices = 3
                .cara(6).vertice(1).x = -1.20845983552107
                .cara(6).vertice(1).y = -0.135151784749096
                .cara(6).vertice(1).z = 0

                .cara(6).vertice(2).x = -0.284557933012893
                .cara(6).vertice(2).y = -0.694464107643711
                .cara(6).vertice(2).z = -0.355

                .cara(6).vertice(3).x = -0.284557933012893
                .cara(6).vertice(3).y = -0.694464107643711
                .cara(6).vertice(3).z = 0.355
                .cara(7).numero_de_vertices = 3

                .cara(7).vertice(1).x = -0.136940632532283
                .cara(7).vertice(1).y = -0.0000206888772905367
                .cara(7).vertice(1).z = -0.355

                .cara(7).vertice(2).x = -1.20845983552107
                .cara(7).vertice(2).y = -0.135151784749096
                .cara(7).vertice(2).z = 0

                .cara(7).vertice(3).x = -0.136940632532283
                .cara(7).vertice(3).y = -0.0000206888772905367
                .cara(7).vertice(3).z = 0.355


                ' Face 8 is the y < 0 counterpart of face 5; faces 5 to 8 repeat the pattern of
                ' faces 1 to 4 on the other side.
                .cara(8).numero_de_vertices = 3
                .cara(8).vertice(1).x = -1.20845983552107
                .cara(8).vertice(1).y = -0.135151784749096
                .cara(8).vertice(1).z = 0

                .cara(8).vertice(2).x = -0.136940632532283
                .cara(8).vertice(2).y = -0.0000206888772905367
                .cara(8).vertice(2).z = -0.355

                .cara(8).vertice(3).x = -0.284557933012893
                .cara(8).vertice(3).y = -0.694464107643711
                .cara(8).vertice(3).z = -0.355


                ' Faces 9 and 10 are the rearmost flat strips, between x -1.3236 and -1.3672 and
                ' from z -0.105 to 0.105, one on each side of y = 0. Their corners are reused by
                ' faces 11 to 14, 25, 26, 28, 30 and 31.
                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = -1.32356977208794
                .cara(9).vertice(1).y = -0.00333864995755970
                .cara(9).vertice(1).z = 0.105

                .cara(9).vertice(2).x = -1.36723122715966
                .cara(9).vertice(2).y = -0.208749646111659
                .cara(9).vertice(2).z = 0.105

                .cara(9).vertice(3).x = -1.36723122715966
                .cara(9).vertice(3).y = -0.208749646111659
                .cara(9).vertice(3).z = -0.105

                .cara(9).vertice(4).x = -1.32356977208794
                .cara(9).vertice(4).y = -0.00333864995755970
                .cara(9).vertice(4).z = -0.105

                .cara(10).numero_de_vertices = 4
                .cara(10).vertice(1).x = -1.36723122715966
                .cara(10).vertice(1).y = 0.208749646111659
                .cara(10).vertice(1).z = 0.105

                .cara(10).vertice(2).x = -1.32356977208794
                .cara(10).vertice(2).y = 0.00333864995755948
                .cara(10).vertice(2).z = 0.105

                .cara(10).vertice(3).x = -1.32356977208794
                .cara(10).vertice(3).y = 0.00333864995755948
                .cara(10).vertice(3).z = -0.105

                .cara(10).vertice(4).x = -1.36723122715966
                .cara(10).vertice(4).y = 0.208749646111659
                .cara(10).vertice(4).z = -0.105

                ' Face 11 joins the back corners at y -0.2087 to the front corners at y -0.6945.
                ' Its depth widens from ±0.105 at the back to ±0.355 at the front.
                .cara(11).numero_de_vertices = 4
                .cara(11).vertice(1).x = -1.36723122715966
                .cara(11).vertice(1).y = -0.208749646111659
                .cara(11).vertice(1).z = 0.105

                .cara(11).vertice(2).x = -0.284557933012893
                .cara(11).vertice(2).y = -0.694464107643711
                .cara(11).vertice(2).z = 0.355

                .cara(11).vertice(3).x = -0.284557933012893
                .cara(11).vertice(3).y = -0.694464107643711
                .cara(11).vertice(3).z = -0.355

                .cara(11).vertice(4).x = -1.36723122715966
                .cara(11).vertice(4).y = -0.208749646111659
                .cara(11).vertice(4).z = -0.105

                ' Face 12 is face 11 mirrored in y, with each pair of vertices reordered so its
                ' order matches face 11.
                .cara(12).numero_de_vertices = 4
                .cara(12).vertice(1).x = -0.284557933012893
                .cara(12).vertice(1).y = 0.694464107643711
                .cara(12).vertice(1).z = 0.355

                .cara(12).vertice(2).x = -1.36723122715966
                .cara(12).vertice(2).y = 0.208749646111659
                .cara(12).vertice(2).z = 0.105

                .cara(12).vertice(3).x = -1.36723122715966
                .cara(12).vertice(3).y = 0.208749646111659
                .cara(12).vertice(3).z = -0.105

                .cara(12).vertice(4).x = -0.284557933012893
                .cara(12).vertice(4).y = 0.694464107643711
                .cara(12).vertice(4).z = -0.355

                ' Face 13 slopes from the back edge at z 0.105 to the front at z 0.355 on the y >
                ' 0 side. Face 14 is its y < 0 counterpart, and faces 31 and 26 do the same at
                ' negative z.
                .cara(13).numero_de_vertices = 4
                .cara(13).vertice(1).x = -0.136940632532283
                .cara(13).vertice(1).y = 0.0000206888772906200
                .cara(13).vertice(1).z = 0.355

                .cara(13).vertice(2).x = -1.32356977208794
                .cara(13).vertice(2).y = 0.00333864995755948
                .cara(13).vertice(2).z = 0.105

                .cara(13).vertice(3).x = -1.36723122715966
                .cara(13).vertice(3).y = 0.208749646111659
                .cara(13).vertice(3).z = 0.105

                .cara(13).vertice(4).x = -0.284557933012893
                .cara(13).vertice(4).y = 0.694464107643711
                .cara(13).vertice(4).z = 0.355

                .cara(14).numero_de_vertices = 4
                .cara(14).vertice(1).x = -1.32356977208794
                .cara(14).vertice(1).y = -0.00333864995755970
                .cara(14).vertice(1).z = 0.105

                .cara(14).vertice(2).x = -0.136940632532283
                .cara(14).vertice(2).y = -0.0000206888772905367
                .cara(14).vertice(2).z = 0.355

                .cara(14).vertice(3).x = -0.284557933012893
                .cara(14).vertice(3).y = -0.694464107643711
                .cara(14).vertice(3).z = 0.355

                .cara(14).vertice(4).x = -1.36723122715966
                .cara(14).vertice(4).y = -0.208749646111659
                .cara(14).vertice(4).z = 0.105

                ' Face 15, and face 24 as its mirror in y, is a full-depth rectangle at the widest
                ' points, y ±0.7236 at x -0.1476. This gives an overall width of 2 × 0.7236 ≈
                ' 1.447.
                .cara(15).numero_de_vertices = 4
                .cara(15).vertice(1).x = -0.147617268910153
                .cara(15).vertice(1).y = 0.723571744358197
                .cara(15).vertice(1).z = 0.355
                .cara(15).vertice(2).x = -0.284557933012893
                .cara(15).vertice(2).y = 0.694464107643711
                .cara(15).vertice(2).z = 0.355

                .cara(15).vertice(3).x = -0.284557933012893
                .cara(15).vertice(3).y = 0.694464107643711
                .cara(15).vertice(3).z = -0.355

                .cara(15).vertice(4).x = -0.147617268910153
                .cara(15).vertice(4).y = 0.723571744358197
                .cara(15).vertice(4).z = -0.355

                ' This six-sided face runs through the full depth out to x 3.16E-08, the frontmost
                ' coordinate in the outline. The points at x -0.13684 and x -0.13694 are nearly
                ' coincident but are kept as separate vertices, and the neighbouring faces use the
                ' same exact values.
                .cara(16).numero_de_vertices = 6
                .cara(16).vertice(1).x = -0.13684329901725
                .cara(16).vertice(1).y = 4.65886552426797E-17
                .cara(16).vertice(1).z = 0.355

                .cara(16).vertice(2).x = 3.15704566933306E-08
                .cara(16).vertice(2).y = 0.0290869478371958
                .cara(16).vertice(2).z = 0.355

                .cara(16).vertice(3).x = 3.15704566933306E-08
                .cara(16).vertice(3).y = 0.0290869478371958
                .cara(16).vertice(3).z = -0.355

                .cara(16).vertice(4).x = -0.13684329901725
                .cara(16).vertice(4).y = 4.65886552426797E-17
                .cara(16).vertice(4).z = -0.355

                .cara(16).vertice(5).x = -0.136940632532283
                .cara(16).vertice(5).y = -0.0000206888772905367
                .cara(16).vertice(5).z = -0.355

                .cara(16).vertice(6).x = -0.136940632532283
                .cara(16).vertice(6).y = -0.0000206888772905367
                .cara(16).vertice(6).z = 0.355

                ' Faces 17 and 18 lie wholly in the plane z = 0.355 and, with face 19, cover the
                ' front part of that side. Faces 21, 22 and 23 do the same at z = -0.355.
                .cara(17).numero_de_vertices = 5
                .cara(17).vertice(1).x = 3.15704566933306E-08
                .cara(17).vertice(1).y = 0.0290869478371958
                .cara(17).vertice(1).z = 0.355
                .cara(17).vertice(2).x = -0.13684329901725
                .cara(17).vertice(2).y = 4.65886552426797E-17
                .cara(17).vertice(2).z = 0.355
                .cara(17).vertice(3).x = -0.136940632532283
                .cara(17).vertice(3).y = 0.0000206888772906200
                .cara(17).vertice(3).z = 0.355
                .cara(17).vertice(4).x = -0.284557933012893
                .cara(17).vertice(4).y = 0.694464107643711
                .cara(17).vertice(4).z = 0.355
                .cara(17).vertice(5).x = -0.147617268910153
                .cara(17).vertice(5).y = 0.723571744358197
                .cara(17).vertice(5).z = 0.355

                .cara(18).numero_de_vertices = 5
                .cara(18).vertice(1).x = -0.13684329901725
                .cara(18).vertice(1).y = 4.65886552426797E-17
                .cara(18).vertice(1).z = 0.355
                .cara(18).vertice(2).x = -0.136940632532283
                .cara(18).vertice(2).y = -0.0000206888772905367
                .cara(18).vertice(2).z = 0.355
                .cara(18).vertice(3).x = -0.284557933012893
                .cara(18).vertice(3).y = -0.694464107643711
                .cara(18).vertice(3).z = 0.355
                .cara(18).vertice(4).x = -0.147617268910153
                .cara(18).vertice(4).y = -0.723571744358197
                .cara(18).vertice(4).z = 0.355
                .cara(18).vertice(5).x = 3.15704566933306E-08
                .cara(18).vertice(5).y = -0.0290869478371956
                .cara(18).vertice(5).z = 0.355

                ' The three vertices differ by at most about 0.0001 in x and 0.00004 in y, so this
                ' triangle has almost no area. Face 22 is the same sliver at z = -0.355.
                .cara(19).numero_de_vertices = 3
                .cara(19).vertice(1).x = -0.136940632532283
                .cara(19).vertice(1).y = -0.0000206888772905367
                .cara(19).vertice(1).z = 0.355
                .cara(19).vertice(2).x = -0.13684329901725
                .cara(19).vertice(2).y = 4.65886552426797E-17
                .cara(19).vertice(2).z = 0.355
                .cara(19).vertice(3).x = -0.136940632532283
                .cara(19).vertice(3).y = 0.0000206888772906200
                .cara(19).vertice(3).z = 0.355

                ' Face 20 is the y < 0 counterpart of face 16, reaching from y -0.0291 at the
                ' front back to the points near y = 0.
                .cara(20).numero_de_vertices = 6
                .cara(20).vertice(1).x = 3.15704566933306E-08
                .cara(20).vertice(1).y = -0.0290869478371956
                .cara(20).vertice(1).z = 0.355
                .cara(20).vertice(2).x = 3.15704566933306E-08
                .cara(20).vertice(2).y = -0.0290869478371956
                .cara(20).vertice(2).z = -0.355
                .cara(20).vertice(3).x = -0.13684329901725
                .cara(20).vertice(3).y = 4.65886552426797E-17
                .cara(20).vertice(3).z = -0.355
                .cara(20).vertice(4).x = -0.136940632532283
                .cara(20).vertice(4).y = 0.0000206888772906200
                .cara(20).vertice(4).z = -0.355
                .cara(20).vertice(5).x = -0.136940632532283
                .cara(20).vertice(5).y = 0.0000206888772906200
                .cara(20).vertice(5).z = 0.355
                .cara(20).vertice(6).x = -0.13684329901725
                .cara(20).vertice(6).y = 4.65886552426797E-17
                .cara(20).vertice(6).z = 0.355

                ' Face 21 repeats face 17's vertices at z = -0.355 in a different starting order.
                .cara(21).numero_de_vertices = 5
                .cara(21).vertice(1).x = -0.136940632532283
                .cara(21).vertice(1).y = 0.0000206888772906200
                .cara(21).vertice(1).z = -0.355
                .cara(21).vertice(2).x = -0.13684329901725
                .cara(21).vertice(2).y = 4.65886552426797E-17
                .cara(21).vertice(2).z = -0.355
                .cara(21).vertice(3).x = 3.15704566933306E-08
                .cara(21).vertice(3).y = 0.0290869478371958
                .cara(21).vertice(3).z = -0.355
                .cara(21).vertice(4).x = -0.147617268910153
                .cara(21).vertice(4).y = 0.723571744358197
                .cara(21).vertice(4).z = -0.355
                .cara(21).vertice(5).x = -0.284557933012893
                .cara(21).vertice(5).y = 0.694464107643711
                .cara(21).vertice(5).z = -0.355

                .cara(22).numero_de_vertices = 3
                .cara(22).vertice(1).x = -0.13684329901725
                .cara(22).vertice(1).y = 4.65886552426797E-17
                .cara(22).vertice(1).z = -0.355
                .cara(22).vertice(2).x = -0.136940632532283
                .cara(22).vertice(2).y = 0.0000206888772906200
                .cara(22).vertice(2).z = -0.355
                .cara(22).vertice(3).x = -0.136940632532283
                .cara(22).vertice(3).y = -0.0000206888772905367
                .cara(22).vertice(3).z = -0.355

                ' Face 23 is face 18 moved to z = -0.355, with the same five points.
                .cara(23).numero_de_vertices = 5
                .cara(23).vertice(1).x = 3.15704566933306E-08
                .cara(23).vertice(1).y = -0.0290869478371956
                .cara(23).vertice(1).z = -0.355
                .cara(23).vertice(2).x = -0.13684329901725
                .cara(23).vertice(2).y = 4.65886552426797E-17
                .cara(23).vertice(2).z = -0.355
                .cara(23).vertice(3).x = -0.136940632532283
                .cara(23).vertice(3).y = -0.0000206888772905367
                .cara(23).vertice(3).z = -0.355
                .cara(23).vertice(4).x = -0.284557933012893
                .cara(23).vertice(4).y = -0.694464107643711
                .cara(23).vertice(4).z = -0.355
                .cara(23).vertice(5).x = -0.147617268910153
                .cara(23).vertice(5).y = -0.723571744358197
                .cara(23).vertice(5).z = -0.355


                ' Face 24 is face 15 with y negated and the same vertex order.
                .cara(24).numero_de_vertices = 4
                .cara(24).vertice(1).x = -0.147617268910153
                .cara(24).vertice(1).y = -0.723571744358197
                .cara(24).vertice(1).z = 0.355

                .cara(24).vertice(2).x = -0.284557933012893
                .cara(24).vertice(2).y = -0.694464107643711
                .cara(24).vertice(2).z = 0.355
                .cara(24).vertice(3).x = -0.284557933012893
                .cara(24).vertice(3).y = -0.694464107643711
                .cara(24).vertice(3).z = -0.355

                .cara(24).vertice(4).x = -0.147617268910153
                .cara(24).vertice(4).y = -0.723571744358197
                .cara(24).vertice(4).z = -0.355


                ' Faces 25 to 29 share the point at x -0.14425, y near 0, z -0.35346. No matching
                ' point at z +0.35346 is written, so the outline is not symmetric in z here.
                .cara(25).numero_de_vertices = 5
                .cara(25).vertice(1).x = -1.32356977208794
                .cara(25).vertice(1).y = -0.00333864995755970
                .cara(25).vertice(1).z = -0.105

                .cara(25).vertice(2).x = -0.144248625522751
                .cara(25).vertice(2).y = 4.07766051827019E-17
                .cara(25).vertice(2).z = -0.353460346045184

                .cara(25).vertice(3).x = -0.136940632532283
                .cara(25).vertice(3).y = 0.0000206888772906200
                .cara(25).vertice(3).z = -0.355

                .cara(25).vertice(4).x = -0.136940632532283
                .cara(25).vertice(4).y = 0.0000206888772906200
                .cara(25).vertice(4).z = 0.355

                .cara(25).vertice(5).x = -1.32356977208794
                .cara(25).vertice(5).y = -0.00333864995755970
                .cara(25).vertice(5).z = 0.105


                ' Face 26 is the z < 0 counterpart of face 14, with the shared point added as a
                ' fifth vertex.
                .cara(26).numero_de_vertices = 5
                .cara(26).vertice(1).x = -0.144248625522751
                .cara(26).vertice(1).y = 4.07766051827019E-17
                .cara(26).vertice(1).z = -0.353460346045184

                .cara(26).vertice(2).x = -1.32356977208794
                .cara(26).vertice(2).y = -0.00333864995755970
                .cara(26).vertice(2).z = -0.105

                .cara(26).vertice(3).x = -1.36723122715966
                .cara(26).vertice(3).y = -0.208749646111659
                .cara(26).vertice(3).z = -0.105

                .cara(26).vertice(4).x = -0.284557933012893
                .cara(26).vertice(4).y = -0.694464107643711
                .cara(26).vertice(4).z = -0.355

                .cara(26).vertice(5).x = -0.136940632532283
                .cara(26).vertice(5).y = -0.0000206888772905367
                .cara(26).vertice(5).z = -0.355


                ' Another sliver. Its vertices lie within about 0.0073 of each other in x and
                ' 0.0015 in z.
                .cara(27).numero_de_vertices = 3
                .cara(27).vertice(1).x = -0.136940632532283
                .cara(27).vertice(1).y = 0.0000206888772906200
                .cara(27).vertice(1).z = -0.355

                .cara(27).vertice(2).x = -0.144248625522751
                .cara(27).vertice(2).y = 4.07766051827019E-17
                .cara(27).vertice(2).z = -0.353460346045184

                .cara(27).vertice(3).x = -0.136940632532283
                .cara(27).vertice(3).y = -0.0000206888772905367
                .cara(27).vertice(3).z = -0.355

                ' Face 28 mirrors face 25 in y, using the back points at y +0.0033 and the front
                ' edge at y -0.00002.
                .cara(28).numero_de_vertices = 5
                .cara(28).vertice(1).x = -0.144248625522751
                .cara(28).vertice(1).y = 4.07766051827019E-17
                .cara(28).vertice(1).z = -0.353460346045184


                .cara(28).vertice(2).x = -1.32356977208794
                .cara(28).vertice(2).y = 0.00333864995755948
                .cara(28).vertice(2).z = -0.105

                .cara(28).vertice(3).x = -1.32356977208794
                .cara(28).vertice(3).y = 0.00333864995755948
                .cara(28).vertice(3).z = 0.105

                .cara(28).vertice(4).x = -0.136940632532283
                .cara(28).vertice(4).y = -0.0000206888772905367
                .cara(28).vertice(4).z = 0.355

                .cara(28).vertice(5).x = -0.136940632532283
                .cara(28).vertice(5).y = -0.0000206888772905367
                .cara(28).vertice(5).z = -0.355


                ' Face 29 has the same three points as face 27 in reverse order, so the two cover
                ' the same small triangle.
                .cara(29).numero_de_vertices = 3
                .cara(29).vertice(1).x = -0.144248625522751
                .cara(29).vertice(1).y = 4.07766051827019E-17
                .cara(29).vertice(1).z = -0.353460346045184

                .cara(29).vertice(2).x = -0.136940632532283
                .cara(29).vertice(2).y = -0.0000206888772905367
                .cara(29).vertice(2).z = -0.355

                .cara(29).vertice(3).x = -0.136940632532283
                .cara(29).vertice(3).y = 0.0000206888772906200
                .cara(29).vertice(3).z = -0.355

                ' Face 30 is a strip near y = 0 running from the back edge at z ±0.105 to the
                ' front edge at z ±0.355. Face 25 covers the same span on the other side of that
                ' edge.
                .cara(30).numero_de_vertices = 4
                .cara(30).vertice(1).x = -0.136940632532283
                .cara(30).vertice(1).y = 0.0000206888772906200
                .cara(30).vertice(1).z = -0.355
                .cara(30).vertice(2).x = -1.32356977208794
                .cara(30).vertice(2).y = 0.00333864995755948
                .cara(30).vertice(2).z = -0.105
                .cara(30).vertice(3).x = -1.32356977208794
                .cara(30).vertice(3).y = 0.00333864995755948
                .cara(30).vertice(3).z = 0.105
                .cara(30).vertice(4).x = -0.136940632532283
                .cara(30).vertice(4).y = 0.0000206888772906200
                .cara(30).vertice(4).z = 0.355

                ' Face 31 is the z < 0 counterpart of face 13. It is the last face written,
                ' matching numero_de_caras = 31.
                .cara(31).numero_de_vertices = 4
                .cara(31).vertice(1).x = -1.32356977208794
                .cara(31).vertice(1).y = 0.00333864995755948
                .cara(31).vertice(1).z = -0.105

                .cara(31).vertice(2).x = -0.136940632532283
                .cara(31).vertice(2).y = 0.0000206888772906200
                .cara(31).vertice(2).z = -0.355

                .cara(31).vertice(3).x = -0.284557933012893
                .cara(31).vertice(3).y = 0.694464107643711
                .cara(31).vertice(3).z = -0.355

                .cara(31).vertice(4).x = -1.36723122715966
                .cara(31).vertice(4).y = 0.208749646111659
                .cara(31).vertice(4).z = -0.105
            End With
        End With
    End Sub

End Class
