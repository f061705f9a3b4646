' Registers four loudspeaker models in the shared speakerModel table, one per private shared Sub.
' Each Sub raises the shared counter numero_de_modelos_speaker, stores a new Model at that index
' and copies the same index into numeroDeListaEnDirect, so among these four the Sub that runs
' first takes the lowest slot. It then sets weight and power figures, passes a StringReader over
' an embedded text resource and the index to a loading routine, and closes the reader. Last, it
' fills .forma by hand with numero_de_caras polygons, each holding numero_de_vertices points given
' as x, y and z. Calling a Sub twice adds a second, separate entry, because nothing here checks
' whether the name is already registered.
Partial Public Class Models

    ''' <summary>
    ''' Builds the SH95HO entry as a box spanning x from -0.381 to 0, y from -0.3048 to 0.3048 and z
    ''' from -0.18415 to 0.18415. The edge at x = -0.381, z = +0.18415 is cut away by a sloped face.
    ''' This is the only one of the four Subs that sets no maximum SPL.
    ''' </summary>
    Private Shared Sub sh95HO()
        ' The counter is raised before it is used as an index, so after this line it names the
        ' slot about to be filled. speakerModel must already be large enough for that index,
        ' because no bound is checked here.
        numero_de_modelos_speaker += 1

        ' New Model receives only the display name, and the slot is overwritten without a check on
        ' what it held before.
        speakerModel(numero_de_modelos_speaker) = New Model("SH95HO")
        With speakerModel(numero_de_modelos_speaker)
            ' The model keeps its own table index, equal to numero_de_modelos_speaker at this
            ' moment.
            .numeroDeListaEnDirect = numero_de_modelos_speaker

            ' The figure 58 is scaled by factorLibrasKg before it goes to setPesoKg. The other
            ' Subs pass 215, 215 and 100.0# through the same factor.
            .setPesoKg(factorLibrasKg * 58)
            .setPowerRating(600)
            ' Wrapping the resource string in a StringReader lets the loader consume it line by
            ' line like a text file.
            Dim speakerModelStream As New System.IO.StringReader(My.Resources.sh95ho)
            ' The loader is given the reader and the slot index rather than the Model, so it is
            ' called only after speakerModel holds the new object at that index. SH95HO, XD96 and
            ' TH115 MINI use this VERSION2_SPL loader, while SH96 uses the other one.
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(speakerModelStream, numero_de_modelos_speaker)
            ' The reader is needed only by the loader, so it is closed as soon as the loader
            ' returns.
            speakerModelStream.Close()

            With .forma
                ' The count must equal the highest face index filled below, here 7. Every face in
                ' this file sets numero_de_vertices to exactly the number of vertex slots it then
                ' fills, so changing a polygon means changing both.
                .numero_de_caras = 7

                'Cara 1
                .cara(1).numero_de_vertices = 4
                ' Face 1 lies in the plane z = -0.18415 and covers the full x and y range, with
                ' its corners listed in order around the rectangle.
                .cara(1).vertice(1).x = -0.381000012159348
                .cara(1).vertice(1).y = -0.304800003767014
                .cara(1).vertice(1).z = -0.184149995446205

                .cara(1).vertice(2).x = 0
                .cara(1).vertice(2).y = -0.304800003767014
                .cara(1).vertice(2).z = -0.184149995446205

                .cara(1).vertice(3).x = 0
                .cara(1).vertice(3).y = 0.304800003767014
                .cara(1).vertice(3).z = -0.184149995446205

                .cara(1).vertice(4).x = -0.381000012159348
                .cara(1).vertice(4).y = 0.304800003767014
                .cara(1).vertice(4).z = -0.184149995446205
                'Front Baffle
                'Cara 2
                .cara(2).numero_de_vertices = 5
                ' Face 2 lies in the plane y = -0.3048, and its five corners trace the side
                ' outline. The cut runs from (x -0.381, z 0.040132) to (x -0.127, z 0.18415), so
                ' it spans 0.254 in x and about 0.144 in z.
                .cara(2).vertice(1).x = 0
                .cara(2).vertice(1).y = -0.304800003767014
                .cara(2).vertice(1).z = -0.184149995446205

                .cara(2).vertice(2).x = -0.381000012159348
                .cara(2).vertice(2).y = -0.304800003767014
                .cara(2).vertice(2).z = -0.184149995446205

                .cara(2).vertice(3).x = -0.381000012159348
                .cara(2).vertice(3).y = -0.304800003767014
                .cara(2).vertice(3).z = +0.040132001042366

                .cara(2).vertice(4).x = -0.127000004053116
                .cara(2).vertice(4).y = -0.304800003767014
                .cara(2).vertice(4).z = +0.184149995446205

                .cara(2).vertice(5).x = 0
                .cara(2).vertice(5).y = -0.304800003767014
                .cara(2).vertice(5).z = +0.184149995446205
                'cara 3
                .cara(3).numero_de_vertices = 4
                ' Face 3 is the plane x = 0 and covers the full 0.6096 by 0.3683 rectangle in y
                ' and z.
                .cara(3).vertice(1).x = 0
                .cara(3).vertice(1).y = -0.304800003767014
                .cara(3).vertice(1).z = +0.184149995446205

                .cara(3).vertice(2).x = 0
                .cara(3).vertice(2).y = 0.304800003767014
                .cara(3).vertice(2).z = 0.184149995446205

                .cara(3).vertice(3).x = 0
                .cara(3).vertice(3).y = 0.304800003767014
                .cara(3).vertice(3).z = -0.184149995446205

                .cara(3).vertice(4).x = 0
                .cara(3).vertice(4).y = -0.304800003767014
                .cara(3).vertice(4).z = -0.184149995446205

                ' Face 4 is what remains of the plane z = +0.18415 after the cut, only 0.127 deep
                ' in x (from -0.127 to 0).
                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = 0
                .cara(4).vertice(1).y = 0.304800003767014
                .cara(4).vertice(1).z = 0.184149995446205

                .cara(4).vertice(2).x = 0
                .cara(4).vertice(2).y = -0.304800003767014
                .cara(4).vertice(2).z = 0.184149995446205

                .cara(4).vertice(3).x = -0.127000004053116
                .cara(4).vertice(3).y = -0.304800003767014
                .cara(4).vertice(3).z = 0.184149995446205

                .cara(4).vertice(4).x = -0.127000004053116
                .cara(4).vertice(4).y = 0.304800003767014
                .cara(4).vertice(4).z = 0.184149995446205

                ' Face 5 mirrors face 2 at y = +0.3048, using the same five x and z positions in a
                ' different order.
                .cara(5).numero_de_vertices = 5
                .cara(5).vertice(1).x = -0.127000004053116
                .cara(5).vertice(1).y = 0.304800003767014
                .cara(5).vertice(1).z = 0.184149995446205

                .cara(5).vertice(2).x = -0.381000012159348
                .cara(5).vertice(2).y = 0.304800003767014
                .cara(5).vertice(2).z = +0.040132001042366

                .cara(5).vertice(3).x = -0.381000012159348
                .cara(5).vertice(3).y = 0.304800003767014
                .cara(5).vertice(3).z = -0.184149995446205

                .cara(5).vertice(4).x = 0
                .cara(5).vertice(4).y = 0.304800003767014
                .cara(5).vertice(4).z = -0.184149995446205

                .cara(5).vertice(5).x = 0
                .cara(5).vertice(5).y = 0.304800003767014
                .cara(5).vertice(5).z = 0.184149995446205

                ' Face 6 is the sloped face itself. It joins the line x = -0.381, z = 0.040132 to
                ' the line x = -0.127, z = 0.18415 across the full width in y.
                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = -0.381000012159348
                .cara(6).vertice(1).y = 0.304800003767014
                .cara(6).vertice(1).z = +0.040132001042366

                .cara(6).vertice(2).x = -0.127000004053116
                .cara(6).vertice(2).y = 0.304800003767014
                .cara(6).vertice(2).z = 0.184149995446205

                .cara(6).vertice(3).x = -0.127000004053116
                .cara(6).vertice(3).y = -0.304800003767014
                .cara(6).vertice(3).z = 0.184149995446205

                .cara(6).vertice(4).x = -0.381000012159348
                .cara(6).vertice(4).y = -0.304800003767014
                .cara(6).vertice(4).z = +0.040132001042366

                ' Face 7 closes the box at x = -0.381, but only up to z = 0.040132, where face 6
                ' takes over.
                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.381000012159348
                .cara(7).vertice(1).y = 0.304800003767014
                .cara(7).vertice(1).z = +0.040132001042366

                .cara(7).vertice(2).x = -0.381000012159348
                .cara(7).vertice(2).y = -0.304800003767014
                .cara(7).vertice(2).z = +0.040132001042366

                .cara(7).vertice(3).x = -0.381000012159348
                .cara(7).vertice(3).y = -0.304800003767014
                .cara(7).vertice(3).z = -0.184149995446205

                .cara(7).vertice(4).x = -0.381000012159348
                .cara(7).vertice(4).y = 0.304800003767014
                .cara(7).vertice(4).z = -0.184149995446205

            End With
        End With

    End Sub
    ''' <summary>
    ''' Builds the SH96 entry. Its outline is a box from x = -0.64 to nearly 0, with half-widths of
    ''' 0.5725 in y and 0.3375 in z, plus four triangles meeting at (-0.45, 0, 0). Its maximum SPL,
    ''' weight figure, power rating and every coordinate match XD96; the two differ only in name,
    ''' resource and loader.
    ''' </summary>
    Private Shared Sub sh96()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH96")
        With speakerModel(numero_de_modelos_speaker)
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            ' The value 142 is passed unchanged, and SH96, XD96 and TH115 MINI all use this same
            ' figure.
            .setMaxSpl(142)
            .setPesoKg(factorLibrasKg * 215)
            ' The rating is 1400 here, against 600 for SH95HO and 1000 for TH115 MINI.
            .setPowerRating(1400)


            ' The resource name and the model name are paired by hand in each Sub, and nothing
            ' checks them against each other.
            Dim speakerModelStream As New System.IO.StringReader(My.Resources.sh96)
            ' SH96 is the only model in this file read with lee_txt_y_cargalo_a_modelo_caja_numero
            ' instead of the VERSION2_SPL variant.
            lee_txt_y_cargalo_a_modelo_caja_numero(speakerModelStream, numero_de_modelos_speaker)
            speakerModelStream.Close()
            With .forma


                .numero_de_caras = 9
                ' vertice_radiante sits on the x axis at -0.8084, which is 0.1684 beyond the back
                ' wall at x = -0.64 and so outside the outline. SH95HO and TH115 MINI do not set
                ' it in this file.
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.808399996757507
                .vertice_radiante.z = 0


                .cara(1).numero_de_vertices = 3
                ' Faces 1 to 4 are triangles that share the apex (-0.45, 0, 0). Their bases are
                ' the four edges of the end near x = 0 (top, y = -0.5725, y = +0.5725 and bottom),
                ' so together they form a pyramid reaching 0.45 into the box.
                .cara(1).vertice(1).x = 0.0000000119209289661804
                .cara(1).vertice(1).y = -0.5725
                .cara(1).vertice(1).z = +0.3375

                .cara(1).vertice(2).x = -0.449999988079071
                .cara(1).vertice(2).y = 0
                .cara(1).vertice(2).z = 0

                .cara(1).vertice(3).x = 0.0000000119209289661804
                .cara(1).vertice(3).y = +0.5725
                .cara(1).vertice(3).z = +0.3375


                .cara(2).numero_de_vertices = 3
                .cara(2).vertice(1).x = -0.449999988079071
                .cara(2).vertice(1).y = 0
                .cara(2).vertice(1).z = 0

                .cara(2).vertice(2).x = 0.0000000119209289661804
                .cara(2).vertice(2).y = -0.5725
                .cara(2).vertice(2).z = +0.3375

                .cara(2).vertice(3).x = 0.0000000119209289661804
                .cara(2).vertice(3).y = -0.5725
                .cara(2).vertice(3).z = -0.3375


                .cara(3).numero_de_vertices = 3
                .cara(3).vertice(1).x = -0.449999988079071
                .cara(3).vertice(1).y = 0
                .cara(3).vertice(1).z = 0

                .cara(3).vertice(2).x = 0.0000000119209289661804
                .cara(3).vertice(2).y = 0.5725
                .cara(3).vertice(2).z = -0.3375

                .cara(3).vertice(3).x = 0.0000000119209289661804
                .cara(3).vertice(3).y = 0.5725
                .cara(3).vertice(3).z = +0.3375

                .cara(4).numero_de_vertices = 3
                .cara(4).vertice(1).x = 0.0000000119209289661804
                .cara(4).vertice(1).y = 0.5725
                .cara(4).vertice(1).z = -0.3375

                .cara(4).vertice(2).x = -0.449999988079071
                .cara(4).vertice(2).y = 0
                .cara(4).vertice(2).z = 0

                .cara(4).vertice(3).x = 0.0000000119209289661804
                .cara(4).vertice(3).y = -0.5725
                .cara(4).vertice(3).z = -0.3375



                ' Faces 5 to 9 are the box walls: 5 at y = -0.5725, 6 at z = +0.3375, 7 at x =
                ' -0.64, 8 at y = +0.5725 and 9 at z = -0.3375. No wall is placed near x = 0,
                ' where the pyramid bases lie.
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = 0.0000000119209289661804
                .cara(5).vertice(1).y = -0.5725
                .cara(5).vertice(1).z = +0.3375

                .cara(5).vertice(2).x = -0.639999988079071
                .cara(5).vertice(2).y = -0.5725
                .cara(5).vertice(2).z = +0.3375

                .cara(5).vertice(3).x = -0.639999988079071
                .cara(5).vertice(3).y = -0.5725
                .cara(5).vertice(3).z = -0.3375

                .cara(5).vertice(4).x = 0.0000000119209289661804
                .cara(5).vertice(4).y = -0.5725
                .cara(5).vertice(4).z = -0.3375

                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = -0.639999988079071
                .cara(6).vertice(1).y = -0.5725
                .cara(6).vertice(1).z = +0.3375

                .cara(6).vertice(2).x = 0.0000000119209289661804
                .cara(6).vertice(2).y = -0.5725
                .cara(6).vertice(2).z = +0.3375

                .cara(6).vertice(3).x = 0.0000000119209289661804
                .cara(6).vertice(3).y = 0.5725
                .cara(6).vertice(3).z = +0.3375

                .cara(6).vertice(4).x = -0.639999988079071
                .cara(6).vertice(4).y = 0.5725
                .cara(6).vertice(4).z = +0.3375

                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.639999988079071
                .cara(7).vertice(1).y = 0.5725
                .cara(7).vertice(1).z = +0.3375

                .cara(7).vertice(2).x = -0.639999988079071
                .cara(7).vertice(2).y = 0.5725
                .cara(7).vertice(2).z = -0.3375

                .cara(7).vertice(3).x = -0.639999988079071
                .cara(7).vertice(3).y = -0.5725
                .cara(7).vertice(3).z = -0.3375

                .cara(7).vertice(4).x = -0.639999988079071
                .cara(7).vertice(4).y = -0.5725
                .cara(7).vertice(4).z = +0.3375

                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.639999988079071
                .cara(8).vertice(1).y = 0.5725
                .cara(8).vertice(1).z = -0.3375

                .cara(8).vertice(2).x = -0.639999988079071
                .cara(8).vertice(2).y = 0.5725
                .cara(8).vertice(2).z = +0.3375

                .cara(8).vertice(3).x = 0.0000000119209289661804
                .cara(8).vertice(3).y = 0.5725
                .cara(8).vertice(3).z = +0.3375

                .cara(8).vertice(4).x = 0.0000000119209289661804
                .cara(8).vertice(4).y = 0.5725
                .cara(8).vertice(4).z = -0.3375


                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = -0.639999988079071
                .cara(9).vertice(1).y = -0.5725
                .cara(9).vertice(1).z = -0.3375

                .cara(9).vertice(2).x = -0.639999988079071
                .cara(9).vertice(2).y = 0.5725
                .cara(9).vertice(2).z = -0.3375

                .cara(9).vertice(3).x = 0.0000000119209289661804
                .cara(9).vertice(3).y = 0.5725
                .cara(9).vertice(3).z = -0.3375

                .cara(9).vertice(4).x = 0.0000000119209289661804
                .cara(9).vertice(4).y = -0.5725
                .cara(9).vertice(4).z = -0.3375


            End With
        End With

    End Sub
    ''' <summary>
    ''' Builds XD96 with the same figures and shape as SH96, but reads My.Resources.xd96 through the
    ''' VERSION2_SPL loader. If the two shapes are meant to stay identical, any geometry edit here
    ''' has to be repeated in sh96.
    ''' </summary>
    Private Shared Sub xd96()

        numero_de_modelos_speaker += 1

        speakerModel(numero_de_modelos_speaker) = New Model("XD96")
        With speakerModel(numero_de_modelos_speaker)
            .numeroDeListaEnDirect = numero_de_modelos_speaker

            .setMaxSpl(142)
            .setPesoKg(factorLibrasKg * 215)
            .setPowerRating(1400)
            Dim speakerModelStream As New System.IO.StringReader(My.Resources.xd96)
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(speakerModelStream, numero_de_modelos_speaker)
            speakerModelStream.Close()

            With .forma


                .numero_de_caras = 9
                .vertice_radiante.y = 0
                ' This is the same point as in SH96: on the axis at -0.8084, behind the back wall
                ' at -0.64.
                .vertice_radiante.x = -0.808399996757507
                .vertice_radiante.z = 0


                .cara(1).numero_de_vertices = 3
                ' These pyramid triangles are identical to SH96 faces 1 to 4, with the apex at
                ' (-0.45, 0, 0).
                .cara(1).vertice(1).x = 0.0000000119209289661804
                .cara(1).vertice(1).y = -0.5725
                .cara(1).vertice(1).z = +0.3375

                .cara(1).vertice(2).x = -0.449999988079071
                .cara(1).vertice(2).y = 0
                .cara(1).vertice(2).z = 0

                .cara(1).vertice(3).x = 0.0000000119209289661804
                .cara(1).vertice(3).y = +0.5725
                .cara(1).vertice(3).z = +0.3375


                .cara(2).numero_de_vertices = 3
                .cara(2).vertice(1).x = -0.449999988079071
                .cara(2).vertice(1).y = 0
                .cara(2).vertice(1).z = 0

                .cara(2).vertice(2).x = 0.0000000119209289661804
                .cara(2).vertice(2).y = -0.5725
                .cara(2).vertice(2).z = +0.3375

                .cara(2).vertice(3).x = 0.0000000119209289661804
                .cara(2).vertice(3).y = -0.5725
                .cara(2).vertice(3).z = -0.3375


                .cara(3).numero_de_vertices = 3
                .cara(3).vertice(1).x = -0.449999988079071
                .cara(3).vertice(1).y = 0
                .cara(3).vertice(1).z = 0

                .cara(3).vertice(2).x = 0.0000000119209289661804
                .cara(3).vertice(2).y = 0.5725
                .cara(3).vertice(2).z = -0.3375

                .cara(3).vertice(3).x = 0.0000000119209289661804
                .cara(3).vertice(3).y = 0.5725
                .cara(3).vertice(3).z = +0.3375

                .cara(4).numero_de_vertices = 3
                .cara(4).vertice(1).x = 0.0000000119209289661804
                .cara(4).vertice(1).y = 0.5725
                .cara(4).vertice(1).z = -0.3375

                .cara(4).vertice(2).x = -0.449999988079071
                .cara(4).vertice(2).y = 0
                .cara(4).vertice(2).z = 0

                .cara(4).vertice(3).x = 0.0000000119209289661804
                .cara(4).vertice(3).y = -0.5725
                .cara(4).vertice(3).z = -0.3375



                ' These box walls are identical to SH96 faces 5 to 9 and span x from -0.64 to
                ' nearly 0.
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = 0.0000000119209289661804
                .cara(5).vertice(1).y = -0.5725
                .cara(5).vertice(1).z = +0.3375

                .cara(5).vertice(2).x = -0.639999988079071
                .cara(5).vertice(2).y = -0.5725
                .cara(5).vertice(2).z = +0.3375

                .cara(5).vertice(3).x = -0.639999988079071
                .cara(5).vertice(3).y = -0.5725
                .cara(5).vertice(3).z = -0.3375

                .cara(5).vertice(4).x = 0.0000000119209289661804
                .cara(5).vertice(4).y = -0.5725
                .cara(5).vertice(4).z = -0.3375

                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = -0.639999988079071
                .cara(6).vertice(1).y = -0.5725
                .cara(6).vertice(1).z = +0.3375

                .cara(6).vertice(2).x = 0.0000000119209289661804
                .cara(6).vertice(2).y = -0.5725
                .cara(6).vertice(2).z = +0.3375

                .cara(6).vertice(3).x = 0.0000000119209289661804
                .cara(6).vertice(3).y = 0.5725
                .cara(6).vertice(3).z = +0.3375

                .cara(6).vertice(4).x = -0.639999988079071
                .cara(6).vertice(4).y = 0.5725
                .cara(6).vertice(4).z = +0.3375

                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.639999988079071
                .cara(7).vertice(1).y = 0.5725
                .cara(7).vertice(1).z = +0.3375

                .cara(7).vertice(2).x = -0.639999988079071
                .cara(7).vertice(2).y = 0.5725
                .cara(7).vertice(2).z = -0.3375

                .cara(7).vertice(3).x = -0.639999988079071
                .cara(7).vertice(3).y = -0.5725
                .cara(7).vertice(3).z = -0.3375

                .cara(7).vertice(4).x = -0.639999988079071
                .cara(7).vertice(4).y = -0.5725
                .cara(7).vertice(4).z = +0.3375

                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.639999988079071
                .cara(8).vertice(1).y = 0.5725
                .cara(8).vertice(1).z = -0.3375

                .cara(8).vertice(2).x = -0.639999988079071
                .cara(8).vertice(2).y = 0.5725
                .cara(8).vertice(2).z = +0.3375

                .cara(8).vertice(3).x = 0.0000000119209289661804
                .cara(8).vertice(3).y = 0.5725
                .cara(8).vertice(3).z = +0.3375

                .cara(8).vertice(4).x = 0.0000000119209289661804
                .cara(8).vertice(4).y = 0.5725
                .cara(8).vertice(4).z = -0.3375


                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = -0.639999988079071
                .cara(9).vertice(1).y = -0.5725
                .cara(9).vertice(1).z = -0.3375

                .cara(9).vertice(2).x = -0.639999988079071
                .cara(9).vertice(2).y = 0.5725
                .cara(9).vertice(2).z = -0.3375

                .cara(9).vertice(3).x = 0.0000000119209289661804
                .cara(9).vertice(3).y = 0.5725
                .cara(9).vertice(3).z = -0.3375

                .cara(9).vertice(4).x = 0.0000000119209289661804
                .cara(9).vertice(4).y = -0.5725
                .cara(9).vertice(4).z = -0.3375

            End With
        End With

    End Sub
    ''' <summary>
    ''' Builds TH115 MINI. Unlike the other three shapes, it is laid out in positive coordinates: x
    ''' from 0 to 0.5207, y from 0 to 0.3683 and z from 0 to 0.6731. Two calls on .forma follow its
    ''' last face.
    ''' </summary>
    Private Shared Sub th115mini()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("TH115 MINI")
        With speakerModel(numero_de_modelos_speaker)
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(142)
            ' 100.0# is a Double literal, and the product goes to setPesoKg in the same way as the
            ' integer figures in the other Subs.
            .setPesoKg(factorLibrasKg * 100.0#)
            .setPowerRating(1000)

            ' The resource here is THmini115, whose name is ordered differently from the model
            ' name, so searches for this model's data need this exact string.
            Dim speakerModelStream As New System.IO.StringReader(My.Resources.THmini115)
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(speakerModelStream, numero_de_modelos_speaker)
            speakerModelStream.Close()
            ' This is the only model in this file that calls setTipoRadiador, and it does so with
            ' 1 after its resource has been loaded.
            .setTipoRadiador(1)

            With .forma

                ' There are twelve faces: six for the outer box with its split side at x = 0, five
                ' for a thin inset tube (faces 7 to 11), and one framed face around that tube's
                ' opening.
                .numero_de_caras = 12


                .cara(1).numero_de_vertices = 4
                ' Face 1 is the plane z = 0, a 0.5207 by 0.3683 rectangle.
                .cara(1).vertice(1).x = 0.5207
                .cara(1).vertice(1).y = 0
                .cara(1).vertice(1).z = 0

                .cara(1).vertice(2).x = 0.5207
                .cara(1).vertice(2).y = +0.3683
                .cara(1).vertice(2).z = 0


                .cara(1).vertice(3).x = 0
                .cara(1).vertice(3).y = +0.3683
                .cara(1).vertice(3).z = 0


                .cara(1).vertice(4).x = 0
                .cara(1).vertice(4).y = 0
                .cara(1).vertice(4).z = 0
                'Front Baffle
                .cara(2).numero_de_vertices = 4
                ' 0.0254 * 26.5 evaluates to 0.6731, so face 2 is the opposite rectangle at z =
                ' 0.6731. The expression is repeated wherever that plane is used, including faces
                ' 3 to 6, so changing the depth means changing every copy.
                .cara(2).vertice(1).x = 0.5207
                .cara(2).vertice(1).y = +0.3683
                .cara(2).vertice(1).z = +0.0254 * 26.5

                .cara(2).vertice(2).x = 0.5207
                .cara(2).vertice(2).y = 0
                .cara(2).vertice(2).z = +0.0254 * 26.5

                .cara(2).vertice(3).x = 0
                .cara(2).vertice(3).y = 0
                .cara(2).vertice(3).z = +0.0254 * 26.5

                .cara(2).vertice(4).x = 0
                .cara(2).vertice(4).y = +0.3683
                .cara(2).vertice(4).z = +0.0254 * 26.5

                .cara(3).numero_de_vertices = 4
                ' Face 3 closes the box at x = 0.5207 over the full y and z range.
                .cara(3).vertice(1).x = 0.5207
                .cara(3).vertice(1).y = +0.3683
                .cara(3).vertice(1).z = 0


                .cara(3).vertice(2).x = 0.5207
                .cara(3).vertice(2).y = 0
                .cara(3).vertice(2).z = 0

                .cara(3).vertice(3).x = 0.5207
                .cara(3).vertice(3).y = 0

                .cara(3).vertice(3).z = +0.0254 * 26.5

                .cara(3).vertice(4).x = 0.5207
                .cara(3).vertice(4).y = +0.3683
                .cara(3).vertice(4).z = +0.0254 * 26.5

                .cara(4).numero_de_vertices = 5
                ' Face 4 lies at y = 0.3683 and has a fifth corner at (0, 0.3683, 0.397764). That
                ' is where the x = 0 side is split between faces 12 and 5.
                .cara(4).vertice(1).x = 0
                .cara(4).vertice(1).y = +0.3683
                .cara(4).vertice(1).z = 0


                .cara(4).vertice(2).x = 0.5207
                .cara(4).vertice(2).y = 0.3683
                .cara(4).vertice(2).z = 0

                .cara(4).vertice(3).x = 0.5207
                .cara(4).vertice(3).y = +0.3683
                .cara(4).vertice(3).z = +0.0254 * 26.5

                .cara(4).vertice(4).x = 0

                .cara(4).vertice(4).y = +0.3683
                .cara(4).vertice(4).z = +0.0254 * 26.5

                .cara(4).vertice(5).x = 0
                .cara(4).vertice(5).y = +0.3683
                .cara(4).vertice(5).z = 0.397764

                .cara(5).numero_de_vertices = 4
                ' Face 5 is the upper part of the x = 0 plane, with z from 0.397764 to 0.6731. The
                ' lower part, with z from 0 to 0.397764, is face 12.
                .cara(5).vertice(1).x = 0
                .cara(5).vertice(1).y = 0
                .cara(5).vertice(1).z = +0.0254 * 26.5

                .cara(5).vertice(2).x = 0
                .cara(5).vertice(2).y = 0
                .cara(5).vertice(2).z = 0.397764

                .cara(5).vertice(3).x = 0
                .cara(5).vertice(3).y = +0.3683
                .cara(5).vertice(3).z = 0.397764

                .cara(5).vertice(4).x = 0
                .cara(5).vertice(4).y = +0.3683
                .cara(5).vertice(4).z = +0.0254 * 26.5


                .cara(6).numero_de_vertices = 5
                ' Face 6 mirrors face 4 at y = 0, again with the extra corner at z = 0.397764 on
                ' the x = 0 edge.
                .cara(6).vertice(1).x = +0.5207
                .cara(6).vertice(1).y = 0
                .cara(6).vertice(1).z = 0

                .cara(6).vertice(2).x = 0
                .cara(6).vertice(2).y = 0
                .cara(6).vertice(2).z = 0

                .cara(6).vertice(3).x = 0
                .cara(6).vertice(3).y = 0
                .cara(6).vertice(3).z = 0.397764

                .cara(6).vertice(4).x = 0
                .cara(6).vertice(4).y = 0
                .cara(6).vertice(4).z = 0.0254 * 26.5

                .cara(6).vertice(5).x = 0.5207
                .cara(6).vertice(5).y = 0
                .cara(6).vertice(5).z = +0.0254 * 26.5
                'chimenea
                .cara(7).numero_de_vertices = 4
                ' Faces 7 to 11 form a tube 0.0127 deep in x, inset by 0.0126774039039869 from
                ' each edge of the lower x = 0 region. In y, 0.0126774 + 0.3556226 = 0.3683, and
                ' in z, 0.0126774 + 0.3850866 = 0.397764. Face 7 is its inner end at x = 0.0127.
                .cara(7).vertice(1).x = 0.0127
                .cara(7).vertice(1).y = 0.0126774039039869
                .cara(7).vertice(1).z = 0.385086596096013


                .cara(7).vertice(2).x = 0.0127
                .cara(7).vertice(2).y = 0.0126774039039869
                .cara(7).vertice(2).z = 0.0126774039039869

                .cara(7).vertice(3).x = 0.0127
                .cara(7).vertice(3).y = 0.355622596096013
                .cara(7).vertice(3).z = 0.0126774039039869


                .cara(7).vertice(4).x = 0.0127
                .cara(7).vertice(4).y = 0.355622596096013
                .cara(7).vertice(4).z = 0.385086596096013

                .cara(8).numero_de_vertices = 4
                ' Faces 8 to 11 are the tube walls at y = 0.0126774, z = 0.0126774, y = 0.3556226
                ' and z = 0.3850866, each running from x = 0 to x = 0.0127.
                .cara(8).vertice(1).x = 0
                .cara(8).vertice(1).y = 0.0126774039039869
                .cara(8).vertice(1).z = 0.385086596096013


                .cara(8).vertice(2).x = 0
                .cara(8).vertice(2).y = 0.0126774039039869
                .cara(8).vertice(2).z = 0.0126774039039869

                .cara(8).vertice(3).x = 0.0127
                .cara(8).vertice(3).y = 0.0126774039039869
                .cara(8).vertice(3).z = 0.0126774039039869


                .cara(8).vertice(4).x = 0.0127
                .cara(8).vertice(4).y = 0.0126774039039869
                .cara(8).vertice(4).z = 0.385086596096013


                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = 0
                .cara(9).vertice(1).y = 0.0126774039039869
                .cara(9).vertice(1).z = 0.0126774039039869


                .cara(9).vertice(2).x = 0
                .cara(9).vertice(2).y = 0.355622596096013
                .cara(9).vertice(2).z = 0.0126774039039869

                .cara(9).vertice(3).x = 0.0127
                .cara(9).vertice(3).y = 0.355622596096013
                .cara(9).vertice(3).z = 0.0126774039039869

                .cara(9).vertice(4).x = 0.0127
                .cara(9).vertice(4).y = 0.0126774039039869
                .cara(9).vertice(4).z = 0.0126774039039869


                .cara(10).numero_de_vertices = 4
                .cara(10).vertice(1).x = 0
                .cara(10).vertice(1).y = 0.355622596096013
                .cara(10).vertice(1).z = 0.0126774039039869


                .cara(10).vertice(2).x = 0
                .cara(10).vertice(2).y = 0.355622596096013
                .cara(10).vertice(2).z = 0.385086596096013


                .cara(10).vertice(3).x = 0.0127
                .cara(10).vertice(3).y = 0.355622596096013
                .cara(10).vertice(3).z = 0.385086596096013

                .cara(10).vertice(4).x = 0.0127
                .cara(10).vertice(4).y = 0.355622596096013
                .cara(10).vertice(4).z = 0.0126774039039869


                .cara(11).numero_de_vertices = 4
                .cara(11).vertice(1).x = 0
                .cara(11).vertice(1).y = 0.355622596096013
                .cara(11).vertice(1).z = 0.385086596096013


                .cara(11).vertice(2).x = 0
                .cara(11).vertice(2).y = 0.0126774039039869
                .cara(11).vertice(2).z = 0.385086596096013

                .cara(11).vertice(3).x = 0.0127
                .cara(11).vertice(3).y = 0.0126774039039869
                .cara(11).vertice(3).z = 0.385086596096013

                .cara(11).vertice(4).x = 0.0127
                .cara(11).vertice(4).y = 0.355622596096013
                .cara(11).vertice(4).z = 0.385086596096013

                .cara(12).numero_de_vertices = 8
                ' Face 12 lists eight corners in two loops. The first four are the outer rectangle
                ' of the lower x = 0 region, and the last four are the corners of the tube
                ' opening, leaving a frame around the tube mouth.
                .cara(12).vertice(1).x = 0
                .cara(12).vertice(1).y = 0.3683
                .cara(12).vertice(1).z = 0

                .cara(12).vertice(2).x = 0
                .cara(12).vertice(2).y = 0.3683
                .cara(12).vertice(2).z = 0.397764

                .cara(12).vertice(3).x = 0
                .cara(12).vertice(3).y = 0
                .cara(12).vertice(3).z = 0.397764

                .cara(12).vertice(4).x = 0
                .cara(12).vertice(4).y = 0
                .cara(12).vertice(4).z = 0

                .cara(12).vertice(5).x = 0
                .cara(12).vertice(5).y = 0.0126774039039869
                .cara(12).vertice(5).z = 0.0126774039039869


                .cara(12).vertice(6).x = 0
                .cara(12).vertice(6).y = 0.0126774039039869
                .cara(12).vertice(6).z = 0.385086596096013

                .cara(12).vertice(7).x = 0
                .cara(12).vertice(7).y = 0.355622596096013
                .cara(12).vertice(7).z = 0.385086596096013


                .cara(12).vertice(8).x = 0
                .cara(12).vertice(8).y = 0.355622596096013
                .cara(12).vertice(8).z = 0.0126774039039869
                ' These two calls come after every face has been assigned, so they see all twelve
                ' faces. A face filled after these calls would not have passed through them.
                .invertirCajaEnX()
                .centrar_caja_en_Y()
            End With
        End With
    End Sub

End Class
