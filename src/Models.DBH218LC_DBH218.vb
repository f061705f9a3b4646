Imports System.IO

Partial Public Class Models



    ''' <summary>
    ''' Registers DBH218LC in the next slot. It sets the ratings, loads the response text from the
    ''' embedded resource, pushes the top bands down, then writes a 10-face wireframe. The band step
    ''' must stay after the load, because it overwrites whatever the loader left in those bands.
    ''' </summary>
    Private Shared Sub dbh218lc()

        ' Incremented first, so this model goes into the slot after the previous one.
        numero_de_modelos_speaker += 1

        ' The outer With does no member access of its own. Every dotted access below sits in an
        ' inner With that reads speakerModel(numero_de_modelos_speaker) again, so each one reaches
        ' the Model created on the next line.
        With speakerModel(numero_de_modelos_speaker)
            ' A fresh Model replaces whatever this slot held. The index must lie within
            ' speakerModel's bounds, or this assignment throws after the counter has already been
            ' raised.
            speakerModel(numero_de_modelos_speaker) = New Model("DBH218LC")
            With speakerModel(numero_de_modelos_speaker)

                ' The model keeps its own array index, and it must equal the slot it is stored in.
                .numeroDeListaEnDirect = numero_de_modelos_speaker
                ' Only this model sets a max SPL here; dbh218 below does not call setMaxSpl.
                .setMaxSpl(147.0#)
                ' Both procedures in this file pass the same radiator-type constant, the same
                ' 277-pound weight and the same 3600 power rating. The models differ in name,
                ' resource, loader, max SPL and the band step.
                .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                ' 277 is the weight in pounds, and factorLibrasKg turns it into kilograms. With
                ' the usual pound factor that is 277 × 0.4536 ≈ 125.6 kg.
                .setPesoKg(Constantes.factorLibrasKg * 277)
                ' These setters run before the resource is read. If the loader also writes any of
                ' these properties, the loader's value is the one that remains.
                .setPowerRating(3600)
            End With
            ' The embedded text is wrapped in a StringReader, which is a TextReader. The loader
            ' therefore reads it as a stream of text, not from a file on disk.
            Dim lector_strings As New StringReader(My.Resources.DBH218LC)
            ' The loader gets only the reader and the slot index, not the Model. It reaches the
            ' target through speakerModel, so the new Model must already be stored at this index,
            ' as done above.
            lee_txt_y_cargalo_a_modelo_caja_numero(lector_strings, numero_de_modelos_speaker)

            ' The reader is closed only after the loader returns, because the loader reads through
            ' it. Nothing below reads the resource again.
            lector_strings.Close()

            ' This reopens the slot after loading, so the band step and the geometry act on the
            ' model the loader has just filled.
            With speakerModel(numero_de_modelos_speaker)
                ' Inside this block a leading dot refers to forma, not to the model. That is why
                ' the band loops spell out speakerModel(...) in full, while the face writes use
                ' the short form.
                With .forma
                    ' Each band from 14 to 31 becomes 6 below the one before it, so the loop must
                    ' run upward: band n reads band n−1 after it has already been lowered. With
                    ' band 13 at 0, band 14 becomes −6, band 15 −12 and band 31 −108.
                    ' reduccion_frecuencia needs an upper bound of at least 31.
                    For n = 14 To 31
                        ' Band n−1 is read after the previous pass has written it, so the −6 steps
                        ' add up. For example, band 20 ends 7 × 6 = 42 below band 13. Whatever the
                        ' loader put in bands 14 to 31 is lost, while band 13 and below keep their
                        ' loaded values.
                        speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(n) = speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(n - 1) - 6
                    Next

                    ' Same 6-per-band step for patron, but starting at band 25, not 14. With band
                    ' 24 at −3 for some angle, band 25 becomes −9 and band 31 −45. Every angulo
                    ' 0–36 and dezenas 0–72 entry is rewritten, so patron must reach at least (31,
                    ' 36, 72). Only the loop order in f matters.
                    For f = 25 To 31
                        ' Together the three loops write 7 × 37 × 73 = 18,907 cells, all in bands
                        ' 25 to 31.
                        For angulo = 0 To 36
                            For dezenas = 0 To 72
                                ' Band 24 is never written here, so its loaded values anchor the
                                ' step. Each cell in band f ends 6 × (f − 24) below the band-24
                                ' cell with the same angulo and dezenas; at band 28 that is 24
                                ' below.
                                speakerModel(numero_de_modelos_speaker).patron(f, angulo, dezenas) = speakerModel(numero_de_modelos_speaker).patron(f - 1, angulo, dezenas) - 6
                            Next
                        Next
                    Next

                    ' Faces 1 to 10 are filled below; keep this count equal to the highest face
                    ' index written.
                    .numero_de_caras = 10


                    ' x values of order 1e-16 or 1e-17 are zero within double rounding, so those
                    ' points lie on the x = 0 plane. The outline runs from y = 0.57 back to x =
                    ' −1.14300000667572 and returns at y = −0.57300000667572. The four points near
                    ' x = 0 break that edge at the y values where faces 6 to 9 start and end.
                    .cara(1).numero_de_vertices = 8
                    ' Vertex 1 is the upper end of the strip from 0.182250925180931 to
                    ' 0.203606544394605. From there the outline climbs to the top front corner,
                    ' runs back, goes down the rear edge, comes forward along the bottom and
                    ' climbs the front edge. It ends at vertex 8, the strip's lower end.
                    .cara(1).vertice(1).x = 4.48687753733305E-17
                    .cara(1).vertice(1).y = 0.203606544394605
                    .cara(1).vertice(1).z = 0.0
                    ' Vertex 2 uses an exact 0.0 for x, while vertices 1 and 5 to 8 use tiny
                    ' nonzero values; all of them sit on the front plane. Faces 2, 9 and 10 reuse
                    ' these same literals, so their shared points compare equal.
                    .cara(1).vertice(2).x = 0.0
                    .cara(1).vertice(2).y = 0.57
                    .cara(1).vertice(2).z = 0.0
                    ' 1.14300000667572 is 1.143 stored in single precision and widened to double.
                    ' 0.57300000667572 is that value minus 0.57, so y spans exactly
                    ' 1.14300000667572 from top to bottom.
                    .cara(1).vertice(3).x = -1.14300000667572
                    .cara(1).vertice(3).y = 0.57
                    .cara(1).vertice(3).z = 0.0
                    .cara(1).vertice(4).x = -1.14300000667572
                    .cara(1).vertice(4).y = -0.57300000667572
                    .cara(1).vertice(4).z = 0.0
                    ' Vertex 5 is the bottom front corner. The edges from vertex 6 to vertex 7 and
                    ' from vertex 8 back to vertex 1 are the strip edges where faces 6 to 9
                    ' attach. Each is 0.021355619213674 high.
                    .cara(1).vertice(5).x = 1.39972507059411E-16
                    .cara(1).vertice(5).y = -0.57300000667572
                    .cara(1).vertice(5).z = 0.0
                    .cara(1).vertice(6).x = 9.03435047305587E-17
                    .cara(1).vertice(6).y = -0.146379445189416
                    .cara(1).vertice(6).z = 0.0
                    .cara(1).vertice(7).x = 8.77282820326711E-17
                    .cara(1).vertice(7).y = -0.125023825975742
                    .cara(1).vertice(7).z = 0.0
                    .cara(1).vertice(8).x = 4.74839980712182E-17
                    .cara(1).vertice(8).y = 0.182250925180931
                    .cara(1).vertice(8).z = 0.0

                    '2 DERECHA HALF SPACE CON ESQUINAS
                    .cara(2).numero_de_vertices = 8
                    ' The same outline as face 1, moved to z = 0.57150000333786 (half of
                    ' 1.14300000667572), with its points listed in the opposite order.
                    .cara(2).vertice(1).x = -1.14300000667572
                    .cara(2).vertice(1).y = 0.57
                    .cara(2).vertice(1).z = 0.57150000333786
                    .cara(2).vertice(2).x = 0.0
                    .cara(2).vertice(2).y = 0.57
                    .cara(2).vertice(2).z = 0.57150000333786
                    ' Vertices 3 to 6 repeat the x and y of face 1's vertices 1, 8, 7 and 6, in
                    ' that order. The notch points of the two side faces therefore face each other
                    ' across z.
                    .cara(2).vertice(3).x = 4.48687753733305E-17
                    .cara(2).vertice(3).y = 0.203606544394605
                    .cara(2).vertice(3).z = 0.57150000333786
                    .cara(2).vertice(4).x = 4.74839980712182E-17
                    .cara(2).vertice(4).y = 0.182250925180931
                    .cara(2).vertice(4).z = 0.57150000333786
                    .cara(2).vertice(5).x = 8.77282820326711E-17
                    .cara(2).vertice(5).y = -0.125023825975742
                    .cara(2).vertice(5).z = 0.57150000333786
                    .cara(2).vertice(6).x = 9.03435047305587E-17
                    .cara(2).vertice(6).y = -0.146379445189416
                    .cara(2).vertice(6).z = 0.57150000333786
                    .cara(2).vertice(7).x = 1.39972507059411E-16
                    .cara(2).vertice(7).y = -0.57300000667572
                    .cara(2).vertice(7).z = 0.57150000333786
                    ' Vertex 8 is the bottom rear corner, and the ring closes back to vertex 1
                    ' along the rear edge at x = −1.14300000667572.
                    .cara(2).vertice(8).x = -1.14300000667572
                    .cara(2).vertice(8).y = -0.57300000667572
                    .cara(2).vertice(8).z = 0.57150000333786
                    '3 ARRIBA HALF SPACE CON ESQUINAS
                    .cara(3).numero_de_vertices = 4
                    ' Plane y = 0.57, covering the full x depth and the full z span.
                    .cara(3).vertice(1).x = 0.0
                    .cara(3).vertice(1).y = 0.57
                    .cara(3).vertice(1).z = 0.57150000333786
                    .cara(3).vertice(2).x = -1.14300000667572
                    .cara(3).vertice(2).y = 0.57
                    .cara(3).vertice(2).z = 0.57150000333786
                    .cara(3).vertice(3).x = -1.14300000667572
                    .cara(3).vertice(3).y = 0.57
                    .cara(3).vertice(3).z = 0.0
                    ' Vertex 4 equals face 1's vertex 2, and vertex 1 equals face 2's vertex 2, so
                    ' the top joins both side faces along the front edge.
                    .cara(3).vertice(4).x = 0.0
                    .cara(3).vertice(4).y = 0.57
                    .cara(3).vertice(4).z = 0.0
                    '4 DE LADO SIN ESQUINA
                    .cara(4).numero_de_vertices = 4
                    ' Plane y = −0.57300000667572, opposite face 3.
                    .cara(4).vertice(1).x = -1.14300000667572
                    ' Faces 3 and 4 are not symmetric about y = 0: their midpoint is (0.57 −
                    ' 0.57300000667572) / 2 ≈ −0.0015.
                    .cara(4).vertice(1).y = -0.57300000667572
                    .cara(4).vertice(1).z = 0.0
                    .cara(4).vertice(2).x = -1.14300000667572
                    .cara(4).vertice(2).y = -0.57300000667572
                    .cara(4).vertice(2).z = 0.57150000333786
                    ' The front corners use the literal 1.39972507059411E-16, the same as face 1's
                    ' vertex 5 and face 2's vertex 7, so they coincide with those points.
                    .cara(4).vertice(3).x = 1.39972507059411E-16
                    .cara(4).vertice(3).y = -0.57300000667572
                    .cara(4).vertice(3).z = 0.57150000333786
                    .cara(4).vertice(4).x = 1.39972507059411E-16
                    .cara(4).vertice(4).y = -0.57300000667572
                    .cara(4).vertice(4).z = 0.0
                    '5 IZQUIERDA HALF SPACE CON ESQUINAS
                    .cara(5).numero_de_vertices = 4
                    ' Plane x = −1.14300000667572, closing the box behind faces 1 to 4.
                    .cara(5).vertice(1).x = -1.14300000667572
                    .cara(5).vertice(1).y = -0.57300000667572
                    .cara(5).vertice(1).z = 0.57150000333786
                    ' The four corners here are the x = −1.14300000667572 corners of faces 1 and 2
                    ' (face 1 vertices 3 and 4, face 2 vertices 1 and 8). The back therefore meets
                    ' both side faces at the same points.
                    .cara(5).vertice(2).x = -1.14300000667572
                    .cara(5).vertice(2).y = -0.57300000667572
                    .cara(5).vertice(2).z = 0.0
                    .cara(5).vertice(3).x = -1.14300000667572
                    .cara(5).vertice(3).y = 0.57
                    .cara(5).vertice(3).z = 0.0
                    .cara(5).vertice(4).x = -1.14300000667572
                    .cara(5).vertice(4).y = 0.57
                    .cara(5).vertice(4).z = 0.57150000333786
                    '6 CUERNO AGUDOS
                    .cara(6).numero_de_vertices = 4
                    ' Strip in the x ≈ 0 plane, from y = 0.182250925180931 to 0.203606544394605
                    ' (0.02136 high), on the upper z half from 0.28575000166893 to
                    ' 0.57150000333786. Its y values must match the points of faces 1, 2 and 10
                    ' exactly so the edges meet.
                    .cara(6).vertice(1).x = 4.48687753733305E-17
                    .cara(6).vertice(1).y = 0.203606544394605
                    .cara(6).vertice(1).z = 0.57150000333786
                    ' At z = 0.28575000166893 the x values are half those used at z =
                    ' 0.57150000333786, to the printed digits. For example, 2.24343876866653E-17 ×
                    ' 2 ≈ 4.48687753733305E-17. In both cases x is zero within rounding.
                    .cara(6).vertice(2).x = 2.24343876866653E-17
                    .cara(6).vertice(2).y = 0.203606544394605
                    .cara(6).vertice(2).z = 0.28575000166893
                    .cara(6).vertice(3).x = 2.37419990356091E-17
                    .cara(6).vertice(3).y = 0.182250925180931
                    .cara(6).vertice(3).z = 0.28575000166893
                    .cara(6).vertice(4).x = 4.74839980712182E-17
                    .cara(6).vertice(4).y = 0.182250925180931
                    .cara(6).vertice(4).z = 0.57150000333786
                    '7 CUERNO GRAVES
                    .cara(7).numero_de_vertices = 4
                    ' Same 0.02136 height as face 6, between y = −0.146379445189416 and
                    ' −0.125023825975742, on the upper z half.
                    .cara(7).vertice(1).x = 8.77282820326711E-17
                    .cara(7).vertice(1).y = -0.125023825975742
                    .cara(7).vertice(1).z = 0.57150000333786
                    .cara(7).vertice(2).x = 4.38641410163355E-17
                    .cara(7).vertice(2).y = -0.125023825975742
                    .cara(7).vertice(2).z = 0.28575000166893
                    ' Vertices 2 and 3 are the same points as face 10's vertices 5 and 6, which is
                    ' where this strip meets the middle plane.
                    .cara(7).vertice(3).x = 4.51717523652794E-17
                    .cara(7).vertice(3).y = -0.146379445189416
                    .cara(7).vertice(3).z = 0.28575000166893
                    .cara(7).vertice(4).x = 9.03435047305587E-17
                    .cara(7).vertice(4).y = -0.146379445189416
                    .cara(7).vertice(4).z = 0.57150000333786

                    '8 estreo cono
                    .cara(8).numero_de_vertices = 4
                    ' Lower z half (0 to 0.28575000166893) of the same y band as face 7.
                    .cara(8).vertice(1).x = 9.03435047305587E-17
                    ' Face 8 runs the other way in y from face 7, from −0.146379445189416 up to
                    ' −0.125023825975742. It shares face 7's two middle points, so together the
                    ' two faces span z from 0 to 0.57150000333786.
                    .cara(8).vertice(1).y = -0.146379445189416
                    .cara(8).vertice(1).z = 0.0
                    .cara(8).vertice(2).x = 4.51717523652794E-17
                    .cara(8).vertice(2).y = -0.146379445189416
                    .cara(8).vertice(2).z = 0.28575000166893
                    .cara(8).vertice(3).x = 4.38641410163355E-17
                    .cara(8).vertice(3).y = -0.125023825975742
                    .cara(8).vertice(3).z = 0.28575000166893
                    .cara(8).vertice(4).x = 8.77282820326711E-17
                    .cara(8).vertice(4).y = -0.125023825975742
                    .cara(8).vertice(4).z = 0.0


                    '9 estreo cono personalizado hacia arriba
                    .cara(9).numero_de_vertices = 4
                    ' Lower z half of the same y band as face 6.
                    .cara(9).vertice(1).x = 4.74839980712182E-17
                    ' The z = 0 corners are face 1's vertices 8 and 1, and the middle corners are
                    ' face 6's vertices 3 and 2. Faces 6 and 9 together therefore cover the full z
                    ' span of the upper strip.
                    .cara(9).vertice(1).y = 0.182250925180931
                    .cara(9).vertice(1).z = 0.0
                    .cara(9).vertice(2).x = 2.37419990356091E-17
                    .cara(9).vertice(2).y = 0.182250925180931
                    .cara(9).vertice(2).z = 0.28575000166893
                    .cara(9).vertice(3).x = 2.24343876866653E-17
                    .cara(9).vertice(3).y = 0.203606544394605
                    .cara(9).vertice(3).z = 0.28575000166893
                    .cara(9).vertice(4).x = 4.48687753733305E-17
                    .cara(9).vertice(4).y = 0.203606544394605
                    .cara(9).vertice(4).z = 0.0

                    '10 cabi cub arriba
                    .cara(10).numero_de_vertices = 8
                    ' Lies in the plane z = 0.28575000166893, a quarter of 1.14300000667572, which
                    ' is the boundary between the z halves used by faces 6 to 9. It runs 0.45 deep
                    ' and 1.1 tall (0.553779244583864 + 0.546220755416136), inside the 0.57 and
                    ' −0.573 walls. Its middle points repeat the strip y values.
                    .cara(10).vertice(1).x = -0.45
                    .cara(10).vertice(1).y = 0.553779244583864
                    .cara(10).vertice(1).z = 0.28575000166893
                    .cara(10).vertice(2).x = 0.0
                    .cara(10).vertice(2).y = 0.553779244583864
                    .cara(10).vertice(2).z = 0.28575000166893
                    ' Vertices 3 to 6 walk down the x ≈ 0 line through the four strip boundaries.
                    ' The middle plane thus touches every strip at its z = 0.28575000166893 edge.
                    .cara(10).vertice(3).x = 2.24343876866653E-17
                    .cara(10).vertice(3).y = 0.203606544394605
                    .cara(10).vertice(3).z = 0.28575000166893
                    .cara(10).vertice(4).x = 2.37419990356091E-17
                    .cara(10).vertice(4).y = 0.182250925180931
                    .cara(10).vertice(4).z = 0.28575000166893
                    .cara(10).vertice(5).x = 4.38641410163355E-17
                    .cara(10).vertice(5).y = -0.125023825975742
                    .cara(10).vertice(5).z = 0.28575000166893
                    .cara(10).vertice(6).x = 4.51717523652794E-17
                    .cara(10).vertice(6).y = -0.146379445189416
                    .cara(10).vertice(6).z = 0.28575000166893
                    ' Vertex 7 returns to an exact x = 0 at y = −0.546220755416136, and vertex 8
                    ' steps back to x = −0.45. This gives a bottom edge 0.45 long, matching the
                    ' top edge between vertices 1 and 2.
                    .cara(10).vertice(7).x = 0.0
                    .cara(10).vertice(7).y = -0.546220755416136
                    .cara(10).vertice(7).z = 0.28575000166893
                    .cara(10).vertice(8).x = -0.45
                    .cara(10).vertice(8).y = -0.546220755416136
                    .cara(10).vertice(8).z = 0.28575000166893


                End With
            End With

        End With

    End Sub
    



    ''' <summary>
    ''' Registers DBH218 the same way as dbh218lc, with three differences: it uses the _SPL loader
    ''' variant, has no setMaxSpl call and applies no band step after loading.
    ''' </summary>
    Private Shared Sub dbh218()


        ' The counter is raised before the slot is used, so DBH218 lands one slot after whatever
        ' was registered last. If dbh218lc ran just before, the two models sit in adjacent slots.
        numero_de_modelos_speaker += 1

        ' As in dbh218lc, this outer With is bound before the New on the next line, so it does not
        ' refer to the new model.
        With speakerModel(numero_de_modelos_speaker)
            ' A fresh Model named DBH218 replaces anything in the slot. The inner With below reads
            ' the slot again, so it reaches this new object.
            speakerModel(numero_de_modelos_speaker) = New Model("DBH218")
            With speakerModel(numero_de_modelos_speaker)
                ' This keeps the stored index equal to the slot, as dbh218lc does.
                .numeroDeListaEnDirect = numero_de_modelos_speaker
                ' No max SPL is set here, so this model keeps whatever value it has after
                ' construction and loading.
                .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                .setPesoKg(Constantes.factorLibrasKg * 277)
                .setPowerRating(3600)
            End With


            ' This reads the dbh218 resource, which is a separate member of My.Resources from the
            ' DBH218LC text used above.
            Dim lector_strings As New StringReader(My.Resources.dbh218)
            ' Reads this model's own resource. The model must already be stored at this index,
            ' because the loader receives only the index.
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(lector_strings, numero_de_modelos_speaker)

            ' No band step follows, so bands 14 to 31 of reduccion_frecuencia and patron keep
            ' exactly what the _SPL loader set.
            lector_strings.Close()

            ' This reopens the loaded model, and inside the next With a leading dot refers to
            ' forma.
            With speakerModel(numero_de_modelos_speaker)
                With .forma

                    .numero_de_caras = 11


                    .cara(1).numero_de_vertices = 6
                    .cara(1).vertice(1).x = 1.143
                    .cara(1).vertice(1).y = 1.143
                    .cara(1).vertice(1).z = 0.0
                    .cara(1).vertice(2).x = 0.0
                    .cara(1).vertice(2).y = 1.143
                    .cara(1).vertice(2).z = 0.0
                    .cara(1).vertice(3).x = 0.0
                    .cara(1).vertice(3).y = 0.80117608298961
                    .cara(1).vertice(3).z = 0.0
                    .cara(1).vertice(4).x = 0.0
                    .cara(1).vertice(4).y = 0.347502215281417
                    .cara(1).vertice(4).z = 0.0
                    .cara(1).vertice(5).x = 0.0
                    .cara(1).vertice(5).y = 0.0
                    .cara(1).vertice(5).z = 0.0
                    .cara(1).vertice(6).x = 1.143
                    .cara(1).vertice(6).y = 0.0
                    .cara(1).vertice(6).z = 0.0

                    '2 derecha
                    .cara(2).numero_de_vertices = 6
                    .cara(2).vertice(1).x = 0.0
                    .cara(2).vertice(1).y = 1.143
                    .cara(2).vertice(1).z = 0.5715
                    .cara(2).vertice(2).x = 1.143
                    .cara(2).vertice(2).y = 1.143
                    .cara(2).vertice(2).z = 0.5715
                    .cara(2).vertice(3).x = 1.143
                    .cara(2).vertice(3).y = 0.0
                    .cara(2).vertice(3).z = 0.5715
                    .cara(2).vertice(4).x = 0.0
                    .cara(2).vertice(4).y = 0.0
                    .cara(2).vertice(4).z = 0.5715
                    .cara(2).vertice(5).x = 0.0
                    .cara(2).vertice(5).y = 0.347502215281417
                    .cara(2).vertice(5).z = 0.5715
                    .cara(2).vertice(6).x = 0.0
                    .cara(2).vertice(6).y = 0.80117608298961
                    .cara(2).vertice(6).z = 0.5715

                    '3 arriba
                    .cara(3).numero_de_vertices = 5
                    .cara(3).vertice(1).x = 0.0
                    .cara(3).vertice(1).y = 1.143
                    .cara(3).vertice(1).z = 0.0
                    .cara(3).vertice(2).x = 1.143
                    .cara(3).vertice(2).y = 1.143
                    .cara(3).vertice(2).z = 0.0
                    .cara(3).vertice(3).x = 1.143
                    .cara(3).vertice(3).y = 1.143
                    .cara(3).vertice(3).z = 0.5715
                    .cara(3).vertice(4).x = 0.0
                    .cara(3).vertice(4).y = 1.143
                    .cara(3).vertice(4).z = 0.5715
                    .cara(3).vertice(5).x = 0.0
                    .cara(3).vertice(5).y = 1.143
                    .cara(3).vertice(5).z = 0.28575

                    '4 ESTRE DE LADO
                    .cara(4).numero_de_vertices = 4
                    .cara(4).vertice(1).x = 0.0
                    .cara(4).vertice(1).y = 0.80117608298961
                    .cara(4).vertice(1).z = 0.5715
                    .cara(4).vertice(2).x = 0.0
                    .cara(4).vertice(2).y = 0.80117608298961
                    .cara(4).vertice(2).z = 0.28575
                    .cara(4).vertice(3).x = 0.0
                    .cara(4).vertice(3).y = 1.143
                    .cara(4).vertice(3).z = 0.28575
                    .cara(4).vertice(4).x = 0.0
                    .cara(4).vertice(4).y = 1.143
                    .cara(4).vertice(4).z = 0.5715

                    '5 ABAJO
                    .cara(5).numero_de_vertices = 5
                    .cara(5).vertice(1).x = 1.143
                    .cara(5).vertice(1).y = 0.0
                    .cara(5).vertice(1).z = 0.0
                    .cara(5).vertice(2).x = 0.0
                    .cara(5).vertice(2).y = 0.0
                    .cara(5).vertice(2).z = 0.0
                    .cara(5).vertice(3).x = 0.0
                    .cara(5).vertice(3).y = 0.0
                    .cara(5).vertice(3).z = 0.28575
                    .cara(5).vertice(4).x = 0.0
                    .cara(5).vertice(4).y = 0.0
                    .cara(5).vertice(4).z = 0.5715
                    .cara(5).vertice(5).x = 1.143
                    .cara(5).vertice(5).y = 0.0
                    .cara(5).vertice(5).z = 0.5715

                    '6 izquierda
                    .cara(6).numero_de_vertices = 4
                    .cara(6).vertice(1).x = 1.143
                    .cara(6).vertice(1).y = 1.143
                    .cara(6).vertice(1).z = 0.0
                    .cara(6).vertice(2).x = 1.143
                    .cara(6).vertice(2).y = 0.0
                    .cara(6).vertice(2).z = 0.0
                    .cara(6).vertice(3).x = 1.143
                    .cara(6).vertice(3).y = 0.0
                    .cara(6).vertice(3).z = 0.5715
                    .cara(6).vertice(4).x = 1.143
                    .cara(6).vertice(4).y = 1.143
                    .cara(6).vertice(4).z = 0.5715


                    '7 cuheta grave
                    .cara(7).numero_de_vertices = 4
                    .cara(7).vertice(1).x = 0.0
                    .cara(7).vertice(1).y = 0.0
                    .cara(7).vertice(1).z = 0.5715
                    .cara(7).vertice(2).x = 0.0
                    .cara(7).vertice(2).y = 0.0
                    .cara(7).vertice(2).z = 0.28575
                    .cara(7).vertice(3).x = 0.0
                    .cara(7).vertice(3).y = 0.347502215281417
                    .cara(7).vertice(3).z = 0.28575
                    .cara(7).vertice(4).x = 0.0
                    .cara(7).vertice(4).y = 0.347502215281417
                    .cara(7).vertice(4).z = 0.5715

                    '8 cuheta medios
                    .cara(8).numero_de_vertices = 4
                    .cara(8).vertice(1).x = 0.0
                    .cara(8).vertice(1).y = 0.347502215281417
                    .cara(8).vertice(1).z = 0.5715
                    .cara(8).vertice(2).x = 0.0
                    .cara(8).vertice(2).y = 0.347502215281417
                    .cara(8).vertice(2).z = 0.28575
                    .cara(8).vertice(3).x = 0.0
                    .cara(8).vertice(3).y = 0.80117608298961
                    .cara(8).vertice(3).z = 0.28575
                    .cara(8).vertice(4).x = 0.0
                    .cara(8).vertice(4).y = 0.80117608298961
                    .cara(8).vertice(4).z = 0.5715

                    '9 cuheta agudos
                    .cara(9).numero_de_vertices = 4
                    .cara(9).vertice(1).x = 0.0
                    .cara(9).vertice(1).y = 0.347502215281417
                    .cara(9).vertice(1).z = 0.0
                    .cara(9).vertice(2).x = 0.0
                    .cara(9).vertice(2).y = 0.347502215281417
                    .cara(9).vertice(2).z = 0.28575
                    .cara(9).vertice(3).x = 0.0
                    .cara(9).vertice(3).y = 0.0
                    .cara(9).vertice(3).z = 0.28575
                    .cara(9).vertice(4).x = 0.0
                    .cara(9).vertice(4).y = 0.0
                    .cara(9).vertice(4).z = 0.0

                    '10 cuheta personalizadoa agudo
                    .cara(10).numero_de_vertices = 4
                    .cara(10).vertice(1).x = 0.0
                    .cara(10).vertice(1).y = 1.143
                    .cara(10).vertice(1).z = 0.0
                    .cara(10).vertice(2).x = 0.0
                    .cara(10).vertice(2).y = 1.143
                    .cara(10).vertice(2).z = 0.28575
                    .cara(10).vertice(3).x = 0.0
                    .cara(10).vertice(3).y = 0.80117608298961
                    .cara(10).vertice(3).z = 0.28575
                    .cara(10).vertice(4).x = 0.0
                    .cara(10).vertice(4).y = 0.80117608298961
                    .cara(10).vertice(4).z = 0.0

                    '11 cuheta personalizado GRAVE
                    .cara(11).numero_de_vertices = 4
                    .cara(11).vertice(1).x = 0.0
                    .cara(11).vertice(1).y = 0.80117608298961
                    .cara(11).vertice(1).z = 0.0
                    .cara(11).vertice(2).x = 0.0
                    .cara(11).vertice(2).y = 0.80117608298961
                    .cara(11).vertice(2).z = 0.28575
                    .cara(11).vertice(3).x = 0.0
                    .cara(11).vertice(3).y = 0.347502215281417
                    .cara(11).vertice(3).z = 0.28575
                    .cara(11).vertice(4).x = 0.0
                    .cara(11).vertice(4).y = 0.347502215281417
                    .cara(11).vertice(4).z = 0.0



                    ' From here the face count and faces 1 to 10 are written again. These are the
                    ' last writes, so this model ends with the same 10 faces as dbh218lc,
                    ' coordinate for coordinate. Face 11 keeps its values but lies above the
                    ' count.
                    .numero_de_caras = 10


                    ' The two procedures hold separate literals for their shapes. Editing one
                    ' shape leaves the other as it is, so a change meant for both must be made in
                    ' both places.
                    .cara(1).numero_de_vertices = 8
                    .cara(1).vertice(1).x = 4.48687753733305E-17
                    .cara(1).vertice(1).y = 0.203606544394605
                    .cara(1).vertice(1).z = 0.0
                    .cara(1).vertice(2).x = 0.0
                    .cara(1).vertice(2).y = 0.57
                    .cara(1).vertice(2).z = 0.0
                    .cara(1).vertice(3).x = -1.14300000667572
                    .cara(1).vertice(3).y = 0.57
                    .cara(1).vertice(3).z = 0.0
                    .cara(1).vertice(4).x = -1.14300000667572
                    .cara(1).vertice(4).y = -0.57300000667572
                    .cara(1).vertice(4).z = 0.0
                    .cara(1).vertice(5).x = 1.39972507059411E-16
                    .cara(1).vertice(5).y = -0.57300000667572
                    .cara(1).vertice(5).z = 0.0
                    .cara(1).vertice(6).x = 9.03435047305587E-17
                    .cara(1).vertice(6).y = -0.146379445189416
                    .cara(1).vertice(6).z = 0.0
                    .cara(1).vertice(7).x = 8.77282820326711E-17
                    .cara(1).vertice(7).y = -0.125023825975742
                    .cara(1).vertice(7).z = 0.0
                    .cara(1).vertice(8).x = 4.74839980712182E-17
                    .cara(1).vertice(8).y = 0.182250925180931
                    .cara(1).vertice(8).z = 0.0

                    '2 DERECHA HALF SPACE CON ESQUINAS
                    .cara(2).numero_de_vertices = 8
                    ' Vertex 1 is the top rear corner at z = 0.57150000333786. Face 3's vertex 2
                    ' and face 5's vertex 4 use the same point.
                    .cara(2).vertice(1).x = -1.14300000667572
                    .cara(2).vertice(1).y = 0.57
                    .cara(2).vertice(1).z = 0.57150000333786
                    .cara(2).vertice(2).x = 0.0
                    .cara(2).vertice(2).y = 0.57
                    .cara(2).vertice(2).z = 0.57150000333786
                    .cara(2).vertice(3).x = 4.48687753733305E-17
                    .cara(2).vertice(3).y = 0.203606544394605
                    .cara(2).vertice(3).z = 0.57150000333786
                    .cara(2).vertice(4).x = 4.74839980712182E-17
                    .cara(2).vertice(4).y = 0.182250925180931
                    .cara(2).vertice(4).z = 0.57150000333786
                    .cara(2).vertice(5).x = 8.77282820326711E-17
                    .cara(2).vertice(5).y = -0.125023825975742
                    .cara(2).vertice(5).z = 0.57150000333786
                    .cara(2).vertice(6).x = 9.03435047305587E-17
                    .cara(2).vertice(6).y = -0.146379445189416
                    .cara(2).vertice(6).z = 0.57150000333786
                    .cara(2).vertice(7).x = 1.39972507059411E-16
                    .cara(2).vertice(7).y = -0.57300000667572
                    .cara(2).vertice(7).z = 0.57150000333786
                    .cara(2).vertice(8).x = -1.14300000667572
                    .cara(2).vertice(8).y = -0.57300000667572
                    .cara(2).vertice(8).z = 0.57150000333786
                    '3 ARRIBA HALF SPACE CON ESQUINAS
                    .cara(3).numero_de_vertices = 4
                    ' All four corners lie at y = 0.57, spanning x from 0 to −1.14300000667572 and
                    ' z from 0 to 0.57150000333786. That gives an area of about 1.143 × 0.5715 ≈
                    ' 0.6532.
                    .cara(3).vertice(1).x = 0.0
                    .cara(3).vertice(1).y = 0.57
                    .cara(3).vertice(1).z = 0.57150000333786
                    .cara(3).vertice(2).x = -1.14300000667572
                    .cara(3).vertice(2).y = 0.57
                    .cara(3).vertice(2).z = 0.57150000333786
                    .cara(3).vertice(3).x = -1.14300000667572
                    .cara(3).vertice(3).y = 0.57
                    .cara(3).vertice(3).z = 0.0
                    .cara(3).vertice(4).x = 0.0
                    .cara(3).vertice(4).y = 0.57
                    .cara(3).vertice(4).z = 0.0
                    '4 DE LADO SIN ESQUINA
                    .cara(4).numero_de_vertices = 4
                    ' The bottom has the same x and z span as the top, with a front x of
                    ' 1.39972507059411E-16 instead of 0.0. Both values are zero within rounding.
                    .cara(4).vertice(1).x = -1.14300000667572
                    .cara(4).vertice(1).y = -0.57300000667572
                    .cara(4).vertice(1).z = 0.0
                    .cara(4).vertice(2).x = -1.14300000667572
                    .cara(4).vertice(2).y = -0.57300000667572
                    .cara(4).vertice(2).z = 0.57150000333786
                    .cara(4).vertice(3).x = 1.39972507059411E-16
                    .cara(4).vertice(3).y = -0.57300000667572
                    .cara(4).vertice(3).z = 0.57150000333786
                    .cara(4).vertice(4).x = 1.39972507059411E-16
                    .cara(4).vertice(4).y = -0.57300000667572
                    .cara(4).vertice(4).z = 0.0
                    '5 IZQUIERDA HALF SPACE CON ESQUINAS
                    .cara(5).numero_de_vertices = 4
                    ' The back spans y from −0.57300000667572 to 0.57, a height of
                    ' 1.14300000667572, and z from 0 to 0.57150000333786. It is therefore twice as
                    ' tall as it is wide.
                    .cara(5).vertice(1).x = -1.14300000667572
                    .cara(5).vertice(1).y = -0.57300000667572
                    .cara(5).vertice(1).z = 0.57150000333786
                    .cara(5).vertice(2).x = -1.14300000667572
                    .cara(5).vertice(2).y = -0.57300000667572
                    .cara(5).vertice(2).z = 0.0
                    .cara(5).vertice(3).x = -1.14300000667572
                    .cara(5).vertice(3).y = 0.57
                    .cara(5).vertice(3).z = 0.0
                    .cara(5).vertice(4).x = -1.14300000667572
                    .cara(5).vertice(4).y = 0.57
                    .cara(5).vertice(4).z = 0.57150000333786
                    '6 CUERNO AGUDOS
                    .cara(6).numero_de_vertices = 4
                    ' Faces 6 and 9 together cover the upper strip from z = 0 to 0.57150000333786,
                    ' split at 0.28575000166893. Faces 7 and 8 do the same for the lower strip.
                    .cara(6).vertice(1).x = 4.48687753733305E-17
                    .cara(6).vertice(1).y = 0.203606544394605
                    .cara(6).vertice(1).z = 0.57150000333786
                    .cara(6).vertice(2).x = 2.24343876866653E-17
                    .cara(6).vertice(2).y = 0.203606544394605
                    .cara(6).vertice(2).z = 0.28575000166893
                    .cara(6).vertice(3).x = 2.37419990356091E-17
                    .cara(6).vertice(3).y = 0.182250925180931
                    .cara(6).vertice(3).z = 0.28575000166893
                    .cara(6).vertice(4).x = 4.74839980712182E-17
                    .cara(6).vertice(4).y = 0.182250925180931
                    .cara(6).vertice(4).z = 0.57150000333786
                    '7 CUERNO GRAVES
                    .cara(7).numero_de_vertices = 4
                    ' The gap between the two strips is 0.182250925180931 + 0.125023825975742 ≈
                    ' 0.30727, measured from the lower edge of the upper strip to the upper edge
                    ' of the lower one.
                    .cara(7).vertice(1).x = 8.77282820326711E-17
                    .cara(7).vertice(1).y = -0.125023825975742
                    .cara(7).vertice(1).z = 0.57150000333786
                    .cara(7).vertice(2).x = 4.38641410163355E-17
                    .cara(7).vertice(2).y = -0.125023825975742
                    .cara(7).vertice(2).z = 0.28575000166893
                    .cara(7).vertice(3).x = 4.51717523652794E-17
                    .cara(7).vertice(3).y = -0.146379445189416
                    .cara(7).vertice(3).z = 0.28575000166893
                    .cara(7).vertice(4).x = 9.03435047305587E-17
                    .cara(7).vertice(4).y = -0.146379445189416
                    .cara(7).vertice(4).z = 0.57150000333786

                    '8 estreo cono
                    .cara(8).numero_de_vertices = 4
                    ' Face 8 runs from z = 0 to 0.28575000166893 and face 7 from there to
                    ' 0.57150000333786, so the two meet at the middle plane of face 10.
                    .cara(8).vertice(1).x = 9.03435047305587E-17
                    .cara(8).vertice(1).y = -0.146379445189416
                    .cara(8).vertice(1).z = 0.0
                    .cara(8).vertice(2).x = 4.51717523652794E-17
                    .cara(8).vertice(2).y = -0.146379445189416
                    .cara(8).vertice(2).z = 0.28575000166893
                    .cara(8).vertice(3).x = 4.38641410163355E-17
                    .cara(8).vertice(3).y = -0.125023825975742
                    .cara(8).vertice(3).z = 0.28575000166893
                    .cara(8).vertice(4).x = 8.77282820326711E-17
                    .cara(8).vertice(4).y = -0.125023825975742
                    .cara(8).vertice(4).z = 0.0


                    '9 estreo cono personalizado hacia arriba
                    .cara(9).numero_de_vertices = 4
                    ' As in face 6, x at z = 0.28575000166893 is half its z = 0 value here:
                    ' 2.37419990356091E-17 against 4.74839980712182E-17.
                    .cara(9).vertice(1).x = 4.74839980712182E-17
                    .cara(9).vertice(1).y = 0.182250925180931
                    .cara(9).vertice(1).z = 0.0
                    .cara(9).vertice(2).x = 2.37419990356091E-17
                    .cara(9).vertice(2).y = 0.182250925180931
                    .cara(9).vertice(2).z = 0.28575000166893
                    .cara(9).vertice(3).x = 2.24343876866653E-17
                    .cara(9).vertice(3).y = 0.203606544394605
                    .cara(9).vertice(3).z = 0.28575000166893
                    .cara(9).vertice(4).x = 4.48687753733305E-17
                    .cara(9).vertice(4).y = 0.203606544394605
                    .cara(9).vertice(4).z = 0.0

                    '10 cabi cub arriba
                    .cara(10).numero_de_vertices = 8
                    ' Face 10 is the last write in this procedure. With numero_de_caras at 10, the
                    ' model's final shape is the ten faces written since the count was set to 10.
                    .cara(10).vertice(1).x = -0.45
                    .cara(10).vertice(1).y = 0.553779244583864
                    .cara(10).vertice(1).z = 0.28575000166893
                    .cara(10).vertice(2).x = 0.0
                    .cara(10).vertice(2).y = 0.553779244583864
                    .cara(10).vertice(2).z = 0.28575000166893
                    .cara(10).vertice(3).x = 2.24343876866653E-17
                    .cara(10).vertice(3).y = 0.203606544394605
                    .cara(10).vertice(3).z = 0.28575000166893
                    .cara(10).vertice(4).x = 2.37419990356091E-17
                    .cara(10).vertice(4).y = 0.182250925180931
                    .cara(10).vertice(4).z = 0.28575000166893
                    .cara(10).vertice(5).x = 4.38641410163355E-17
                    .cara(10).vertice(5).y = -0.125023825975742
                    .cara(10).vertice(5).z = 0.28575000166893
                    .cara(10).vertice(6).x = 4.51717523652794E-17
                    .cara(10).vertice(6).y = -0.146379445189416
                    .cara(10).vertice(6).z = 0.28575000166893
                    ' The middle plane stops 0.573 − 0.546220755416136 ≈ 0.02678 above the bottom
                    ' face. Its top edge is 0.57 − 0.553779244583864 ≈ 0.01622 below the top face.
                    .cara(10).vertice(7).x = 0.0
                    .cara(10).vertice(7).y = -0.546220755416136
                    .cara(10).vertice(7).z = 0.28575000166893
                    .cara(10).vertice(8).x = -0.45
                    .cara(10).vertice(8).y = -0.546220755416136
                    .cara(10).vertice(8).z = 0.28575000166893


                End With
            End With


        End With

    End Sub
    
End Class
