' Adds the TH812 enclosure as the next entry in the shared speakerModel table. It claims a new
' index, creates the model and loads its data from an embedded text resource. It then sets weight
' and power, extends the frequency and pattern data upward by steps of 6, and builds an eight-face
' outline. The frequency and pattern loops read bands the loader filled in, so they must run after
' the resource load.
Imports System.Math
Imports OpenTK.Graphics.OpenGL
Imports System.Drawing.Imaging
Imports System.IO

Partial Public Class Models

    'BASSES BEMBOLAS WOOFER BAJOS 3" a 12"

    Private Shared Sub th812()
        ' The counter is advanced before use, so the new model goes in the slot after the last one
        ' filled, and the same value is also its list index.
        numero_de_modelos_speaker += 1

        speakerModel(numero_de_modelos_speaker) = New Model("TH812")
        ' The model keeps its own slot number so it can be found again from the model alone.
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker

        speakerModel(numero_de_modelos_speaker).setMaxSpl(152)
        speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        ' The resource text is read through a StringReader, so the loader works on it the same way
        ' it would on a text stream.
        Dim String_speaker As StringReader
        String_speaker = New IO.StringReader(My.Resources.th812)
        ' The loader fills the model at this index, including the frequency bands and patterns
        ' that the loops below start from. Anything it sets for weight or power is overwritten
        ' just below.
        lee_txt_y_cargalo_a_modelo_caja_numero(String_speaker, numero_de_modelos_speaker)
        String_speaker.Close()

        With speakerModel(numero_de_modelos_speaker)
            ' 584 is multiplied by the pounds-to-kilograms factor, so the weight is stored in
            ' kilograms.
            .setPesoKg(Constantes.factorLibrasKg * 584)
            .setPowerRating(8000)

            ' Each band drops 6 from the one before, so the cut accumulates. Band 14 is band 13
            ' minus 6, band 15 is band 13 minus 12, and band 31 is band 13 minus 108.
            For f = 14 To 31
                .reduccion_frecuencia(f) = .reduccion_frecuencia(f - 1) - 6
            Next

            ' Bands 25 to 31 are rebuilt from band 24 in the same stepped way. Band 25 is band 24
            ' minus 6 and band 31 is band 24 minus 42, at every horizontal index 0 to 36 and
            ' vertical index 0 to 72.
            For f = 25 To 31
                For h = 0 To 36
                    For v = 0 To 72
                        ' Each cell reads the band just written, so the loop must run in rising
                        ' order of f.
                        .patron(f, h, v) = .patron(f - 1, h, v) - 6
                    Next
                Next
            Next

            With .forma
                ' Faces 1 to 5 and 8 close a box from x -0.7112 to 0, y -0.75 to 0.774 and z 0 to
                ' 1.524. Faces 6 and 7 are panels on the x = 0 side.
                .numero_de_caras = 8
                ' Face 1 is the z = 1.524 side.
                .cara(1).numero_de_vertices = 4
                .cara(1).vertice(1).x = -0.711199998855591
                .cara(1).vertice(1).y = 0.77400004863739
                .cara(1).vertice(1).z = 1.52400004863739
                .cara(1).vertice(2).x = -0.711199998855591
                .cara(1).vertice(2).y = -0.75
                .cara(1).vertice(2).z = 1.52400004863739
                .cara(1).vertice(3).x = 0
                .cara(1).vertice(3).y = -0.75
                .cara(1).vertice(3).z = 1.52400004863739
                .cara(1).vertice(4).x = 0
                .cara(1).vertice(4).y = 0.77400004863739
                .cara(1).vertice(4).z = 1.52400004863739
                ' Face 2 is the z = 0 side. Its corners run in the reverse order of face 1, so the
                ' two faces wind in opposite directions when seen from the same side.
                .cara(2).numero_de_vertices = 4
                .cara(2).vertice(1).x = -0.711199998855591
                .cara(2).vertice(1).y = 0.77400004863739
                .cara(2).vertice(1).z = 0
                .cara(2).vertice(2).x = 0
                .cara(2).vertice(2).y = 0.77400004863739
                .cara(2).vertice(2).z = 0
                .cara(2).vertice(3).x = 0
                .cara(2).vertice(3).y = -0.75
                .cara(2).vertice(3).z = 0
                .cara(2).vertice(4).x = -0.711199998855591
                .cara(2).vertice(4).y = -0.75
                .cara(2).vertice(4).z = 0
                ' Faces 3 and 4 are the y = 0.774 and y = -0.75 sides, and each spans the full
                ' depth and height.
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = 0
                .cara(3).vertice(1).y = 0.77400004863739
                .cara(3).vertice(1).z = 0
                .cara(3).vertice(2).x = -0.711199998855591
                .cara(3).vertice(2).y = 0.77400004863739
                .cara(3).vertice(2).z = 0
                .cara(3).vertice(3).x = -0.711199998855591
                .cara(3).vertice(3).y = 0.77400004863739
                .cara(3).vertice(3).z = 1.52400004863739
                .cara(3).vertice(4).x = 0
                .cara(3).vertice(4).y = 0.77400004863739
                .cara(3).vertice(4).z = 1.52400004863739
                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = 0
                .cara(4).vertice(1).y = -0.75
                .cara(4).vertice(1).z = 1.52400004863739
                .cara(4).vertice(2).x = -0.711199998855591
                .cara(4).vertice(2).y = -0.75
                .cara(4).vertice(2).z = 1.52400004863739
                .cara(4).vertice(3).x = -0.711199998855591
                .cara(4).vertice(3).y = -0.75
                .cara(4).vertice(3).z = 0
                .cara(4).vertice(4).x = 0
                .cara(4).vertice(4).y = -0.75
                .cara(4).vertice(4).z = 0
                ' Face 5 is the x = 0 side, the plane that the two five-sided panels sit in front
                ' of.
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = 0
                .cara(5).vertice(1).y = 0.77400004863739
                .cara(5).vertice(1).z = 1.52400004863739
                .cara(5).vertice(2).x = 0
                .cara(5).vertice(2).y = -0.75
                .cara(5).vertice(2).z = 1.52400004863739
                .cara(5).vertice(3).x = 0
                .cara(5).vertice(3).y = -0.75
                .cara(5).vertice(3).z = 0
                .cara(5).vertice(4).x = 0
                .cara(5).vertice(4).y = 0.77400004863739
                .cara(5).vertice(4).z = 0
                ' Face 6 is a five-sided panel at x 0.0201 on the positive-y half. Its small
                ' offset keeps it just outside face 5 rather than lying in the same plane.
                .cara(6).numero_de_vertices = 5
                .cara(6).vertice(1).x = 0.020137506127357
                .cara(6).vertice(1).y = 0.22790002822876
                .cara(6).vertice(1).z = 0.54610002040863
                .cara(6).vertice(2).x = 0.020137506127357
                .cara(6).vertice(2).y = 0.71938860416412
                .cara(6).vertice(2).z = 0.417636036872864
                .cara(6).vertice(3).x = 0.020137506127357
                .cara(6).vertice(3).y = 0.67763781547546
                .cara(6).vertice(3).z = 0.257902234792709
                .cara(6).vertice(4).x = 0.020137506127357
                .cara(6).vertice(4).y = 0.46633744239807
                .cara(6).vertice(4).z = 0.0835324674844742
                .cara(6).vertice(5).x = 0.020137506127357
                .cara(6).vertice(5).y = 0.129974961280823
                .cara(6).vertice(5).z = 0.17145000398159
                ' Face 7 nearly mirrors face 6 on the negative-y half, at x 0.0216. Its y and z
                ' values differ slightly from face 6 rather than being exact negatives.
                .cara(7).numero_de_vertices = 5
                .cara(7).vertice(1).x = 0.0215749990940094
                .cara(7).vertice(1).y = -0.214813768863678
                .cara(7).vertice(1).z = 0.555706322193146
                .cara(7).vertice(2).x = 0.0215749990940094
                .cara(7).vertice(2).y = -0.706302348524332
                .cara(7).vertice(2).z = 0.427242338657379
                .cara(7).vertice(3).x = 0.0215749990940094
                .cara(7).vertice(3).y = -0.664551556110382
                .cara(7).vertice(3).z = 0.267508566379547
                .cara(7).vertice(4).x = 0.0215749990940094
                .cara(7).vertice(4).y = -0.453251242637634
                .cara(7).vertice(4).z = 0.0931387841701508
                .cara(7).vertice(5).x = 0.0215749990940094
                .cara(7).vertice(5).y = -0.116888761520386
                .cara(7).vertice(5).z = 0.181056320667267
                ' Face 8 is the x = -0.7112 side, which completes the box opposite face 5.
                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.711199998855591
                .cara(8).vertice(1).y = -0.75
                .cara(8).vertice(1).z = 1.52400004863739
                .cara(8).vertice(2).x = -0.711199998855591
                .cara(8).vertice(2).y = 0.77400004863739
                .cara(8).vertice(2).z = 1.52400004863739
                .cara(8).vertice(3).x = -0.711199998855591
                .cara(8).vertice(3).y = 0.77400004863739
                .cara(8).vertice(3).z = 0
                .cara(8).vertice(4).x = -0.711199998855591
                .cara(8).vertice(4).y = -0.75
                .cara(8).vertice(4).z = 0
            End With

        End With

    End Sub

End Class
