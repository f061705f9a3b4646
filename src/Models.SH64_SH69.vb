' Registers speaker models in the shared speakerModel table, one model per method. Each method
' first increments numero_de_modelos_speaker and creates a named Model in that slot. It stores the
' slot index and the SPL, weight and power figures. It then passes an embedded text resource to
' lee_txt_y_cargalo_a_modelo_caja_numero for the same slot. Last, it writes a polygon outline into
' .forma face by face, and these writes override anything the loader stored in the same fields.
' The counter is the only state the methods share, and every call appends a new entry, so calling
' a method twice registers its model twice under two indices.
Partial Public Class Models

#Region "Modelos de altavoz"

    ''' <summary>
    ''' Builds the SH64 entry: 146 max SPL, a 1400 power rating, and 197 scaled by factorLibrasKg as
    ''' the weight. It then sets a ten-face outline spanning x from about 0 to -0.635, y ±0.43 and z
    ''' ±0.335. Unlike sh69, it leaves vertice_radiante unassigned.
    ''' </summary>
    Private Shared Sub sh64()

        ' The counter goes up first because its new value is both the slot written below and the
        ' index given to the loader. For example, with 4 models already registered, SH64 lands in
        ' slot 5.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        speakerModel(numero_de_modelos_speaker) = New Model("SH64")
        With speakerModel(numero_de_modelos_speaker)
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(146)
            ' setPesoKg receives the product of factorLibrasKg and 197, not 197 itself.
            .setPesoKg(factorLibrasKg * (197))
            .setPowerRating(1400)
        End With


        ' The resource string is wrapped in a StringReader for the loader and closed right after
        ' the call, so the loader must finish reading before it returns.
        Dim reader As New System.IO.StringReader(My.Resources.sh64)
        lee_txt_y_cargalo_a_modelo_caja_numero(reader, numero_de_modelos_speaker)
        reader.Close()
        ' The shape is written only after the resource load, so these values replace whatever the
        ' loader put in the same fields. Every x here carries the same tiny offset of about
        ' -1.19e-8; for example, the front plane is at -0.0000000119… and the apex at
        ' -0.550000011…. Keep that offset on any new vertex so corners repeated across faces stay
        ' identical.
        With speakerModel(numero_de_modelos_speaker).forma
            ' This count must match the faces filled below, just as each numero_de_vertices must
            ' match that face's vertex list. Adding or dropping a face or vertex means changing
            ' its count too.
            .numero_de_caras = 10
            '1
            .cara(1).numero_de_vertices = 3

            ' Faces 1 to 4 are triangles that meet at (-0.55, 0, 0). Each takes one edge of the
            ' rectangle y ±0.43, z ±0.335 at x ≈ 0: face 1 the y = +0.43 edge, 2 the z = -0.335
            ' edge, 3 the y = -0.43 edge and 4 the z = +0.335 edge.
            .cara(1).vertice(1).x = -0.0000000119209289106692
            .cara(1).vertice(1).y = +0.43
            .cara(1).vertice(1).z = -0.335

            .cara(1).vertice(2).x = -0.550000011920929
            .cara(1).vertice(2).y = 0
            .cara(1).vertice(2).z = 0

            .cara(1).vertice(3).x = -0.0000000119209289106692
            .cara(1).vertice(3).y = +0.43
            .cara(1).vertice(3).z = 0.335

            '2
            .cara(2).numero_de_vertices = 3

            .cara(2).vertice(1).x = -0.0000000119209289106692
            .cara(2).vertice(1).y = -0.43
            .cara(2).vertice(1).z = -0.335

            .cara(2).vertice(2).x = -0.550000011920929
            .cara(2).vertice(2).y = 0
            .cara(2).vertice(2).z = 0

            .cara(2).vertice(3).x = -0.0000000119209289106692
            .cara(2).vertice(3).y = +0.43
            .cara(2).vertice(3).z = -0.335

            '3
            .cara(3).numero_de_vertices = 3

            .cara(3).vertice(1).x = -0.0000000119209289106692
            .cara(3).vertice(1).y = -0.43
            .cara(3).vertice(1).z = 0.335

            .cara(3).vertice(2).x = -0.550000011920929
            .cara(3).vertice(2).y = 0
            .cara(3).vertice(2).z = 0

            .cara(3).vertice(3).x = -0.0000000119209289106692
            .cara(3).vertice(3).y = -0.43
            .cara(3).vertice(3).z = -0.335

            '4
            .cara(4).numero_de_vertices = 3

            .cara(4).vertice(1).x = -0.550000011920929
            .cara(4).vertice(1).y = 0
            .cara(4).vertice(1).z = 0

            .cara(4).vertice(2).x = -0.0000000119209289106692
            .cara(4).vertice(2).y = -0.43
            .cara(4).vertice(2).z = 0.335

            .cara(4).vertice(3).x = -0.0000000119209289106692
            .cara(4).vertice(3).y = +0.43
            .cara(4).vertice(3).z = 0.335

            '5
            .cara(5).numero_de_vertices = 4

            ' Faces 5 to 10 form the outer body from x ≈ 0 to -0.635: top (5), z = +0.335 side
            ' (6), bottom (7), a sloping cut (8), back (9) and z = -0.335 side (10). No face
            ' closes the x ≈ 0 plane.
            .cara(5).vertice(1).x = -0.0000000119209289106692
            .cara(5).vertice(1).y = +0.43
            .cara(5).vertice(1).z = 0.335

            .cara(5).vertice(2).x = -0.635000011920929
            .cara(5).vertice(2).y = +0.43
            .cara(5).vertice(2).z = 0.335

            .cara(5).vertice(3).x = -0.635000011920929
            .cara(5).vertice(3).y = +0.43
            .cara(5).vertice(3).z = -0.335

            .cara(5).vertice(4).x = -0.0000000119209289106692
            .cara(5).vertice(4).y = +0.43
            .cara(5).vertice(4).z = -0.335

            '6
            .cara(6).numero_de_vertices = 5

            ' This side has five corners because the lower back corner is cut. The vertices run
            ' from the top back, along the top to the front, down the front, back along the bottom
            ' to x = -0.435, then up the cut to (-0.635, -0.23).
            .cara(6).vertice(1).x = -0.635000011920929
            .cara(6).vertice(1).y = +0.43
            .cara(6).vertice(1).z = 0.335

            .cara(6).vertice(2).x = -0.0000000119209289106692
            .cara(6).vertice(2).y = +0.43
            .cara(6).vertice(2).z = 0.335

            .cara(6).vertice(3).x = -0.0000000119209289106692
            .cara(6).vertice(3).y = -0.43
            .cara(6).vertice(3).z = 0.335

            .cara(6).vertice(4).x = -0.435000011920929
            .cara(6).vertice(4).y = -0.43
            .cara(6).vertice(4).z = 0.335

            .cara(6).vertice(5).x = -0.635000011920929
            .cara(6).vertice(5).y = -0.23
            .cara(6).vertice(5).z = 0.335

            '7
            .cara(7).numero_de_vertices = 4

            ' The bottom ends at x = -0.435 rather than -0.635, because the cut starts there.
            .cara(7).vertice(1).x = -0.435000011920929
            .cara(7).vertice(1).y = -0.43
            .cara(7).vertice(1).z = -0.335

            .cara(7).vertice(2).x = -0.435000011920929
            .cara(7).vertice(2).y = -0.43
            .cara(7).vertice(2).z = +0.335

            .cara(7).vertice(3).x = -0.0000000119209289106692
            .cara(7).vertice(3).y = -0.43
            .cara(7).vertice(3).z = +0.335

            .cara(7).vertice(4).x = -0.0000000119209289106692
            .cara(7).vertice(4).y = -0.43
            .cara(7).vertice(4).z = -0.335

            '8
            .cara(8).numero_de_vertices = 4

            ' The cut joins (-0.435, -0.43) to (-0.635, -0.23) across the full depth. It runs 0.2
            ' back for 0.2 up, so it slopes at 45 degrees.
            .cara(8).vertice(1).x = -0.435000011920929
            .cara(8).vertice(1).y = -0.43
            .cara(8).vertice(1).z = +0.335

            .cara(8).vertice(2).x = -0.435000011920929
            .cara(8).vertice(2).y = -0.43
            .cara(8).vertice(2).z = -0.335

            .cara(8).vertice(3).x = -0.635000011920929
            .cara(8).vertice(3).y = -0.23
            .cara(8).vertice(3).z = -0.335

            .cara(8).vertice(4).x = -0.635000011920929
            .cara(8).vertice(4).y = -0.23
            .cara(8).vertice(4).z = 0.335

            '9
            .cara(9).numero_de_vertices = 4

            ' The back panel is only 0.66 tall (y from -0.23 to +0.43), because the cut takes the
            ' lowest 0.2.
            .cara(9).vertice(1).x = -0.635000011920929
            .cara(9).vertice(1).y = -.23
            .cara(9).vertice(1).z = -.335

            .cara(9).vertice(2).x = -0.635000011920929
            .cara(9).vertice(2).y = +.43
            .cara(9).vertice(2).z = -.335

            .cara(9).vertice(3).x = -0.635000011920929
            .cara(9).vertice(3).y = +0.43
            .cara(9).vertice(3).z = +.335

            .cara(9).vertice(4).x = -0.635000011920929
            .cara(9).vertice(4).y = -0.23
            .cara(9).vertice(4).z = +.335

            '10
            .cara(10).numero_de_vertices = 5

            ' This is the mirror of face 6 on the z = -0.335 side, with the same five corners
            ' listed in reverse order.
            .cara(10).vertice(1).x = -0.635000011920929
            .cara(10).vertice(1).y = +0.43
            .cara(10).vertice(1).z = -0.335

            .cara(10).vertice(2).x = -0.635000011920929
            .cara(10).vertice(2).y = -0.23
            .cara(10).vertice(2).z = -0.335

            .cara(10).vertice(3).x = -0.435000011920929
            .cara(10).vertice(3).y = -0.43
            .cara(10).vertice(3).z = -0.335

            .cara(10).vertice(4).x = -0.0000000119209289106692
            .cara(10).vertice(4).y = -0.43
            .cara(10).vertice(4).z = -0.335

            .cara(10).vertice(5).x = -0.0000000119209289106692
            .cara(10).vertice(5).y = +0.43
            .cara(10).vertice(5).z = -0.335

        End With
    End Sub

    ''' <summary>
    ''' Builds the SH69 entry the same way as sh64: 136 max SPL, a 1000 power rating, and 116 scaled
    ''' by factorLibrasKg as the weight. Its outline has eleven faces spanning x from about 0 to
    ''' -0.43, y ±0.27 and z ±0.435, and this method also sets vertice_radiante.
    ''' </summary>
    Private Shared Sub sh69()


        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        speakerModel(numero_de_modelos_speaker) = New Model("SH69")
        With speakerModel(numero_de_modelos_speaker)
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(136)
            .setPesoKg(factorLibrasKg * (116))
            .setPowerRating(1000)
        End With


        Dim reader As New System.IO.StringReader(My.Resources.sh69)
        lee_txt_y_cargalo_a_modelo_caja_numero(reader, numero_de_modelos_speaker)
        reader.Close()
        ' The x values here share a tiny offset of about -3.58e-9, which differs from sh64's; copy
        ' it exactly on any new vertex.
        With speakerModel(numero_de_modelos_speaker).forma
            ' The radiating vertex sits at (-0.57, 0, 0). That is on the centre line but 0.14
            ' behind the back panel at x = -0.43, so it lies outside the drawn outline.
            .vertice_radiante.y = 0
            .vertice_radiante.x = -0.570000003576279
            .vertice_radiante.z = 0
            .numero_de_caras = 11

            '1
            .cara(1).numero_de_vertices = 3

            ' Faces 1 to 4 are triangles that meet at (-0.34, 0, 0). Each is built on one edge of
            ' the rectangle y ±0.27, z ±0.435 at x ≈ 0: top (1), z = +0.435 (2), bottom (3) and z
            ' = -0.435 (4).
            .cara(1).vertice(1).x = -0.00000000357627866209853
            .cara(1).vertice(1).y = +0.27
            .cara(1).vertice(1).z = +0.435

            .cara(1).vertice(2).x = -0.340000003576279
            .cara(1).vertice(2).y = 0
            .cara(1).vertice(2).z = 0

            .cara(1).vertice(3).x = -0.00000000357627866209853
            .cara(1).vertice(3).y = +0.27
            .cara(1).vertice(3).z = -0.435

            '2
            .cara(2).numero_de_vertices = 3

            .cara(2).vertice(1).x = -0.340000003576279
            .cara(2).vertice(1).y = 0
            .cara(2).vertice(1).z = 0

            .cara(2).vertice(2).x = -0.00000000357627866209853
            .cara(2).vertice(2).y = +0.27
            .cara(2).vertice(2).z = +0.435

            .cara(2).vertice(3).x = -0.00000000357627866209853
            .cara(2).vertice(3).y = -0.27
            .cara(2).vertice(3).z = +0.435

            '3
            .cara(3).numero_de_vertices = 3

            .cara(3).vertice(1).x = -0.00000000357627866209853
            .cara(3).vertice(1).y = -0.27
            .cara(3).vertice(1).z = -0.435

            .cara(3).vertice(2).x = -0.340000003576279
            .cara(3).vertice(2).y = 0
            .cara(3).vertice(2).z = 0

            .cara(3).vertice(3).x = -0.00000000357627866209853
            .cara(3).vertice(3).y = -0.27
            .cara(3).vertice(3).z = +0.435

            '4
            .cara(4).numero_de_vertices = 3

            .cara(4).vertice(1).x = -0.340000003576279
            .cara(4).vertice(1).y = 0
            .cara(4).vertice(1).z = 0

            .cara(4).vertice(2).x = -0.00000000357627866209853
            .cara(4).vertice(2).y = -0.27
            .cara(4).vertice(2).z = -0.435

            .cara(4).vertice(3).x = -0.00000000357627866209853
            .cara(4).vertice(3).y = +0.27
            .cara(4).vertice(3).z = -0.435

            '5
            .cara(5).numero_de_vertices = 4

            ' Faces 5 to 11 form the outer body: a top strip only 0.1 deep (5), six-cornered sides
            ' (6 and 10), a narrow back panel (7), two slopes (8 below, 11 above) and a bottom
            ' strip (9).
            .cara(5).vertice(1).x = -0.100000003576279
            .cara(5).vertice(1).y = +0.27
            .cara(5).vertice(1).z = +0.435

            .cara(5).vertice(2).x = -0.00000000357627866209853
            .cara(5).vertice(2).y = +0.27
            .cara(5).vertice(2).z = +0.435

            .cara(5).vertice(3).x = -0.00000000357627866209853
            .cara(5).vertice(3).y = +0.27
            .cara(5).vertice(3).z = -0.435

            .cara(5).vertice(4).x = -0.100000003576279
            .cara(5).vertice(4).y = +0.27
            .cara(5).vertice(4).z = -0.435

            '6
            .cara(6).numero_de_vertices = 6

            ' The side has six corners because both rear corners are cut. From the front top it
            ' runs to x = -0.1, slopes to (-0.43, +0.08), drops to (-0.43, -0.08), slopes to
            ' (-0.1, -0.27), then follows the bottom back to the front.
            .cara(6).vertice(1).x = -0.00000000357627866209853
            .cara(6).vertice(1).y = +0.27
            .cara(6).vertice(1).z = +0.435

            .cara(6).vertice(2).x = -0.100000003576279
            .cara(6).vertice(2).y = +0.27
            .cara(6).vertice(2).z = +0.435

            .cara(6).vertice(3).x = -0.430000003576279
            .cara(6).vertice(3).y = +0.08
            .cara(6).vertice(3).z = +0.435

            .cara(6).vertice(4).x = -0.430000003576279
            .cara(6).vertice(4).y = -0.08
            .cara(6).vertice(4).z = +0.435

            .cara(6).vertice(5).x = -0.100000003576279
            .cara(6).vertice(5).y = -0.27
            .cara(6).vertice(5).z = +0.435

            .cara(6).vertice(6).x = -0.00000000357627866209853
            .cara(6).vertice(6).y = -0.27
            .cara(6).vertice(6).z = +0.435

            '7
            .cara(7).numero_de_vertices = 4

            ' The back panel is 0.16 tall (y ±0.08) and spans the full 0.87 width in z.
            .cara(7).vertice(1).x = -0.430000003576279
            .cara(7).vertice(1).y = -0.08
            .cara(7).vertice(1).z = -0.435

            .cara(7).vertice(2).x = -0.430000003576279
            .cara(7).vertice(2).y = -0.08
            .cara(7).vertice(2).z = +0.435

            .cara(7).vertice(3).x = -0.430000003576279
            .cara(7).vertice(3).y = +0.08
            .cara(7).vertice(3).z = +0.435

            .cara(7).vertice(4).x = -0.430000003576279
            .cara(7).vertice(4).y = +0.08
            .cara(7).vertice(4).z = -0.435

            '8
            .cara(8).numero_de_vertices = 4

            ' The lower slope runs from (-0.43, -0.08) to (-0.1, -0.27), which is 0.33 along x for
            ' a change of 0.19 in y.
            .cara(8).vertice(1).x = -0.430000003576279
            .cara(8).vertice(1).y = -0.08
            .cara(8).vertice(1).z = +0.435

            .cara(8).vertice(2).x = -0.430000003576279
            .cara(8).vertice(2).y = -0.08
            .cara(8).vertice(2).z = -0.435

            .cara(8).vertice(3).x = -0.100000003576279
            .cara(8).vertice(3).y = -0.27
            .cara(8).vertice(3).z = -0.435

            .cara(8).vertice(4).x = -0.100000003576279
            .cara(8).vertice(4).y = -0.27
            .cara(8).vertice(4).z = +0.435

            '9
            .cara(9).numero_de_vertices = 4

            ' This bottom strip is the mirror of face 5, also 0.1 deep.
            .cara(9).vertice(1).x = -0.100000003576279
            .cara(9).vertice(1).y = -0.27
            .cara(9).vertice(1).z = -0.435

            .cara(9).vertice(2).x = -0.00000000357627866209853
            .cara(9).vertice(2).y = -0.27
            .cara(9).vertice(2).z = -0.435

            .cara(9).vertice(3).x = -0.00000000357627866209853
            .cara(9).vertice(3).y = -0.27
            .cara(9).vertice(3).z = +0.435

            .cara(9).vertice(4).x = -0.100000003576279
            .cara(9).vertice(4).y = -0.27
            .cara(9).vertice(4).z = +0.435

            '10
            .cara(10).numero_de_vertices = 6

            ' This is the mirror of face 6 on the z = -0.435 side, with the same six corners
            ' listed in reverse order.
            .cara(10).vertice(1).x = -0.00000000357627866209853
            .cara(10).vertice(1).y = -0.27
            .cara(10).vertice(1).z = -0.435

            .cara(10).vertice(2).x = -0.100000003576279
            .cara(10).vertice(2).y = -0.27
            .cara(10).vertice(2).z = -0.435

            .cara(10).vertice(3).x = -0.430000003576279
            .cara(10).vertice(3).y = -0.08
            .cara(10).vertice(3).z = -0.435

            .cara(10).vertice(4).x = -0.430000003576279
            .cara(10).vertice(4).y = +0.08
            .cara(10).vertice(4).z = -0.435

            .cara(10).vertice(5).x = -0.100000003576279
            .cara(10).vertice(5).y = +0.27
            .cara(10).vertice(5).z = -0.435

            .cara(10).vertice(6).x = -0.00000000357627866209853
            .cara(10).vertice(6).y = +0.27
            .cara(10).vertice(6).z = -0.435

            '11
            .cara(11).numero_de_vertices = 4

            ' The upper slope reflects face 8 across y = 0, running from (-0.43, +0.08) to (-0.1,
            ' +0.27). Changing either slope means changing the other and both six-cornered sides,
            ' since they repeat these corners.
            .cara(11).vertice(1).x = -0.430000003576279
            .cara(11).vertice(1).y = +0.08
            .cara(11).vertice(1).z = +0.435

            .cara(11).vertice(2).x = -0.100000003576279
            .cara(11).vertice(2).y = +0.27
            .cara(11).vertice(2).z = +0.435

            .cara(11).vertice(3).x = -0.100000003576279
            .cara(11).vertice(3).y = +0.27
            .cara(11).vertice(3).z = -0.435

            .cara(11).vertice(4).x = -0.430000003576279
            .cara(11).vertice(4).y = +0.08
            .cara(11).vertice(4).z = -0.435
        End With
    End Sub

#End Region


End Class
