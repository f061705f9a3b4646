Partial Public Class Models

    ''' <summary>
    ''' Registers SH96HO: a box open at x ≈ 0 whose opening narrows, as a four-sided pyramid, to a
    ''' point inside the box.
    ''' </summary>
    Private Shared Sub sh96HO()
        ' Holds the slot this model takes in speakerModel. The same value is written to
        ' numeroDeListaEnDirect and passed to the loader, so all three stay in step.
        Dim modelo As Integer

        ' numero_de_modelos_speaker is shared by all four registration subs, so each call takes
        ' the next slot. If three models are already counted, this one lands at index 4. Calling
        ' the sub a second time registers a second copy at a new index rather than replacing the
        ' first.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        ' The counter is copied here so the index used below stays fixed for the rest of the sub.
        modelo = numero_de_modelos_speaker
        ' The model must be stored at this index before the loader runs, because the loader is
        ' given the index, not the object.
        speakerModel(modelo) = New Model("SH96HO")

        ' Every dotted member up to the matching End With belongs to the model just stored at this
        ' index, including the shape under .forma.
        With speakerModel(modelo)

            ' Records the model's own slot number, so it can be matched back to its entry in
            ' speakerModel.
            .numeroDeListaEnDirect = modelo

            ' Of the four subs this one passes the highest value, 146. SH DFA passes 127, SH MICRO
            ' passes 125, and SH9040 makes no call.
            .setMaxSpl(146)
            ' The 220 is multiplied by Constantes.factorLibrasKg before it reaches setPesoKg. The
            ' other models do the same with 120, 69 and 23.
            .setPesoKg(Constantes.factorLibrasKg * 220.0)
            ' SH96HO and SH9040 pass 0 here, while SH DFA passes 400 and SH MICRO 120.
            .setPowerRating(0)

            ' The resource text is read through a reader that is closed once the loader has
            ' consumed it.
            Dim input As New IO.StringReader(My.Resources.sh96)

            ' The loader receives the reader and the index. It runs after the setters above and
            ' before any shape data is written, so anything it leaves in numero_de_caras or in the
            ' vertex fields assigned below is overwritten by those assignments.
            lee_txt_y_cargalo_a_modelo_caja_numero(input, modelo)

            ' Closed once the loader has returned. The reader holds only the resource string in
            ' memory.
            input.Close()

            ' For this model the open side lies at x ≈ 0 and the rest of the cabinet at negative
            ' x, with y and z centred on zero.
            With .forma

                ' Keep equal to the number of cara blocks filled below: 4 triangles, then 5
                ' rectangles.
                .numero_de_caras = 9

                ' Faces 1 to 4 form the pyramid. Each runs from two corners of the 1.145 by 0.675
                ' opening at x ≈ 0 to the apex at (-0.45, 0, 0). No face covers the opening
                ' itself.
                With .cara(1)
                    ' Each face's numero_de_vertices must match how many vertice entries it sets.
                    .numero_de_vertices = 3
                    ' 1.19209289661804E-08 is effectively zero and marks the x ≈ 0 plane shared
                    ' with the box faces.
                    .vertice(1).x = 1.19209289661804E-08
                    ' Face 1 uses the z = 0.3375 edge of the opening, from y -0.5725 to 0.5725.
                    ' Its height from that edge to the apex is sqrt(0.45² + 0.3375²) = 0.5625.
                    .vertice(1).y = -0.5725
                    .vertice(1).z = 0.3375

                    ' The apex is centred in y and z and sits 0.45 behind the opening. That leaves
                    ' 0.19 between it and the back wall at x = -0.64.
                    .vertice(2).x = -0.449999988079071
                    .vertice(2).y = 0.0
                    .vertice(2).z = 0.0

                    .vertice(3).x = 1.19209289661804E-08
                    .vertice(3).y = 0.5725
                    .vertice(3).z = 0.3375
                End With

                ' Face 2 joins the y = -0.5725 edge, which runs z from 0.3375 to -0.3375, to the
                ' apex. Its height to the apex is sqrt(0.45² + 0.5725²) ≈ 0.728, longer than face
                ' 1's 0.5625 because that edge is farther from the centre.
                With .cara(2)
                    .numero_de_vertices = 3
                    .vertice(1).x = -0.449999988079071
                    .vertice(1).y = 0.0
                    .vertice(1).z = 0.0

                    .vertice(2).x = 1.19209289661804E-08
                    .vertice(2).y = -0.5725
                    .vertice(2).z = 0.3375

                    .vertice(3).x = 1.19209289661804E-08
                    .vertice(3).y = -0.5725
                    .vertice(3).z = -0.3375
                End With

                ' Face 3 mirrors face 2 on the y = 0.5725 edge of the opening.
                With .cara(3)
                    .numero_de_vertices = 3
                    .vertice(1).x = -0.449999988079071
                    .vertice(1).y = 0.0
                    .vertice(1).z = 0.0

                    .vertice(2).x = 1.19209289661804E-08
                    .vertice(2).y = 0.5725
                    .vertice(2).z = -0.3375

                    .vertice(3).x = 1.19209289661804E-08
                    .vertice(3).y = 0.5725
                    .vertice(3).z = 0.3375
                End With

                ' Face 4 mirrors face 1 on the z = -0.3375 edge, which closes the funnel. Faces 1
                ' to 4 meet each other only along the four slanted edges that run from the opening
                ' corners to the apex.
                With .cara(4)
                    .numero_de_vertices = 3
                    .vertice(1).x = 1.19209289661804E-08
                    .vertice(1).y = 0.5725
                    .vertice(1).z = -0.3375

                    .vertice(2).x = -0.449999988079071
                    .vertice(2).y = 0.0
                    .vertice(2).z = 0.0

                    .vertice(3).x = 1.19209289661804E-08
                    .vertice(3).y = -0.5725
                    .vertice(3).z = -0.3375
                End With

                ' Faces 5 to 9 are the box walls. The box is 0.64 deep (x from -0.64 to 0), 1.145
                ' across in y and 0.675 in z. The pyramid apex at x = -0.45 lies within this
                ' depth.
                With .cara(5)
                    ' Face 5 is the y = -0.5725 side wall, listed around its edge as (x, z) = (0,
                    ' 0.3375), (-0.64, 0.3375), (-0.64, -0.3375), (0, -0.3375). Its x ≈ 0 edge is
                    ' the same edge face 2 starts from.
                    .numero_de_vertices = 4
                    .vertice(1).x = 1.19209289661804E-08
                    .vertice(1).y = -0.5725
                    .vertice(1).z = 0.3375

                    .vertice(2).x = -0.639999988079071
                    .vertice(2).y = -0.5725
                    .vertice(2).z = 0.3375

                    .vertice(3).x = -0.639999988079071
                    .vertice(3).y = -0.5725
                    .vertice(3).z = -0.3375

                    .vertice(4).x = 1.19209289661804E-08
                    .vertice(4).y = -0.5725
                    .vertice(4).z = -0.3375
                End With

                ' Face 6 is the z = 0.3375 wall, 0.64 by 1.145. Its x ≈ 0 edge uses the same
                ' literals as face 1's base, so those corners coincide exactly.
                With .cara(6)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.639999988079071
                    .vertice(1).y = -0.5725
                    .vertice(1).z = 0.3375

                    .vertice(2).x = 1.19209289661804E-08
                    .vertice(2).y = -0.5725
                    .vertice(2).z = 0.3375

                    .vertice(3).x = 1.19209289661804E-08
                    .vertice(3).y = 0.5725
                    .vertice(3).z = 0.3375

                    .vertice(4).x = -0.639999988079071
                    .vertice(4).y = 0.5725
                    .vertice(4).z = 0.3375
                End With

                ' Face 7 is the back wall at x = -0.64 and spans the whole 1.145 by 0.675
                ' cross-section.
                With .cara(7)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.639999988079071
                    .vertice(1).y = 0.5725
                    .vertice(1).z = 0.3375

                    .vertice(2).x = -0.639999988079071
                    .vertice(2).y = 0.5725
                    .vertice(2).z = -0.3375

                    .vertice(3).x = -0.639999988079071
                    .vertice(3).y = -0.5725
                    .vertice(3).z = -0.3375

                    .vertice(4).x = -0.639999988079071
                    .vertice(4).y = -0.5725
                    .vertice(4).z = 0.3375
                End With

                ' Face 8 is the y = 0.5725 side wall and mirrors face 5.
                With .cara(8)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.639999988079071
                    .vertice(1).y = 0.5725
                    .vertice(1).z = -0.3375

                    .vertice(2).x = -0.639999988079071
                    .vertice(2).y = 0.5725
                    .vertice(2).z = 0.3375

                    .vertice(3).x = 1.19209289661804E-08
                    .vertice(3).y = 0.5725
                    .vertice(3).z = 0.3375

                    .vertice(4).x = 1.19209289661804E-08
                    .vertice(4).y = 0.5725
                    .vertice(4).z = -0.3375
                End With

                ' Face 9 is the z = -0.3375 wall and mirrors face 6. Its x ≈ 0 edge is the base
                ' that face 4 rises from.
                With .cara(9)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.639999988079071
                    .vertice(1).y = -0.5725
                    .vertice(1).z = -0.3375

                    .vertice(2).x = -0.639999988079071
                    .vertice(2).y = 0.5725
                    .vertice(2).z = -0.3375

                    .vertice(3).x = 1.19209289661804E-08
                    .vertice(3).y = 0.5725
                    .vertice(3).z = -0.3375

                    .vertice(4).x = 1.19209289661804E-08
                    .vertice(4).y = -0.5725
                    .vertice(4).z = -0.3375
                End With
            End With
        End With
    End Sub

    ''' <summary>
    ''' Registers SH9040: a 0.765 by 1.145 by 1.54 box (z from -0.96 to 0.58) with a tapered recess
    ''' cut into its x ≈ 0 side.
    ''' </summary>
    Private Shared Sub sh9040()
        ' This uses the same shared counter as sh96HO, so the slot for this model depends on how
        ' many models were registered before it.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        Dim modelo As Integer = numero_de_modelos_speaker
        speakerModel(modelo) = New Model("SH9040")

        With speakerModel(modelo)

            .numeroDeListaEnDirect = modelo

            ' setMaxSpl is not called for this model, unlike the other three.
            .setPesoKg(Constantes.factorLibrasKg * 120.0)
            .setPowerRating(0)

            ' The reader wraps the sh9040 resource text and is closed after the loader returns.
            Dim input As New IO.StringReader(My.Resources.sh9040)

            ' This resource goes through the VERSION2_SPL loader, while the other three use
            ' lee_txt_y_cargalo_a_modelo_caja_numero. The resource text must suit the loader
            ' chosen here.
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(input, modelo)

            input.Close()

            With .forma

                ' Faces 1 to 7 are the outer walls and faces 8 to 12 the recess.
                .numero_de_caras = 12

                ' Face 1 is the back wall at x = -0.765. It spans y ±0.5725 and z from -0.96 to
                ' 0.58, which is the full 1.145 by 1.54 cross-section.
                With .cara(1)
                    .numero_de_vertices = 4

                    .vertice(1).x = -0.765000007152557
                    .vertice(1).y = 0.5725
                    .vertice(1).z = 0.58

                    .vertice(2).x = -0.765000007152557
                    .vertice(2).y = -0.5725
                    .vertice(2).z = 0.58

                    .vertice(3).x = -0.765000007152557
                    .vertice(3).y = -0.5725
                    .vertice(3).z = -0.96

                    .vertice(4).x = -0.765000007152557
                    .vertice(4).y = 0.5725
                    .vertice(4).z = -0.96

                End With

                ' Face 2 is the z = 0.58 wall, 0.765 deep and 1.145 across.
                With .cara(2)
                    .numero_de_vertices = 4

                    .vertice(1).x = -0.765000007152557
                    .vertice(1).y = -0.5725
                    .vertice(1).z = 0.58

                    .vertice(2).x = -0.765000007152557
                    .vertice(2).y = 0.5725
                    .vertice(2).z = 0.58

                    .vertice(3).x = -7.15255737970821E-09
                    .vertice(3).y = 0.5725
                    .vertice(3).z = 0.58

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = -0.5725
                    .vertice(4).z = 0.58

                End With

                ' The x ≈ 0 wall is split around the recess. This part covers z from 0.05 to 0.58
                ' and face 6 covers -0.96 to -0.37, which leaves the 0.42-high opening between
                ' them.
                With .cara(3)
                    ' Face 3 is 0.53 high (0.58 - 0.05). Its lower edge at z = 0.05 is the edge
                    ' that recess face 9 reaches.
                    .numero_de_vertices = 4

                    ' The near-zero x used in this sub, -7.15255737970821E-09, is repeated for
                    ' every x ≈ 0 vertex, so corners shared between faces match exactly. A new
                    ' vertex on that plane should use the same literal.
                    .vertice(1).x = -7.15255737970821E-09
                    .vertice(1).y = -0.5725
                    .vertice(1).z = 0.58

                    .vertice(2).x = -7.15255737970821E-09
                    .vertice(2).y = 0.5725
                    .vertice(2).z = 0.58

                    .vertice(3).x = -7.15255737970821E-09
                    .vertice(3).y = 0.5725
                    .vertice(3).z = 0.05

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = -0.5725
                    .vertice(4).z = 0.05

                End With

                With .cara(4)
                    ' This face has six vertices. The points at z -0.37 and 0.05 lie on the
                    ' straight x ≈ 0 edge, so the face is still a rectangle, but it now shares
                    ' those corners with the recess faces. Face 7 mirrors this at y = -0.5725.
                    .numero_de_vertices = 6

                    ' Listed around its edge, this side wall runs along z = -0.96 to the front, up
                    ' the front edge through -0.37 and 0.05 to 0.58, then back along z = 0.58.
                    .vertice(1).x = -0.765000007152557
                    .vertice(1).y = 0.5725
                    .vertice(1).z = -0.96

                    .vertice(2).x = -7.15255737970821E-09
                    .vertice(2).y = 0.5725
                    .vertice(2).z = -0.96

                    .vertice(3).x = -7.15255737970821E-09
                    .vertice(3).y = 0.5725
                    .vertice(3).z = -0.37

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = 0.5725
                    .vertice(4).z = 0.05

                    .vertice(5).x = -7.15255737970821E-09
                    .vertice(5).y = 0.5725
                    .vertice(5).z = 0.58

                    .vertice(6).x = -0.765000007152557
                    .vertice(6).y = 0.5725
                    .vertice(6).z = 0.58

                End With

                ' Face 5 is the z = -0.96 wall, 0.765 deep and 1.145 across.
                With .cara(5)
                    .numero_de_vertices = 4

                    .vertice(1).x = -7.15255737970821E-09
                    .vertice(1).y = 0.5725
                    .vertice(1).z = -0.96

                    .vertice(2).x = -0.765000007152557
                    .vertice(2).y = 0.5725
                    .vertice(2).z = -0.96

                    .vertice(3).x = -0.765000007152557
                    .vertice(3).y = -0.5725
                    .vertice(3).z = -0.96

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = -0.5725
                    .vertice(4).z = -0.96

                End With

                ' Face 6 is 0.59 high, from -0.96 up to -0.37, and its upper edge at z = -0.37 is
                ' the edge that recess face 11 reaches. Adding face 3's 0.53 and the 0.42 gap
                ' gives the full height of 1.54.
                With .cara(6)
                    .numero_de_vertices = 4

                    .vertice(1).x = -7.15255737970821E-09
                    .vertice(1).y = 0.5725
                    .vertice(1).z = -0.37

                    .vertice(2).x = -7.15255737970821E-09
                    .vertice(2).y = 0.5725
                    .vertice(2).z = -0.96

                    .vertice(3).x = -7.15255737970821E-09
                    .vertice(3).y = -0.5725
                    .vertice(3).z = -0.96

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = -0.5725
                    .vertice(4).z = -0.37

                End With

                ' Face 7 covers the matching points at y = -0.5725, but it lists them in the
                ' opposite direction to face 4. It starts at z = 0.58 and runs down the front
                ' edge.
                With .cara(7)
                    .numero_de_vertices = 6

                    .vertice(1).x = -0.765000007152557
                    .vertice(1).y = -0.5725
                    .vertice(1).z = 0.58

                    .vertice(2).x = -7.15255737970821E-09
                    .vertice(2).y = -0.5725
                    .vertice(2).z = 0.58

                    .vertice(3).x = -7.15255737970821E-09
                    .vertice(3).y = -0.5725
                    .vertice(3).z = 0.05

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = -0.5725
                    .vertice(4).z = -0.37

                    .vertice(5).x = -7.15255737970821E-09
                    .vertice(5).y = -0.5725
                    .vertice(5).z = -0.96

                    .vertice(6).x = -0.765000007152557
                    .vertice(6).y = -0.5725
                    .vertice(6).z = -0.96

                End With

                ' This is the back of the recess: a 0.1 by 0.05 rectangle at depth x = -0.43.
                ' Faces 9 to 12 join its edges to the matching edges of the 1.145 by 0.42 opening.
                With .cara(8)
                    .numero_de_vertices = 4

                    ' The back rectangle is centred in y (±0.05) but spans z from 0 to 0.05. It
                    ' therefore sits at the top of the opening's range, which runs from -0.37 to
                    ' 0.05, rather than in its middle.
                    .vertice(1).x = -0.430000007152557
                    .vertice(1).y = 0.05
                    .vertice(1).z = 0.05

                    .vertice(2).x = -0.430000007152557
                    .vertice(2).y = -0.05
                    .vertice(2).z = 0.05

                    .vertice(3).x = -0.430000007152557
                    .vertice(3).y = -0.05
                    .vertice(3).z = 0.0

                    .vertice(4).x = -0.430000007152557
                    .vertice(4).y = 0.05
                    .vertice(4).z = 0.0

                End With

                ' Face 9 lies wholly in the plane z = 0.05 and forms the flat upper side of the
                ' recess. It is a trapezoid 0.1 wide at the back, 1.145 wide at the opening and
                ' 0.43 deep.
                With .cara(9)
                    .numero_de_vertices = 4

                    .vertice(1).x = -0.430000007152557
                    .vertice(1).y = -0.05
                    .vertice(1).z = 0.05

                    .vertice(2).x = -0.430000007152557
                    .vertice(2).y = 0.05
                    .vertice(2).z = 0.05

                    .vertice(3).x = -7.15255737970821E-09
                    .vertice(3).y = 0.5725
                    .vertice(3).z = 0.05

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = -0.5725
                    .vertice(4).z = 0.05

                End With

                ' Face 10 joins the y = -0.05 edge of the back rectangle to the y = -0.5725 edge
                ' of the opening. Those edges span 0.05 and 0.42 in z, so the face narrows toward
                ' the back.
                With .cara(10)
                    .numero_de_vertices = 4

                    .vertice(1).x = -0.430000007152557
                    .vertice(1).y = -0.05
                    .vertice(1).z = 0.0

                    .vertice(2).x = -0.430000007152557
                    .vertice(2).y = -0.05
                    .vertice(2).z = 0.05

                    .vertice(3).x = -7.15255737970821E-09
                    .vertice(3).y = -0.5725
                    .vertice(3).z = 0.05

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = -0.5725
                    .vertice(4).z = -0.37

                End With

                ' Face 11 is the lower side of the recess. It falls from z 0 at the back rectangle
                ' to z -0.37 at the opening, a drop of 0.37 over the 0.43 depth.
                With .cara(11)
                    .numero_de_vertices = 4

                    .vertice(1).x = -0.430000007152557
                    .vertice(1).y = 0.05
                    .vertice(1).z = 0.0

                    .vertice(2).x = -0.430000007152557
                    .vertice(2).y = -0.05
                    .vertice(2).z = 0.0

                    .vertice(3).x = -7.15255737970821E-09
                    .vertice(3).y = -0.5725
                    .vertice(3).z = -0.37

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = 0.5725
                    .vertice(4).z = -0.37

                End With

                ' Face 12 mirrors face 10, joining the y = 0.05 edge of the back rectangle to the
                ' y = 0.5725 edge of the opening.
                With .cara(12)
                    .numero_de_vertices = 4

                    .vertice(1).x = -0.430000007152557
                    .vertice(1).y = 0.05
                    .vertice(1).z = 0.05

                    .vertice(2).x = -0.430000007152557
                    .vertice(2).y = 0.05
                    .vertice(2).z = 0.0

                    .vertice(3).x = -7.15255737970821E-09
                    .vertice(3).y = 0.5725
                    .vertice(3).z = -0.37

                    .vertice(4).x = -7.15255737970821E-09
                    .vertice(4).y = 0.5725
                    .vertice(4).z = 0.05

                End With
            End With
        End With
    End Sub

    ''' <summary>
    ''' Registers SH DFA: a cabinet that widens in y from 0.16 at the back (x = -0.63) to 0.71 at
    ''' the front, with a slanted front and bottom.
    ''' </summary>
    Private Shared Sub shdfa()
        Dim modelo As Integer

        ' This uses the same shared counter as the other registration subs.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        modelo = numero_de_modelos_speaker
        ' Same order as sh96HO: store at the new index, then load the resource by that index.
        speakerModel(modelo) = New Model("SH DFA")

        With speakerModel(modelo)

            .numeroDeListaEnDirect = modelo

            .setMaxSpl(127)
            .setPesoKg(Constantes.factorLibrasKg * 69.0)
            ' At 400, this is the highest power rating passed by the four subs.
            .setPowerRating(400)

            Dim input As New IO.StringReader(My.Resources.shdfa)

            lee_txt_y_cargalo_a_modelo_caja_numero(input, modelo)

            input.Close()

            With .forma

                ' None of the other registration subs set vertice_radiante.
                .vertice_radiante.y = 0
                ' The point (-0.285, 0, 0.59) lies on no face of this shape. It is centred in y,
                ' and 0.59 is 0.3552 above the z = 0.2348 plane of face 4, the highest z any face
                ' reaches.
                .vertice_radiante.x = -0.285
                .vertice_radiante.z = 0.59

                .numero_de_caras = 8

                ' Face 1 is the back at x = -0.63. It is 0.16 wide (y ±0.08) and 0.28005 high (z
                ' -0.04525 to 0.2348).
                With .cara(1)
                    .numero_de_vertices = 4

                    .vertice(1).x = -0.629999998664856
                    .vertice(1).y = -0.08
                    .vertice(1).z = -0.04525

                    .vertice(2).x = -0.629999998664856
                    .vertice(2).y = 0.08
                    .vertice(2).z = -0.04525

                    .vertice(3).x = -0.629999998664856
                    .vertice(3).y = 0.08
                    .vertice(3).z = 0.2348

                    .vertice(4).x = -0.629999998664856
                    .vertice(4).y = -0.08
                    .vertice(4).z = 0.2348

                End With

                ' Face 2 is the slanted underside. From the back edge at z -0.04525 it drops
                ' 0.05495 to z -0.1002 at the front edge, 0.59 further forward at x -0.04, while
                ' widening from 0.16 to 0.71.
                With .cara(2)
                    .numero_de_vertices = 4

                    .vertice(1).x = -0.629999998664856
                    .vertice(1).y = 0.08
                    .vertice(1).z = -0.04525

                    .vertice(2).x = -0.629999998664856
                    .vertice(2).y = -0.08
                    .vertice(2).z = -0.04525

                    .vertice(3).x = -0.039999998664856
                    .vertice(3).y = -0.355
                    .vertice(3).z = -0.1002

                    .vertice(4).x = -0.039999998664856
                    .vertice(4).y = 0.355
                    .vertice(4).z = -0.1002

                End With

                ' Face 3 is 0.71 wide and spans 0.335 in z, so its 0.04 lean works out to about
                ' 0.12 in x per unit of height.
                With .cara(3)
                    .numero_de_vertices = 4

                    ' The front leans. Its top edge sits at x ≈ 0, z 0.2348, and its bottom edge
                    ' is 0.04 further back, at z -0.1002.
                    .vertice(1).x = 1.33514405087354E-09
                    .vertice(1).y = 0.355
                    .vertice(1).z = 0.2348

                    .vertice(2).x = -0.039999998664856
                    .vertice(2).y = 0.355
                    .vertice(2).z = -0.1002

                    .vertice(3).x = -0.039999998664856
                    .vertice(3).y = -0.355
                    .vertice(3).z = -0.1002

                    .vertice(4).x = 1.33514405087354E-09
                    .vertice(4).y = -0.355
                    .vertice(4).z = 0.2348

                End With

                ' Face 4 is the flat top at z = 0.2348. It is a trapezoid 0.63 deep, with parallel
                ' edges of 0.16 at the back and 0.71 at the front.
                With .cara(4)
                    .numero_de_vertices = 4

                    ' This sub's near-zero x, 1.33514405087354E-09, is repeated at both front-top
                    ' corners, so faces 3, 4, 5, 7 and 8 share those points exactly.
                    .vertice(1).x = -0.629999998664856
                    .vertice(1).y = 0.08
                    .vertice(1).z = 0.2348

                    .vertice(2).x = 1.33514405087354E-09
                    .vertice(2).y = 0.355
                    .vertice(2).z = 0.2348

                    .vertice(3).x = 1.33514405087354E-09
                    .vertice(3).y = -0.355
                    .vertice(3).z = 0.2348

                    .vertice(4).x = -0.629999998664856
                    .vertice(4).y = -0.08
                    .vertice(4).z = 0.2348

                End With

                ' Each splayed side is split into two triangles, 5 and 6 at +y and 7 and 8 at -y,
                ' because its four corners are not coplanar. On the +y side, the front-bottom
                ' corner sits off the plane of the other three by about 0.003 in the plane
                ' equation.
                With .cara(5)
                    ' The +y side is cut along its diagonal from the back top corner (-0.63, 0.08,
                    ' 0.2348) to the front bottom corner (-0.04, 0.355, -0.1002). Face 5 holds the
                    ' front top corner and face 6 the back bottom one.
                    .numero_de_vertices = 3

                    .vertice(1).x = -0.629999998664856
                    .vertice(1).y = 0.08
                    .vertice(1).z = 0.2348

                    .vertice(2).x = -0.039999998664856
                    .vertice(2).y = 0.355
                    .vertice(2).z = -0.1002

                    .vertice(3).x = 1.33514405087354E-09
                    .vertice(3).y = 0.355
                    .vertice(3).z = 0.2348

                End With

                With .cara(6)
                    .numero_de_vertices = 3

                    .vertice(1).x = -0.039999998664856
                    .vertice(1).y = 0.355
                    .vertice(1).z = -0.1002

                    .vertice(2).x = -0.629999998664856
                    .vertice(2).y = 0.08
                    .vertice(2).z = 0.2348

                    .vertice(3).x = -0.629999998664856
                    .vertice(3).y = 0.08
                    .vertice(3).z = -0.04525

                End With

                ' The -y side is cut along the other diagonal, from the back bottom corner (-0.63,
                ' -0.08, -0.04525) to the front top corner (0, -0.355, 0.2348), so faces 7 and 8
                ' are not mirror images of faces 5 and 6. The corners are not coplanar, so
                ' changing either split changes the surface.
                With .cara(7)
                    .numero_de_vertices = 3

                    .vertice(1).x = 1.33514405087354E-09
                    .vertice(1).y = -0.355
                    .vertice(1).z = 0.2348

                    .vertice(2).x = -0.629999998664856
                    .vertice(2).y = -0.08
                    .vertice(2).z = -0.04525

                    .vertice(3).x = -0.629999998664856
                    .vertice(3).y = -0.08
                    .vertice(3).z = 0.2348

                End With

                ' Face 8 holds the front bottom corner of the -y side, and face 7 holds the back
                ' top corner.
                With .cara(8)
                    .numero_de_vertices = 3

                    .vertice(1).x = -0.629999998664856
                    .vertice(1).y = -0.08
                    .vertice(1).z = -0.04525

                    .vertice(2).x = 1.33514405087354E-09
                    .vertice(2).y = -0.355
                    .vertice(2).z = 0.2348

                    .vertice(3).x = -0.039999998664856
                    .vertice(3).y = -0.355
                    .vertice(3).z = -0.1002

                End With

            End With

        End With
    End Sub

    ''' <summary>
    ''' Registers SH MICRO: a box 0.32 deep, 0.46 across in y and 0.25 in z, with a sloped front
    ''' whose bottom edge is set back 0.12.
    ''' </summary>
    Private Shared Sub shmicro()
        Dim modelo As Integer

        ' This uses the same shared counter as the other registration subs.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        modelo = numero_de_modelos_speaker
        ' Same order as sh96HO: store at the new index, then load the resource by that index.
        speakerModel(modelo) = New Model("SH MICRO")

        With speakerModel(modelo)

            ' Here the weight and power rating are set before numeroDeListaEnDirect and setMaxSpl,
            ' unlike the other subs. All of these setters still run before the loader.
            .setPesoKg(Constantes.factorLibrasKg * 23.0)
            .setPowerRating(120)

            .numeroDeListaEnDirect = modelo

            .setMaxSpl(125)

            Dim input As New IO.StringReader(My.Resources.shmicro)

            ' This is the same loader that sh96HO and shdfa use. SH9040 is the only model that
            ' goes through the VERSION2_SPL loader.
            lee_txt_y_cargalo_a_modelo_caja_numero(input, modelo)

            input.Close()

            With .forma

                ' The six faces are two side walls, the z = 0.125 and z = -0.125 walls, the back
                ' and the sloped front.
                .numero_de_caras = 6

                ' The side at y = -0.23 is a trapezoid, 0.32 long at the top (z 0.125) and 0.2
                ' long at the bottom (z -0.125). Face 5 mirrors it at y = 0.23.
                With .cara(1)
                    .numero_de_vertices = 4
                    ' The near-zero x here, 1.34110450522584E-09, and the -0.119999998658895
                    ' set-back between them recur in faces 1, 2, 4, 5 and 6, so shared corners
                    ' match exactly. Use the same literals when adding a vertex.
                    .vertice(1).x = -0.319999998658896
                    .vertice(1).y = -0.23
                    .vertice(1).z = 0.125

                    .vertice(2).x = 1.34110450522584E-09
                    .vertice(2).y = -0.23
                    .vertice(2).z = 0.125

                    .vertice(3).x = -0.119999998658895
                    .vertice(3).y = -0.23
                    .vertice(3).z = -0.125

                    .vertice(4).x = -0.319999998658896
                    .vertice(4).y = -0.23
                    .vertice(4).z = -0.125

                End With

                ' Face 2 is the z = 0.125 wall, covering the full 0.32 by 0.46.
                With .cara(2)

                    .numero_de_vertices = 4
                    .vertice(1).x = 1.34110450522584E-09
                    .vertice(1).y = -0.23
                    .vertice(1).z = 0.125

                    .vertice(2).x = -0.319999998658896
                    .vertice(2).y = -0.23
                    .vertice(2).z = 0.125

                    .vertice(3).x = -0.319999998658896
                    .vertice(3).y = 0.23
                    .vertice(3).z = 0.125

                    .vertice(4).x = 1.34110450522584E-09
                    .vertice(4).y = 0.23
                    .vertice(4).z = 0.125

                End With

                ' Face 3 is the back at x = -0.32 and covers the full 0.46 by 0.25 cross-section.
                With .cara(3)

                    .numero_de_vertices = 4
                    .vertice(1).x = -0.319999998658896
                    .vertice(1).y = -0.23
                    .vertice(1).z = -0.125

                    .vertice(2).x = -0.319999998658896
                    .vertice(2).y = 0.23
                    .vertice(2).z = -0.125

                    .vertice(3).x = -0.319999998658896
                    .vertice(3).y = 0.23
                    .vertice(3).z = 0.125

                    .vertice(4).x = -0.319999998658896
                    .vertice(4).y = -0.23
                    .vertice(4).z = 0.125

                End With

                ' Face 4 is the z = -0.125 wall. It stops at x -0.12, so it is 0.2 deep by 0.46,
                ' against 0.32 for face 2.
                With .cara(4)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.319999998658896
                    .vertice(1).y = 0.23
                    .vertice(1).z = -0.125

                    .vertice(2).x = -0.319999998658896
                    .vertice(2).y = -0.23
                    .vertice(2).z = -0.125

                    .vertice(3).x = -0.119999998658895
                    .vertice(3).y = -0.23
                    .vertice(3).z = -0.125

                    .vertice(4).x = -0.119999998658895
                    .vertice(4).y = 0.23
                    .vertice(4).z = -0.125

                End With
                ' Face 5 lists the same four (x, z) pairs as face 1, but at y = 0.23, and it
                ' starts from the back bottom corner instead of the back top.
                With .cara(5)

                    .numero_de_vertices = 4
                    .vertice(1).x = -0.319999998658896
                    .vertice(1).y = 0.23
                    .vertice(1).z = -0.125

                    .vertice(2).x = -0.119999998658895
                    .vertice(2).y = 0.23
                    .vertice(2).z = -0.125

                    .vertice(3).x = 1.34110450522584E-09
                    .vertice(3).y = 0.23
                    .vertice(3).z = 0.125

                    .vertice(4).x = -0.319999998658896
                    .vertice(4).y = 0.23
                    .vertice(4).z = 0.125

                End With

                ' This is the sloped front, running from x -0.12 at z -0.125 up to x ≈ 0 at z
                ' 0.125. No face lies on the x ≈ 0 plane.
                With .cara(6)

                    .numero_de_vertices = 4
                    ' Face 6 rises 0.25 in z over a 0.12 run in x. Its slanted length is therefore
                    ' sqrt(0.12² + 0.25²) ≈ 0.277, and its area is about 0.277 × 0.46 ≈ 0.128.
                    .vertice(1).x = -0.119999998658895
                    .vertice(1).y = 0.23
                    .vertice(1).z = -0.125

                    .vertice(2).x = -0.119999998658895
                    .vertice(2).y = -0.23
                    .vertice(2).z = -0.125

                    .vertice(3).x = 1.34110450522584E-09
                    .vertice(3).y = -0.23
                    .vertice(3).z = 0.125

                    .vertice(4).x = 1.34110450522584E-09
                    .vertice(4).y = 0.23
                    .vertice(4).z = 0.125

                End With

            End With

        End With
    End Sub


End Class
