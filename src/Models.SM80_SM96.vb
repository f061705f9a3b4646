' Registers two speaker models, SM80 and SM96, in the shared speakerModel table and gives each a
' hand-coded 3D outline. Each routine follows the same order: bump the shared counter
' numero_de_modelos_speaker, create the Model at that slot and set its ratings, feed the embedded
' text resource of the same name to lee_txt_y_cargalo_a_modelo_caja_numero for that slot, then
' fill forma with polygon faces. The slot is the counter value at call time, so a model's position
' depends on how many were registered before it, and the counter must not change between these
' steps. Faces and vertices are indexed from 1.
Imports OpenTK.Graphics


Partial Public Class Models

    '---------------------------------------------
    ' Son definidos en código --->

    Private Shared Sub sm80()
        ' The counter is incremented before use, so it holds the slot being filled; with three
        ' models already registered, SM80 lands in slot 4.
        numero_de_modelos_speaker += 1

        '2do intento
        speakerModel(numero_de_modelos_speaker) = New Model("SM80")
        With speakerModel(numero_de_modelos_speaker)

            ' The model records its own slot number, so it can be found again by the same index
            ' used in speakerModel.
            .numeroDeListaEnDirect = numero_de_modelos_speaker

            ' Maximum SPL is 140 here and 135 for SM96; both models get a power rating of 800.
            .setMaxSpl(140)

            ' The weight passed in is 65 multiplied by Constantes.factorLibrasKg, so the literal
            ' is the figure before scaling and the setter receives the product.
            .setPesoKg(Constantes.factorLibrasKg * 65)

            .setPowerRating(800)

        End With

        ' The embedded text resource is wrapped in a StringReader so the shared loader can read it
        ' like a file.
        Dim sr As System.IO.StringReader
        sr = New System.IO.StringReader(My.Resources.sm80)
        ' The loader gets the same slot index, so the Model must already exist at that slot before
        ' this call.
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, numero_de_modelos_speaker)
        sr.Close()

        ' The shape is written after the text resource is loaded, so for the faces set below these
        ' coordinates are what remains in forma, whatever the loader stored earlier.
        With speakerModel(numero_de_modelos_speaker)

            With .forma

                ' The SM80 outline is a closed 8-face prism: a front plane at x≈0 spanning y ±0.31
                ' and z ±0.32, a narrower back plane at x≈-0.32 spanning y ±0.105, flat strips
                ' from x≈-0.03 to 0 at y=±0.31, angled sides joining them, and hexagonal caps at
                ' z=±0.32. numero_de_caras must match the faces filled in, here 1 to 8.
                .numero_de_caras = 8

                ' Back panel at x≈-0.32, a 0.21 by 0.64 rectangle (y from -0.105 to 0.105, z from
                ' -0.32 to 0.32).
                .cara(1).numero_de_vertices = 4
                .cara(1).vertice(1).x = -0.319999998211861
                .cara(1).vertice(1).y = 0.105
                .cara(1).vertice(1).z = 0.32

                .cara(1).vertice(2).x = -0.319999998211861
                .cara(1).vertice(2).y = -0.105
                .cara(1).vertice(2).z = 0.32

                .cara(1).vertice(3).x = -0.319999998211861
                .cara(1).vertice(3).y = -0.105
                .cara(1).vertice(3).z = -0.32

                .cara(1).vertice(4).x = -0.319999998211861
                .cara(1).vertice(4).y = 0.105
                .cara(1).vertice(4).z = -0.32


                ' Cap at z=0.32 traced as a hexagon: along the back edge, up the angled top side
                ' to the flat strip, down the front, and back along the lower angled side. Face 6
                ' is the matching cap at z=-0.32, so its vertex count must also be 6.
                .cara(2).numero_de_vertices = 6
                .cara(2).vertice(1).x = -0.319999998211861
                .cara(2).vertice(1).y = -0.105
                .cara(2).vertice(1).z = 0.32

                .cara(2).vertice(2).x = -0.319999998211861
                .cara(2).vertice(2).y = 0.105
                .cara(2).vertice(2).z = 0.32

                .cara(2).vertice(3).x = -0.0299999982118607
                .cara(2).vertice(3).y = 0.31
                .cara(2).vertice(3).z = 0.32

                .cara(2).vertice(4).x = 1.78813934492705E-09
                .cara(2).vertice(4).y = 0.31
                .cara(2).vertice(4).z = 0.32

                .cara(2).vertice(5).x = 1.78813934492705E-09
                .cara(2).vertice(5).y = -0.31
                .cara(2).vertice(5).z = 0.32

                .cara(2).vertice(6).x = -0.0299999982118607
                .cara(2).vertice(6).y = -0.31
                .cara(2).vertice(6).z = 0.32

                ' Front panel at x≈0, 0.62 in y by 0.64 in z, the largest face.
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = 1.78813934492705E-09
                .cara(3).vertice(1).y = 0.31
                .cara(3).vertice(1).z = 0.32

                .cara(3).vertice(2).x = 1.78813934492705E-09
                .cara(3).vertice(2).y = 0.31
                .cara(3).vertice(2).z = -0.32

                .cara(3).vertice(3).x = 1.78813934492705E-09
                .cara(3).vertice(3).y = -0.31
                .cara(3).vertice(3).z = -0.32

                .cara(3).vertice(4).x = 1.78813934492705E-09
                .cara(3).vertice(4).y = -0.31
                .cara(3).vertice(4).z = 0.32


                ' Flat strip at y=0.31 only 0.03 deep in x, between the front and the start of the
                ' angled side; face 7 mirrors it at y=-0.31.
                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = 1.78813934492705E-09
                .cara(4).vertice(1).y = 0.31
                .cara(4).vertice(1).z = -0.32

                .cara(4).vertice(2).x = 1.78813934492705E-09
                .cara(4).vertice(2).y = 0.31
                .cara(4).vertice(2).z = 0.32

                .cara(4).vertice(3).x = -0.0299999982118607
                .cara(4).vertice(3).y = 0.31
                .cara(4).vertice(3).z = 0.32

                .cara(4).vertice(4).x = -0.0299999982118607
                .cara(4).vertice(4).y = 0.31
                .cara(4).vertice(4).z = -0.32


                ' Angled side from the back edge (x≈-0.32, y=0.105) to the strip (x≈-0.03,
                ' y=0.31): it rises 0.205 in y over 0.29 in x. Face 8 mirrors it on the negative y
                ' side.
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = -0.319999998211861
                .cara(5).vertice(1).y = 0.105
                .cara(5).vertice(1).z = -0.32

                .cara(5).vertice(2).x = -0.0299999982118607
                .cara(5).vertice(2).y = 0.31
                .cara(5).vertice(2).z = -0.32

                .cara(5).vertice(3).x = -0.0299999982118607
                .cara(5).vertice(3).y = 0.31
                .cara(5).vertice(3).z = 0.32

                .cara(5).vertice(4).x = -0.319999998211861
                .cara(5).vertice(4).y = 0.105
                .cara(5).vertice(4).z = 0.32


                .cara(6).numero_de_vertices = 6
                .cara(6).vertice(1).x = -0.0299999982118607
                .cara(6).vertice(1).y = 0.31
                .cara(6).vertice(1).z = -0.32

                .cara(6).vertice(2).x = -0.319999998211861
                .cara(6).vertice(2).y = 0.105
                .cara(6).vertice(2).z = -0.32

                .cara(6).vertice(3).x = -0.319999998211861
                .cara(6).vertice(3).y = -0.105
                .cara(6).vertice(3).z = -0.32

                .cara(6).vertice(4).x = -0.0299999982118607
                .cara(6).vertice(4).y = -0.31
                .cara(6).vertice(4).z = -0.32

                .cara(6).vertice(5).x = 1.78813934492705E-09
                .cara(6).vertice(5).y = -0.31
                .cara(6).vertice(5).z = -0.32

                .cara(6).vertice(6).x = 1.78813934492705E-09
                .cara(6).vertice(6).y = 0.31
                .cara(6).vertice(6).z = -0.32

                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.0299999982118607
                .cara(7).vertice(1).y = -0.31
                .cara(7).vertice(1).z = 0.32

                .cara(7).vertice(2).x = 1.78813934492705E-09
                .cara(7).vertice(2).y = -0.31
                .cara(7).vertice(2).z = 0.32

                .cara(7).vertice(3).x = 1.78813934492705E-09
                .cara(7).vertice(3).y = -0.31
                .cara(7).vertice(3).z = -0.32

                .cara(7).vertice(4).x = -0.0299999982118607
                .cara(7).vertice(4).y = -0.31
                .cara(7).vertice(4).z = -0.32


                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.319999998211861
                .cara(8).vertice(1).y = -0.105
                .cara(8).vertice(1).z = 0.32

                .cara(8).vertice(2).x = -0.0299999982118607
                .cara(8).vertice(2).y = -0.31
                .cara(8).vertice(2).z = 0.32

                .cara(8).vertice(3).x = -0.0299999982118607
                .cara(8).vertice(3).y = -0.31
                .cara(8).vertice(3).z = -0.32

                .cara(8).vertice(4).x = -0.319999998211861
                .cara(8).vertice(4).y = -0.105
                .cara(8).vertice(4).z = -0.32

            End With
        End With
    End Sub

    Private Shared Sub sm96()
        ' Same registration order as sm80; if sm80 ran just before, SM96 takes the next slot, one
        ' above it.
        numero_de_modelos_speaker += 1

        '2do intento
        speakerModel(numero_de_modelos_speaker) = New Model("SM96")

        With speakerModel(numero_de_modelos_speaker)

            .numeroDeListaEnDirect = numero_de_modelos_speaker

            .setMaxSpl(135)
            ' Weight is 73 scaled by the same factor used for SM80.
            .setPesoKg(Constantes.factorLibrasKg * 73)
            .setPowerRating(800)

        End With

        Dim sr As System.IO.StringReader
        ' Reads the sm96 resource, so resource and Model name stay paired for this slot.
        sr = New System.IO.StringReader(My.Resources.sm96)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, numero_de_modelos_speaker)
        sr.Close()

        ' As in sm80, these faces are written after the loader has run on this slot.
        With speakerModel(numero_de_modelos_speaker)

            With .forma

                ' The SM96 outline has 9 faces: a front recessed into a shallow four-sided
                ' pyramid, a box 0.39 deep and 0.79 wide in y, and a face that slopes down toward
                ' the back. At the front z runs from -0.265 to 0.265 (0.53); at the back, x≈-0.39,
                ' it runs only from -0.265 to 0.075 (0.34).
                .numero_de_caras = 9

                ' Faces 1 to 4 are triangles sharing the apex (-0.07, 0, 0), which sits 0.07
                ' behind the front corners (x≈0, y ±0.395, z ±0.265); each joins the apex to one
                ' front edge, so together they close the front without a flat front panel. Each
                ' lists 3 vertices, so numero_de_vertices must be 3.
                .cara(1).numero_de_vertices = 3
                .cara(1).vertice(1).x = -2.98023217215615E-10
                .cara(1).vertice(1).y = -0.395
                .cara(1).vertice(1).z = 0.265

                .cara(1).vertice(2).x = -0.0700000002980232
                .cara(1).vertice(2).y = 0.0
                .cara(1).vertice(2).z = 0.0

                .cara(1).vertice(3).x = -2.98023217215615E-10
                .cara(1).vertice(3).y = -0.395
                .cara(1).vertice(3).z = -0.265


                .cara(2).numero_de_vertices = 3
                .cara(2).vertice(1).x = -0.0700000002980232
                .cara(2).vertice(1).y = 0.0
                .cara(2).vertice(1).z = 0.0

                .cara(2).vertice(2).x = -2.98023217215615E-10
                .cara(2).vertice(2).y = -0.395
                .cara(2).vertice(2).z = 0.265

                .cara(2).vertice(3).x = -2.98023217215615E-10
                .cara(2).vertice(3).y = 0.395
                .cara(2).vertice(3).z = 0.265


                .cara(3).numero_de_vertices = 3
                .cara(3).vertice(1).x = -2.98023217215615E-10
                .cara(3).vertice(1).y = 0.395
                .cara(3).vertice(1).z = -0.265

                .cara(3).vertice(2).x = -0.0700000002980232
                .cara(3).vertice(2).y = 0.0
                .cara(3).vertice(2).z = 0.0

                .cara(3).vertice(3).x = -2.98023217215615E-10
                .cara(3).vertice(3).y = 0.395
                .cara(3).vertice(3).z = 0.265


                .cara(4).numero_de_vertices = 3
                .cara(4).vertice(1).x = -0.0700000002980232
                .cara(4).vertice(1).y = 0.0
                .cara(4).vertice(1).z = 0.0

                .cara(4).vertice(2).x = -2.98023217215615E-10
                .cara(4).vertice(2).y = 0.395
                .cara(4).vertice(2).z = -0.265

                .cara(4).vertice(3).x = -2.98023217215615E-10
                .cara(4).vertice(3).y = -0.395
                .cara(4).vertice(3).z = -0.265


                ' Side at y=0.395 is a trapezoid, 0.53 tall in z at the front but 0.34 at the
                ' back, since its back corner sits at z=0.075. Face 7 mirrors it at y=-0.395.
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = -0.390000000298023
                .cara(5).vertice(1).y = 0.395
                .cara(5).vertice(1).z = -0.265

                .cara(5).vertice(2).x = -2.98023217215615E-10
                .cara(5).vertice(2).y = 0.395
                .cara(5).vertice(2).z = -0.265

                .cara(5).vertice(3).x = -2.98023217215615E-10
                .cara(5).vertice(3).y = 0.395
                .cara(5).vertice(3).z = 0.265

                .cara(5).vertice(4).x = -0.390000000298023
                .cara(5).vertice(4).y = 0.395
                .cara(5).vertice(4).z = 0.075


                ' Flat face at z=-0.265 covering the full 0.39 by 0.79 rectangle, the only face
                ' that keeps the full height at both front and back.
                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = -2.98023217215615E-10
                .cara(6).vertice(1).y = 0.395
                .cara(6).vertice(1).z = -0.265

                .cara(6).vertice(2).x = -0.390000000298023
                .cara(6).vertice(2).y = 0.395
                .cara(6).vertice(2).z = -0.265

                .cara(6).vertice(3).x = -0.390000000298023
                .cara(6).vertice(3).y = -0.395
                .cara(6).vertice(3).z = -0.265

                .cara(6).vertice(4).x = -2.98023217215615E-10
                .cara(6).vertice(4).y = -0.395
                .cara(6).vertice(4).z = -0.265


                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.390000000298023
                .cara(7).vertice(1).y = -0.395
                .cara(7).vertice(1).z = 0.075

                .cara(7).vertice(2).x = -2.98023217215615E-10
                .cara(7).vertice(2).y = -0.395
                .cara(7).vertice(2).z = 0.265

                .cara(7).vertice(3).x = -2.98023217215615E-10
                .cara(7).vertice(3).y = -0.395
                .cara(7).vertice(3).z = -0.265

                .cara(7).vertice(4).x = -0.390000000298023
                .cara(7).vertice(4).y = -0.395
                .cara(7).vertice(4).z = -0.265


                ' Sloping face from z=0.265 at the front to z=0.075 at the back, dropping 0.19
                ' over the 0.39 depth; its corners must match those of faces 2, 5, 7 and 9 to keep
                ' the shell closed.
                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -2.98023217215615E-10
                .cara(8).vertice(1).y = -0.395
                .cara(8).vertice(1).z = 0.265

                .cara(8).vertice(2).x = -0.390000000298023
                .cara(8).vertice(2).y = -0.395
                .cara(8).vertice(2).z = 0.075

                .cara(8).vertice(3).x = -0.390000000298023
                .cara(8).vertice(3).y = 0.395
                .cara(8).vertice(3).z = 0.075

                .cara(8).vertice(4).x = -2.98023217215615E-10
                .cara(8).vertice(4).y = 0.395
                .cara(8).vertice(4).z = 0.265


                ' Back panel at x≈-0.39, 0.79 wide in y and 0.34 tall in z, sharing its edges with
                ' faces 5, 6, 7 and 8.
                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = -0.390000000298023
                .cara(9).vertice(1).y = -0.395
                .cara(9).vertice(1).z = 0.075

                .cara(9).vertice(2).x = -0.390000000298023
                .cara(9).vertice(2).y = -0.395
                .cara(9).vertice(2).z = -0.265

                .cara(9).vertice(3).x = -0.390000000298023
                .cara(9).vertice(3).y = 0.395
                .cara(9).vertice(3).z = -0.265

                .cara(9).vertice(4).x = -0.390000000298023
                .cara(9).vertice(4).y = 0.395
                .cara(9).vertice(4).z = 0.075

            End With

        End With

    End Sub

    ' <--- Son definidos en código
End Class
