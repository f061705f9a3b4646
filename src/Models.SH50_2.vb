' Adds one speaker model labelled "SH50 2" to the shared speakerModel table and fills it in three
' stages. First it sets scalar specifications directly. Next,
' lee_txt_y_cargalo_a_modelo_caja_numero reads more data from the embedded text resource sh50_2.
' Last, a fixed 28-face polyhedron is written into the model's forma. The slot comes from
' incrementing the shared counter numero_de_modelos_speaker, and that value is both the array
' index and the model's own list number, so the position depends on how many models were
' registered before this call.
Partial Public Class Models
    ''' <summary>
    ''' Being Private Shared, it can be called only from code of the Models class, in any of its
    ''' partial files, and it works on shared state rather than on an instance; each call appends
    ''' another entry.
    ''' </summary>
    Private Shared Sub sh50_2()
        'Este proceso pone los valores de caja sh50_2 en modelos_de_cajas
        'en el elemento index_modelo_final.
        '==================================================================================
        Dim index_modelo_final As Integer

        '************************
        'sh50_2
        '************************
        numero_de_modelos_speaker += 1
        ' Incrementing before use makes the index equal the new count: with 5 models already
        ' registered, this one goes into slot 6 and the counter is left at 6.
        index_modelo_final = numero_de_modelos_speaker
        ' A new Model is built on every call, so calling this sub twice adds a second "SH50 2"
        ' entry in the next slot instead of updating the first.
        speakerModel(index_modelo_final) = New Model("SH50 2")
        ' The model keeps its own slot number, so code that holds only the Model object can find
        ' its place in speakerModel; it must stay equal to index_modelo_final.
        speakerModel(index_modelo_final).numeroDeListaEnDirect = index_modelo_final
        speakerModel(index_modelo_final).setMaxSpl(139)
        ' The literal 142 is multiplied by Constantes.factorLibrasKg before it reaches setPesoKg,
        ' so it is written in the unit that factor converts from; to change this model's weight,
        ' change the literal, not the shared factor.
        speakerModel(index_modelo_final).setPesoKg(Constantes.factorLibrasKg * 142)
        speakerModel(index_modelo_final).setPowerRating(1000)
        ' The cluster type and the base model name are set together, and the base is recorded as
        ' the string "SH50" rather than as a slot index, so it does not depend on the order in
        ' which models are registered.
        speakerModel(index_modelo_final).setTipoCluster(Model.CLUSTER_2)
        speakerModel(index_modelo_final).nombreModeloBaseDeCluster = "SH50"

        ' My.Resources.sh50_2 is the text resource compiled into the assembly under that name, and
        ' the StringReader gives the loader a reader over that in-memory text, so nothing is read
        ' from disk.
        Dim sr As System.IO.StringReader = New System.IO.StringReader(My.Resources.sh50_2)
        ' The loader receives the slot number, not the object, so the slot must already hold the
        ' new Model, which the steps above ensure; moving this call earlier would load into
        ' whatever the slot held before.
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, index_modelo_final)
        sr.Close()

        ' The shape is assigned after the resource has been loaded, so for every field set below,
        ' these literal values are what the model holds when the sub returns, whatever the loader
        ' may have put there.
        With speakerModel(index_modelo_final)
            ' Inside this nested With, each .cara refers to
            ' speakerModel(index_modelo_final).forma, so all face data goes to this model's shape
            ' alone.
            With .forma

                ' Faces are numbered from 1, and this count must match the last face written, 28;
                ' adding or removing a face means changing it as well.
                .numero_de_caras = 28

                ' Every vertex here has x between about −0.769 and 0, y between about −0.657 and
                ' 0.657, and z of −0.35, −0.05, 0.05 or 0.35, so the solid is 0.7 deep along z.
                ' Each face lists its numero_de_vertices points in sequence around its outline,
                ' numbered from 1. Faces 1 to 8 are the only ones that use z = ±0.05: each joins
                ' an edge at z = ±0.35 to an inner edge spanning only z from −0.05 to 0.05, four
                ' with y above 0 and four below.
                .cara(1).numero_de_vertices = 4
                .cara(1).vertice(1).x = -0.598093384095336
                .cara(1).vertice(1).y = 0.185315389947879
                .cara(1).vertice(1).z = -0.05
                .cara(1).vertice(2).x = -0.341148145586228
                .cara(1).vertice(2).y = 0.636144298079886
                .cara(1).vertice(2).z = -0.35
                .cara(1).vertice(3).x = -0.341148145586228
                .cara(1).vertice(3).y = 0.636144298079886
                .cara(1).vertice(3).z = 0.35
                .cara(1).vertice(4).x = -0.598093384095336
                .cara(1).vertice(4).y = 0.185315389947879
                .cara(1).vertice(4).z = 0.05

                ' Face 2 is face 1 with y negated and the vertex order kept; the same relation
                ' links 4 with 3, 5 with 7 and 6 with 8, up to rounding in the last digits, as
                ' with 0.00172884715423105 against −0.00172884715423111.
                .cara(2).numero_de_vertices = 4
                .cara(2).vertice(1).x = -0.598093384095336
                .cara(2).vertice(1).y = -0.185315389947879
                .cara(2).vertice(1).z = -0.05
                .cara(2).vertice(2).x = -0.341148145586228
                .cara(2).vertice(2).y = -0.636144298079886
                .cara(2).vertice(2).z = -0.35
                .cara(2).vertice(3).x = -0.341148145586228
                .cara(2).vertice(3).y = -0.636144298079886
                .cara(2).vertice(3).z = 0.35
                .cara(2).vertice(4).x = -0.598093384095336
                .cara(2).vertice(4).y = -0.185315389947879
                .cara(2).vertice(4).z = 0.05

                ' Faces 3 and 4 run from the z = 0.35 plane in to z = 0.05, and faces 5 and 7 are
                ' their counterparts from z = −0.35 in to z = −0.05, while faces 1, 2, 6 and 8
                ' span the full depth on the other two sides of each inset.
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = -0.0453153623677387
                .cara(3).vertice(1).y = -0.00172884715423111
                .cara(3).vertice(1).z = 0.35
                .cara(3).vertice(2).x = -0.555831557921266
                .cara(3).vertice(2).y = -0.094684611244214
                .cara(3).vertice(2).z = 0.05
                .cara(3).vertice(3).x = -0.598093384095336
                .cara(3).vertice(3).y = -0.185315389947879
                .cara(3).vertice(3).z = 0.05
                .cara(3).vertice(4).x = -0.341148145586228
                .cara(3).vertice(4).y = -0.636144298079886
                .cara(3).vertice(4).z = 0.35

                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = -0.0453153623677387
                .cara(4).vertice(1).y = 0.00172884715423105
                .cara(4).vertice(1).z = 0.35
                .cara(4).vertice(2).x = -0.555831557921266
                .cara(4).vertice(2).y = 0.094684611244214
                .cara(4).vertice(2).z = 0.05
                .cara(4).vertice(3).x = -0.598093384095336
                .cara(4).vertice(3).y = 0.185315389947879
                .cara(4).vertice(3).z = 0.05
                .cara(4).vertice(4).x = -0.341148145586228
                .cara(4).vertice(4).y = 0.636144298079886
                .cara(4).vertice(4).z = 0.35

                ' The outer corners of the inset reuse the outline points (−0.341, ±0.636) and
                ' (−0.045, ±0.0017), which also appear in many later faces; a change to one of
                ' these points must be repeated in every face that lists it, or the faces will no
                ' longer meet.
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = -0.555831557921266
                .cara(5).vertice(1).y = 0.094684611244214
                .cara(5).vertice(1).z = -0.05
                .cara(5).vertice(2).x = -0.0453153623677387
                .cara(5).vertice(2).y = 0.00172884715423105
                .cara(5).vertice(2).z = -0.35
                .cara(5).vertice(3).x = -0.341148145586228
                .cara(5).vertice(3).y = 0.636144298079886
                .cara(5).vertice(3).z = -0.35
                .cara(5).vertice(4).x = -0.598093384095336
                .cara(5).vertice(4).y = 0.185315389947879
                .cara(5).vertice(4).z = -0.05

                ' Face 6 and its mirror, face 8, join the inner edge at x ≈ −0.556 to the outline
                ' point at x ≈ −0.045 nearest y = 0, while faces 1 and 2 join the inner edge at x
                ' ≈ −0.598 to the outline point (−0.341, ±0.636).
                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = -0.0453153623677387
                .cara(6).vertice(1).y = 0.00172884715423105
                .cara(6).vertice(1).z = -0.35
                .cara(6).vertice(2).x = -0.555831557921266
                .cara(6).vertice(2).y = 0.094684611244214
                .cara(6).vertice(2).z = -0.05
                .cara(6).vertice(3).x = -0.555831557921266
                .cara(6).vertice(3).y = 0.094684611244214
                .cara(6).vertice(3).z = 0.05
                .cara(6).vertice(4).x = -0.0453153623677387
                .cara(6).vertice(4).y = 0.00172884715423105
                .cara(6).vertice(4).z = 0.35

                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.555831557921266
                .cara(7).vertice(1).y = -0.094684611244214
                .cara(7).vertice(1).z = -0.05
                .cara(7).vertice(2).x = -0.0453153623677387
                .cara(7).vertice(2).y = -0.00172884715423111
                .cara(7).vertice(2).z = -0.35
                .cara(7).vertice(3).x = -0.341148145586228
                .cara(7).vertice(3).y = -0.636144298079886
                .cara(7).vertice(3).z = -0.35
                .cara(7).vertice(4).x = -0.598093384095336
                .cara(7).vertice(4).y = -0.185315389947879
                .cara(7).vertice(4).z = -0.05

                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.0453153623677387
                .cara(8).vertice(1).y = -0.00172884715423111
                .cara(8).vertice(1).z = -0.35
                .cara(8).vertice(2).x = -0.555831557921266
                .cara(8).vertice(2).y = -0.094684611244214
                .cara(8).vertice(2).z = -0.05
                .cara(8).vertice(3).x = -0.555831557921266
                .cara(8).vertice(3).y = -0.094684611244214
                .cara(8).vertice(3).z = 0.05
                .cara(8).vertice(4).x = -0.0453153623677387
                .cara(8).vertice(4).y = -0.00172884715423111
                .cara(8).vertice(4).z = 0.35

                ' Face 9 is the only face lying almost on the y = 0 plane through the full depth,
                ' from x ≈ −0.045 to x ≈ −0.705; all its y values are within about 0.003 of zero,
                ' one being about 1.2e−17, so it sits between the upper and lower halves rather
                ' than on their outer boundary.
                .cara(9).numero_de_vertices = 6
                .cara(9).vertice(1).x = -0.0453153623677387
                .cara(9).vertice(1).y = 0.00172884715423105
                .cara(9).vertice(1).z = 0.35
                .cara(9).vertice(2).x = -0.308452859760699
                .cara(9).vertice(2).y = -0.0000000000000000119848575508286
                .cara(9).vertice(2).z = 0.35
                .cara(9).vertice(3).x = -0.338513724024796
                .cara(9).vertice(3).y = -0.00019750373911591
                .cara(9).vertice(3).z = 0.35
                .cara(9).vertice(4).x = -0.705320056568421
                .cara(9).vertice(4).y = -0.00260746845510984
                .cara(9).vertice(4).z = 0.35
                .cara(9).vertice(5).x = -0.705320056568421
                .cara(9).vertice(5).y = -0.00260746845510984
                .cara(9).vertice(5).z = -0.35
                .cara(9).vertice(6).x = -0.0453153623677387
                .cara(9).vertice(6).y = 0.00172884715423105
                .cara(9).vertice(6).z = -0.35

                ' Faces 10 to 14 all lie on the z = 0.35 plane: face 10 covers the upper outline
                ' from (−0.769, 0.133) round to (−0.341, 0.636), and face 14 the lower one, while
                ' 11, 12 and 13 fill the thin gaps near y = 0 where the two outlines meet at
                ' points a few thousandths apart.
                .cara(10).numero_de_vertices = 7
                .cara(10).vertice(1).x = -0.768712795829526
                .cara(10).vertice(1).y = 0.133338699600388
                .cara(10).vertice(1).z = 0.35
                .cara(10).vertice(2).x = -0.707342113745234
                .cara(10).vertice(2).y = 0.00172884715423104
                .cara(10).vertice(2).z = 0.35
                .cara(10).vertice(3).x = -0.705733681705014
                .cara(10).vertice(3).y = 0.00172044648718935
                .cara(10).vertice(3).z = 0.35
                .cara(10).vertice(4).x = -0.705320056568421
                .cara(10).vertice(4).y = 0.00260746845510987
                .cara(10).vertice(4).z = 0.35
                .cara(10).vertice(5).x = -0.308452859760699
                .cara(10).vertice(5).y = -0.0000000000000000119848575508286
                .cara(10).vertice(5).z = 0.35
                .cara(10).vertice(6).x = -0.0453153623677387
                .cara(10).vertice(6).y = 0.00172884715423105
                .cara(10).vertice(6).z = 0.35
                .cara(10).vertice(7).x = -0.341148145586228
                .cara(10).vertice(7).y = 0.636144298079886
                .cara(10).vertice(7).z = 0.35

                ' Face 11 shares three of its points with face 10 and adds (−0.3385, −0.0002),
                ' which faces 9, 12, 13 and 14 also use.
                .cara(11).numero_de_vertices = 4
                .cara(11).vertice(1).x = -0.705320056568421
                .cara(11).vertice(1).y = 0.00260746845510987
                .cara(11).vertice(1).z = 0.35
                .cara(11).vertice(2).x = -0.705733681705014
                .cara(11).vertice(2).y = 0.00172044648718935
                .cara(11).vertice(2).z = 0.35
                .cara(11).vertice(3).x = -0.338513724024796
                .cara(11).vertice(3).y = -0.00019750373911591
                .cara(11).vertice(3).z = 0.35
                .cara(11).vertice(4).x = -0.308452859760699
                .cara(11).vertice(4).y = -0.0000000000000000119848575508286
                .cara(11).vertice(4).z = 0.35

                ' Face 12 is the only triangle; it links the lower outline point (−0.045, −0.0017)
                ' to the two points near y = 0 at x ≈ −0.339 and x ≈ −0.308.
                .cara(12).numero_de_vertices = 3
                .cara(12).vertice(1).x = -0.338513724024796
                .cara(12).vertice(1).y = -0.00019750373911591
                .cara(12).vertice(1).z = 0.35
                .cara(12).vertice(2).x = -0.0453153623677387
                .cara(12).vertice(2).y = -0.00172884715423111
                .cara(12).vertice(2).z = 0.35
                .cara(12).vertice(3).x = -0.308452859760699
                .cara(12).vertice(3).y = -0.0000000000000000119848575508286
                .cara(12).vertice(3).z = 0.35

                .cara(13).numero_de_vertices = 4
                .cara(13).vertice(1).x = -0.338513724024796
                .cara(13).vertice(1).y = -0.00019750373911591
                .cara(13).vertice(1).z = 0.35
                .cara(13).vertice(2).x = -0.705733681705014
                .cara(13).vertice(2).y = 0.00172044648718935
                .cara(13).vertice(2).z = 0.35
                .cara(13).vertice(3).x = -0.707342113745234
                .cara(13).vertice(3).y = 0.00172884715423104
                .cara(13).vertice(3).z = 0.35
                .cara(13).vertice(4).x = -0.705320056568421
                .cara(13).vertice(4).y = -0.00260746845510984
                .cara(13).vertice(4).z = 0.35

                ' Face 14 is the lower counterpart of face 10 on the same plane, but its points
                ' near y = 0 differ from face 10's, so the two are not exact mirrors; the small
                ' faces 11 to 13 make up the difference.
                .cara(14).numero_de_vertices = 7
                .cara(14).vertice(1).x = -0.0453153623677387
                .cara(14).vertice(1).y = -0.00172884715423111
                .cara(14).vertice(1).z = 0.35
                .cara(14).vertice(2).x = -0.338513724024796
                .cara(14).vertice(2).y = -0.00019750373911591
                .cara(14).vertice(2).z = 0.35
                .cara(14).vertice(3).x = -0.705320056568421
                .cara(14).vertice(3).y = -0.00260746845510984
                .cara(14).vertice(3).z = 0.35
                .cara(14).vertice(4).x = -0.707342113745234
                .cara(14).vertice(4).y = 0.00172884715423104
                .cara(14).vertice(4).z = 0.35
                .cara(14).vertice(5).x = -0.705733681705014
                .cara(14).vertice(5).y = 0.00172044648718935
                .cara(14).vertice(5).z = 0.35
                .cara(14).vertice(6).x = -0.768712795829526
                .cara(14).vertice(6).y = -0.133338699600388
                .cara(14).vertice(6).z = 0.35
                .cara(14).vertice(7).x = -0.341148145586228
                .cara(14).vertice(7).y = -0.636144298079886
                .cara(14).vertice(7).z = 0.35

                ' On the z = −0.35 plane only two faces close the main outline, 15 for the lower
                ' half and 17 for the upper, each with 5 vertices; both meet at (−0.7065, ≈0),
                ' whose y of about 1.6e−17 is zero to rounding and which is used only on this
                ' side.
                .cara(15).numero_de_vertices = 5
                .cara(15).vertice(1).x = -0.705320056568421
                .cara(15).vertice(1).y = 0.00260746845510987
                .cara(15).vertice(1).z = -0.35
                .cara(15).vertice(2).x = -0.706535939077436
                .cara(15).vertice(2).y = 0.0000000000000000160385593694912
                .cara(15).vertice(2).z = -0.35
                .cara(15).vertice(3).x = -0.768712795829526
                .cara(15).vertice(3).y = -0.133338699600388
                .cara(15).vertice(3).z = -0.35
                .cara(15).vertice(4).x = -0.341148145586228
                .cara(15).vertice(4).y = -0.636144298079886
                .cara(15).vertice(4).z = -0.35
                .cara(15).vertice(5).x = -0.0453153623677387
                .cara(15).vertice(5).y = -0.00172884715423111
                .cara(15).vertice(5).z = -0.35

                ' Faces 16 and 18 are the walls at the x ≈ −0.7 end; because the z = 0.35 side
                ' uses (−0.7073, 0.0017) and (−0.7057, 0.0017) while the z = −0.35 side uses
                ' (−0.7065, ≈0), each wall has 6 vertices rather than 4.
                .cara(16).numero_de_vertices = 6
                .cara(16).vertice(1).x = -0.706535939077436
                .cara(16).vertice(1).y = 0.0000000000000000160385593694912
                .cara(16).vertice(1).z = -0.35
                .cara(16).vertice(2).x = -0.705320056568421
                .cara(16).vertice(2).y = 0.00260746845510987
                .cara(16).vertice(2).z = -0.35
                .cara(16).vertice(3).x = -0.705320056568421
                .cara(16).vertice(3).y = 0.00260746845510987
                .cara(16).vertice(3).z = 0.35
                .cara(16).vertice(4).x = -0.705733681705014
                .cara(16).vertice(4).y = 0.00172044648718935
                .cara(16).vertice(4).z = 0.35
                .cara(16).vertice(5).x = -0.768712795829526
                .cara(16).vertice(5).y = -0.133338699600388
                .cara(16).vertice(5).z = 0.35
                .cara(16).vertice(6).x = -0.768712795829526
                .cara(16).vertice(6).y = -0.133338699600388
                .cara(16).vertice(6).z = -0.35

                .cara(17).numero_de_vertices = 5
                .cara(17).vertice(1).x = -0.706535939077436
                .cara(17).vertice(1).y = 0.0000000000000000160385593694912
                .cara(17).vertice(1).z = -0.35
                .cara(17).vertice(2).x = -0.768712795829526
                .cara(17).vertice(2).y = 0.133338699600388
                .cara(17).vertice(2).z = -0.35
                .cara(17).vertice(3).x = -0.341148145586228
                .cara(17).vertice(3).y = 0.636144298079886
                .cara(17).vertice(3).z = -0.35
                .cara(17).vertice(4).x = -0.0453153623677387
                .cara(17).vertice(4).y = 0.00172884715423105
                .cara(17).vertice(4).z = -0.35
                .cara(17).vertice(5).x = -0.705320056568421
                .cara(17).vertice(5).y = -0.00260746845510984
                .cara(17).vertice(5).z = -0.35

                .cara(18).numero_de_vertices = 6
                .cara(18).vertice(1).x = -0.768712795829526
                .cara(18).vertice(1).y = 0.133338699600388
                .cara(18).vertice(1).z = -0.35
                .cara(18).vertice(2).x = -0.706535939077436
                .cara(18).vertice(2).y = 0.0000000000000000160385593694912
                .cara(18).vertice(2).z = -0.35
                .cara(18).vertice(3).x = -0.705320056568421
                .cara(18).vertice(3).y = -0.00260746845510984
                .cara(18).vertice(3).z = -0.35
                .cara(18).vertice(4).x = -0.705320056568421
                .cara(18).vertice(4).y = -0.00260746845510984
                .cara(18).vertice(4).z = 0.35
                .cara(18).vertice(5).x = -0.707342113745234
                .cara(18).vertice(5).y = 0.00172884715423104
                .cara(18).vertice(5).z = 0.35
                .cara(18).vertice(6).x = -0.768712795829526
                .cara(18).vertice(6).y = 0.133338699600388
                .cara(18).vertice(6).z = 0.35

                ' Faces 19 and 20 are full-depth walls along the straight edge from (−0.769,
                ' ±0.133) to (−0.341, ±0.636), 19 below y = 0 and 20 above; each lists its two
                ' outline points once at z = 0.35 and once at z = −0.35.
                .cara(19).numero_de_vertices = 4
                .cara(19).vertice(1).x = -0.341148145586228
                .cara(19).vertice(1).y = -0.636144298079886
                .cara(19).vertice(1).z = 0.35
                .cara(19).vertice(2).x = -0.768712795829526
                .cara(19).vertice(2).y = -0.133338699600388
                .cara(19).vertice(2).z = 0.35
                .cara(19).vertice(3).x = -0.768712795829526
                .cara(19).vertice(3).y = -0.133338699600388
                .cara(19).vertice(3).z = -0.35
                .cara(19).vertice(4).x = -0.341148145586228
                .cara(19).vertice(4).y = -0.636144298079886
                .cara(19).vertice(4).z = -0.35

                .cara(20).numero_de_vertices = 4
                .cara(20).vertice(1).x = -0.768712795829526
                .cara(20).vertice(1).y = 0.133338699600388
                .cara(20).vertice(1).z = 0.35
                .cara(20).vertice(2).x = -0.341148145586228
                .cara(20).vertice(2).y = 0.636144298079886
                .cara(20).vertice(2).z = 0.35
                .cara(20).vertice(3).x = -0.341148145586228
                .cara(20).vertice(3).y = 0.636144298079886
                .cara(20).vertice(3).z = -0.35
                .cara(20).vertice(4).x = -0.768712795829526
                .cara(20).vertice(4).y = 0.133338699600388
                .cara(20).vertice(4).z = -0.35

                ' Faces 21 to 28 form a thin piece beyond the inset, bounded by (−0.341, ±0.636),
                ' (−0.296, ±0.657), (≈0, ±0.0229) and (−0.045, ±0.0017): 21 and 24 close it at z =
                ' −0.35, 23 and 26 at z = 0.35, and 22, 25, 27 and 28 are short full-depth walls
                ' at its ends.
                .cara(21).numero_de_vertices = 4
                .cara(21).vertice(1).x = -0.341148145586228
                .cara(21).vertice(1).y = 0.636144298079886
                .cara(21).vertice(1).z = -0.35
                .cara(21).vertice(2).x = -0.295832756234396
                .cara(21).vertice(2).y = 0.657275211166921
                .cara(21).vertice(2).z = -0.35
                ' This x, about 2.7e−8, is the largest in the shape, so the edge through (≈0,
                ' ±0.0229) marks the solid's extent in +x.
                .cara(21).vertice(3).x = 0.0000000269840942923594
                .cara(21).vertice(3).y = 0.0228597602412662
                .cara(21).vertice(3).z = -0.35
                .cara(21).vertice(4).x = -0.0453153623677387
                .cara(21).vertice(4).y = 0.00172884715423105
                .cara(21).vertice(4).z = -0.35

                .cara(22).numero_de_vertices = 4
                .cara(22).vertice(1).x = -0.295832756234396
                .cara(22).vertice(1).y = 0.657275211166921
                .cara(22).vertice(1).z = -0.35
                .cara(22).vertice(2).x = -0.341148145586228
                .cara(22).vertice(2).y = 0.636144298079886
                .cara(22).vertice(2).z = -0.35
                .cara(22).vertice(3).x = -0.341148145586228
                .cara(22).vertice(3).y = 0.636144298079886
                .cara(22).vertice(3).z = 0.35
                .cara(22).vertice(4).x = -0.295832756234396
                .cara(22).vertice(4).y = 0.657275211166921
                .cara(22).vertice(4).z = 0.35

                .cara(23).numero_de_vertices = 4
                .cara(23).vertice(1).x = -0.295832756234396
                .cara(23).vertice(1).y = 0.657275211166921
                .cara(23).vertice(1).z = 0.35
                .cara(23).vertice(2).x = -0.341148145586228
                .cara(23).vertice(2).y = 0.636144298079886
                .cara(23).vertice(2).z = 0.35
                .cara(23).vertice(3).x = -0.0453153623677387
                .cara(23).vertice(3).y = 0.00172884715423105
                .cara(23).vertice(3).z = 0.35
                .cara(23).vertice(4).x = 0.0000000269840942923594
                .cara(23).vertice(4).y = 0.0228597602412662
                .cara(23).vertice(4).z = 0.35

                .cara(24).numero_de_vertices = 4
                ' The lower copy of this point is written as −0.022859760241266, which differs
                ' from the upper 0.0228597602412662 only in the last digit; faces 24 to 26 must
                ' keep using this same value so that their shared edges match.
                .cara(24).vertice(1).x = 0.0000000269840942923594
                .cara(24).vertice(1).y = -0.022859760241266
                .cara(24).vertice(1).z = -0.35
                .cara(24).vertice(2).x = -0.0453153623677387
                .cara(24).vertice(2).y = -0.00172884715423111
                .cara(24).vertice(2).z = -0.35
                .cara(24).vertice(3).x = -0.341148145586228
                .cara(24).vertice(3).y = -0.636144298079886
                .cara(24).vertice(3).z = -0.35
                .cara(24).vertice(4).x = -0.295832756234396
                .cara(24).vertice(4).y = -0.657275211166921
                .cara(24).vertice(4).z = -0.35

                .cara(25).numero_de_vertices = 4
                .cara(25).vertice(1).x = -0.0453153623677387
                .cara(25).vertice(1).y = -0.00172884715423111
                .cara(25).vertice(1).z = -0.35
                .cara(25).vertice(2).x = 0.0000000269840942923594
                .cara(25).vertice(2).y = -0.022859760241266
                .cara(25).vertice(2).z = -0.35
                .cara(25).vertice(3).x = 0.0000000269840942923594
                .cara(25).vertice(3).y = -0.022859760241266
                .cara(25).vertice(3).z = 0.35
                .cara(25).vertice(4).x = -0.0453153623677387
                .cara(25).vertice(4).y = -0.00172884715423111
                .cara(25).vertice(4).z = 0.35

                .cara(26).numero_de_vertices = 4
                .cara(26).vertice(1).x = -0.341148145586228
                .cara(26).vertice(1).y = -0.636144298079886
                .cara(26).vertice(1).z = 0.35
                .cara(26).vertice(2).x = -0.295832756234396
                .cara(26).vertice(2).y = -0.657275211166921
                .cara(26).vertice(2).z = 0.35
                .cara(26).vertice(3).x = 0.0000000269840942923594
                .cara(26).vertice(3).y = -0.022859760241266
                .cara(26).vertice(3).z = 0.35
                .cara(26).vertice(4).x = -0.0453153623677387
                .cara(26).vertice(4).y = -0.00172884715423111
                .cara(26).vertice(4).z = 0.35

                .cara(27).numero_de_vertices = 4
                .cara(27).vertice(1).x = -0.295832756234396
                .cara(27).vertice(1).y = -0.657275211166921
                .cara(27).vertice(1).z = 0.35
                .cara(27).vertice(2).x = -0.341148145586228
                .cara(27).vertice(2).y = -0.636144298079886
                .cara(27).vertice(2).z = 0.35
                .cara(27).vertice(3).x = -0.341148145586228
                .cara(27).vertice(3).y = -0.636144298079886
                .cara(27).vertice(3).z = -0.35
                .cara(27).vertice(4).x = -0.295832756234396
                .cara(27).vertice(4).y = -0.657275211166921
                .cara(27).vertice(4).z = -0.35

                ' Face 28 is the last face written, matching numero_de_caras; its four points form
                ' the upper short wall between (−0.045, 0.0017) and (≈0, 0.0229), the mirror of
                ' face 25.
                .cara(28).numero_de_vertices = 4
                .cara(28).vertice(1).x = 0.0000000269840942923594
                .cara(28).vertice(1).y = 0.0228597602412662
                .cara(28).vertice(1).z = 0.35
                .cara(28).vertice(2).x = -0.0453153623677387
                .cara(28).vertice(2).y = 0.00172884715423105
                .cara(28).vertice(2).z = 0.35
                .cara(28).vertice(3).x = -0.0453153623677387
                .cara(28).vertice(3).y = 0.00172884715423105
                .cara(28).vertice(3).z = -0.35
                .cara(28).vertice(4).x = 0.0000000269840942923594
                .cara(28).vertice(4).y = 0.0228597602412662
                .cara(28).vertice(4).z = -0.35

            End With

        End With
    End Sub

End Class
