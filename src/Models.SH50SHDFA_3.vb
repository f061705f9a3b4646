' Registers one speaker model with the shared model tables of Models: it takes the next slot in
' speakerModel, sets its scalar properties, loads the embedded sh50shdfa_3 text resource into that
' same slot, and then writes a fixed polyhedral shape into the model's forma. The shared counter
' numero_de_modelos_speaker is the only link between these steps. Each step addresses the model
' through the counter's current value, so the counter has to be incremented once before any of
' them and left alone until the routine ends. The geometry is written last, after the text load.
Imports System.Xml.Serialization
Imports System.IO

Partial Public Class Models
    ''' <summary>
    ''' Private and Shared, so it can only be called from inside Models and needs no instance. Every
    ''' call adds another model: nothing checks whether this model is already registered, so calling
    ''' it twice leaves two entries built from the same data in consecutive slots.
    ''' </summary>
    Private Shared Sub sh50shdfa_3()
        ' The increment comes first, so the counter always names the slot being filled. If it held
        ' 4 on entry, the model goes into slot 5 and the counter stays at 5 for later
        ' registrations. speakerModel must already be large enough for that index, or the next
        ' line throws IndexOutOfRangeException.
        numero_de_modelos_speaker += 1
        ' The label passed to the constructor is the only name given to this model here. Assigning
        ' a fresh Model replaces whatever object was in the slot.
        speakerModel(numero_de_modelos_speaker) = New Model("SH50 DFA 3")
        With speakerModel(numero_de_modelos_speaker)
            ' The product is zero whatever Constantes.factorLibrasKg holds, so the weight stored
            ' is always 0 kg.
            .setPesoKg(0 * Constantes.factorLibrasKg)
            ' A power rating of 0 is stored as given; no other value is computed here.
            .setPowerRating(0)
            ' Stores the slot index inside the model, so the model can report its own position in
            ' speakerModel. With the example above it becomes 5.
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(153)
            ' Selects the cluster type through a named constant of Model instead of a literal, so
            ' the type follows whatever value that constant is given.
            .setTipoCluster(Model.CLUSTER_SHDFA3)
        End With
        ' My.Resources exposes the embedded text as a String, and the StringReader lets the loader
        ' read it sequentially from the start without touching the file system.
        Dim speakerArrayLineReader As New IO.StringReader(My.Resources.sh50shdfa_3)
        ' The loader gets the reader and the slot index, so it fills the model created above and
        ' not some other entry. The order of the three steps decides which value wins. Anything
        ' the loader writes to weight, power, SPL or cluster type replaces the values set before
        ' it. Anything it writes into forma is in turn replaced by the assignments below.
        lee_txt_y_cargalo_a_modelo_caja_numero(speakerArrayLineReader, numero_de_modelos_speaker)
        ' Closing releases the reader once the loader returns. Any later read from this same
        ' reader would throw ObjectDisposedException, so the loader must not keep it for deferred
        ' reading.
        speakerArrayLineReader.Close()
        With speakerModel(numero_de_modelos_speaker)
            ' Every assignment from here on goes into forma of the model in the current slot. Each
            ' vertex is set one coordinate at a time, so the shape is built up directly inside the
            ' model's own arrays.
            With .forma
                ' The radiating vertex sits at x = -0.335 on the y = 0, z = 0 axis. That places it
                ' inside the x range the faces span, from about -0.773 up to about 0.
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.335
                .vertice_radiante.z = 0
                ' The count must match the highest face index filled below. Faces are numbered
                ' from 1 and run to 49, so cara must accept index 49. Any code that walks faces 1
                ' to numero_de_caras would skip faces written past this count and read stale data
                ' if the count were larger.
                .numero_de_caras = 49
                ' Faces 1 to 13 all lie between z = -0.690 and z = -0.355, below the z range of
                ' -0.35 to 0.35 used by faces 14 to 49. Each face lists its corners in order, and
                ' numero_de_vertices says how many of the vertice slots count. Face 1 is a
                ' vertical wall: both pairs of corners repeat the same x and y at z = -0.635 and z
                ' = -0.355.
                With .cara(1)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.772699355142179
                    .vertice(1).y = -0.180777259176367
                    .vertice(1).z = -0.635249973773956
                    .vertice(2).x = -0.650132244243142
                    .vertice(2).y = -0.077931241626521
                    .vertice(2).z = -0.635249973773956
                    .vertice(3).x = -0.650132244243142
                    .vertice(3).y = -0.077931241626521
                    .vertice(3).z = -0.355199973773956
                    .vertice(4).x = -0.772699355142179
                    .vertice(4).y = -0.180777259176367
                    .vertice(4).z = -0.355199973773956
                End With
                ' This quad joins the top edge of face 1 at z = -0.635 to an edge at z = -0.690
                ' that reaches out to (-0.604, -0.810) and (-0.060, -0.353). Corners shared with
                ' other faces are stored again per face, so moving a corner means editing every
                ' face that repeats it.
                With .cara(2)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.650132244243142
                    .vertice(1).y = -0.077931241626521
                    .vertice(1).z = -0.635249973773956
                    .vertice(2).x = -0.772699355142179
                    .vertice(2).y = -0.180777259176367
                    .vertice(2).z = -0.635249973773956
                    .vertice(3).x = -0.604116887284839
                    .vertice(3).y = -0.809510073280363
                    .vertice(3).z = -0.690199973773956
                    .vertice(4).x = -0.0602253326703653
                    .vertice(4).y = -0.35313087040292
                    .vertice(4).z = -0.690199973773956
                End With
                ' Flat wall in the plane x = -0.657, spanning y from -0.08 to 0.08 and z from
                ' -0.635 to -0.355. Its x differs from the -0.650 of faces 1 and 5, so its edges
                ' do not coincide with theirs.
                With .cara(3)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.656999997502565
                    .vertice(1).y = -0.08
                    .vertice(1).z = -0.635249973773956
                    .vertice(2).x = -0.656999997502565
                    .vertice(2).y = 0.08
                    .vertice(2).z = -0.635249973773956
                    .vertice(3).x = -0.656999997502565
                    .vertice(3).y = 0.08
                    .vertice(3).z = -0.355199973773956
                    .vertice(4).x = -0.656999997502565
                    .vertice(4).y = -0.08
                    .vertice(4).z = -0.355199973773956
                End With
                ' Joins the z = -0.635 edge of face 3, with y at ±0.08, to a wider edge at x =
                ' -0.067 and z = -0.690 with y at ±0.355. Over that x distance of 0.59, the width
                ' grows from 0.16 to 0.71.
                With .cara(4)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.656999997502565
                    .vertice(1).y = 0.08
                    .vertice(1).z = -0.635249973773956
                    .vertice(2).x = -0.656999997502565
                    .vertice(2).y = -0.08
                    .vertice(2).z = -0.635249973773956
                    .vertice(3).x = -0.0669999975025653
                    .vertice(3).y = -0.355
                    .vertice(3).z = -0.690199973773956
                    .vertice(4).x = -0.0669999975025653
                    .vertice(4).y = 0.355
                    .vertice(4).z = -0.690199973773956
                End With
                ' Face 1 with y negated and its corners listed in reverse order. A reflection
                ' flips the winding of a polygon, and reversing the list flips it back, so both
                ' faces keep the same winding sense. Mirrored edits need the same treatment.
                With .cara(5)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.650132244243142
                    .vertice(1).y = 0.077931241626521
                    .vertice(1).z = -0.635249973773956
                    .vertice(2).x = -0.772699355142179
                    .vertice(2).y = 0.180777259176367
                    .vertice(2).z = -0.635249973773956
                    .vertice(3).x = -0.772699355142179
                    .vertice(3).y = 0.180777259176367
                    .vertice(3).z = -0.355199973773956
                    .vertice(4).x = -0.650132244243142
                    .vertice(4).y = 0.077931241626521
                    .vertice(4).z = -0.355199973773956
                End With
                ' Face 2 reflected in y, with the corner order reversed as for face 5. One corner
                ' is written -0.60411688728484 here and -0.604116887284839 in face 2, so an exact
                ' equality test between mirrored corners fails.
                With .cara(6)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.772699355142179
                    .vertice(1).y = 0.180777259176367
                    .vertice(1).z = -0.635249973773956
                    .vertice(2).x = -0.650132244243142
                    .vertice(2).y = 0.077931241626521
                    .vertice(2).z = -0.635249973773956
                    .vertice(3).x = -0.0602253326703653
                    .vertice(3).y = 0.35313087040292
                    .vertice(3).z = -0.690199973773956
                    .vertice(4).x = -0.60411688728484
                    .vertice(4).y = 0.809510073280363
                    .vertice(4).z = -0.690199973773956
                End With
                ' Wall along the +y side, joining (-0.604, 0.810) and (-0.060, 0.353) at z =
                ' -0.690 to corners slightly further out at z = -0.355.
                With .cara(7)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.578405382897378
                    .vertice(1).y = 0.840151851005122
                    .vertice(1).z = -0.355199973773956
                    .vertice(2).x = -0.60411688728484
                    .vertice(2).y = 0.809510073280363
                    .vertice(2).z = -0.690199973773956
                    .vertice(3).x = -0.0602253326703653
                    .vertice(3).y = 0.35313087040292
                    .vertice(3).z = -0.690199973773956
                    .vertice(4).x = -0.0345138282829043
                    .vertice(4).y = 0.383772648127679
                    .vertice(4).z = -0.355199973773956
                End With
                ' Front wall spanning y from -0.355 to 0.355. Its x moves from -0.067 at z =
                ' -0.690 to -0.027 at z = -0.355, so it leans by 0.04 in x over 0.335 in z.
                With .cara(8)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0269999975025653
                    .vertice(1).y = 0.355
                    .vertice(1).z = -0.355199973773956
                    .vertice(2).x = -0.0669999975025653
                    .vertice(2).y = 0.355
                    .vertice(2).z = -0.690199973773956
                    .vertice(3).x = -0.0669999975025653
                    .vertice(3).y = -0.355
                    .vertice(3).z = -0.690199973773956
                    .vertice(4).x = -0.0269999975025653
                    .vertice(4).y = -0.355
                    .vertice(4).z = -0.355199973773956
                End With
                ' Face 7 reflected in y, with the corners in reverse order.
                With .cara(9)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0345138282829043
                    .vertice(1).y = -0.383772648127679
                    .vertice(1).z = -0.355199973773956
                    .vertice(2).x = -0.0602253326703653
                    .vertice(2).y = -0.35313087040292
                    .vertice(2).z = -0.690199973773956
                    .vertice(3).x = -0.604116887284839
                    .vertice(3).y = -0.809510073280363
                    .vertice(3).z = -0.690199973773956
                    .vertice(4).x = -0.578405382897378
                    .vertice(4).y = -0.840151851005122
                    .vertice(4).z = -0.355199973773956
                End With
                ' Faces 10 to 13 are triangles, so numero_de_vertices is 3 and only slots 1 to 3
                ' are written. A fourth slot left over from other data is not part of these faces
                ' as long as readers stop at the count.
                With .cara(10)
                    .numero_de_vertices = 3
                    .vertice(1).x = -0.604116887284839
                    .vertice(1).y = -0.809510073280363
                    .vertice(1).z = -0.690199973773956
                    .vertice(2).x = -0.772699355142179
                    .vertice(2).y = -0.180777259176367
                    .vertice(2).z = -0.355199973773956
                    .vertice(3).x = -0.578405382897378
                    .vertice(3).y = -0.840151851005122
                    .vertice(3).z = -0.355199973773956
                End With
                ' Shares the edge from (-0.604, -0.810, -0.690) to (-0.773, -0.181, -0.355) with
                ' face 10. Together the two triangles close the gap at the -y outer corner.
                With .cara(11)
                    .numero_de_vertices = 3
                    .vertice(1).x = -0.772699355142179
                    .vertice(1).y = -0.180777259176367
                    .vertice(1).z = -0.355199973773956
                    .vertice(2).x = -0.604116887284839
                    .vertice(2).y = -0.809510073280363
                    .vertice(2).z = -0.690199973773956
                    .vertice(3).x = -0.772699355142179
                    .vertice(3).y = -0.180777259176367
                    .vertice(3).z = -0.635249973773956
                End With
                ' Faces 12 and 13 repeat the pair 10 and 11 on the +y side, using the +y spelling
                ' -0.60411688728484 of the x coordinate.
                With .cara(12)
                    .numero_de_vertices = 3
                    .vertice(1).x = -0.772699355142179
                    .vertice(1).y = 0.180777259176367
                    .vertice(1).z = -0.355199973773956
                    .vertice(2).x = -0.60411688728484
                    .vertice(2).y = 0.809510073280363
                    .vertice(2).z = -0.690199973773956
                    .vertice(3).x = -0.578405382897378
                    .vertice(3).y = 0.840151851005122
                    .vertice(3).z = -0.355199973773956
                End With
                With .cara(13)
                    .numero_de_vertices = 3
                    .vertice(1).x = -0.60411688728484
                    .vertice(1).y = 0.809510073280363
                    .vertice(1).z = -0.690199973773956
                    .vertice(2).x = -0.772699355142179
                    .vertice(2).y = 0.180777259176367
                    .vertice(2).z = -0.355199973773956
                    .vertice(3).x = -0.772699355142179
                    .vertice(3).y = 0.180777259176367
                    .vertice(3).z = -0.635249973773956
                End With
                ' Faces 14 to 17 form a four-sided tube in the +y region. The small end, at
                ' (-0.632, 0.302) and (-0.555, 0.238), has z at ±0.05. It widens to the large end,
                ' at (-0.589, 0.819) and (-0.053, 0.369), where z is ±0.35.
                With .cara(14)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.631702216231247
                    .vertice(1).y = 0.302139391213163
                    .vertice(1).z = 0.05
                    .vertice(2).x = -0.58935927522566
                    .vertice(2).y = 0.8193188913357
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.58935927522566
                    .vertice(3).y = 0.8193188913357
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.631702216231247
                    .vertice(4).y = 0.302139391213163
                    .vertice(4).z = -0.05
                End With
                ' Upper side of that tube, running from the z = 0.05 edge of the small end to the
                ' z = 0.35 edge of the large end.
                With .cara(15)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.555097771919349
                    .vertice(1).y = 0.237860630244509
                    .vertice(1).z = 0.05
                    .vertice(2).x = -0.0531281650423753
                    .vertice(2).y = 0.369367564555122
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.58935927522566
                    .vertice(3).y = 0.8193188913357
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.631702216231247
                    .vertice(4).y = 0.302139391213163
                    .vertice(4).z = 0.05
                End With
                ' Lower side, the counterpart of face 15 at negative z.
                With .cara(16)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0531281650423753
                    .vertice(1).y = 0.369367564555122
                    .vertice(1).z = -0.35
                    .vertice(2).x = -0.555097771919349
                    .vertice(2).y = 0.237860630244509
                    .vertice(2).z = -0.05
                    .vertice(3).x = -0.631702216231247
                    .vertice(3).y = 0.302139391213163
                    .vertice(3).z = -0.05
                    .vertice(4).x = -0.58935927522566
                    .vertice(4).y = 0.8193188913357
                    .vertice(4).z = -0.35
                End With
                With .cara(17)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.555097771919349
                    .vertice(1).y = 0.237860630244509
                    .vertice(1).z = -0.05
                    .vertice(2).x = -0.0531281650423753
                    .vertice(2).y = 0.369367564555122
                    .vertice(2).z = -0.35
                    .vertice(3).x = -0.0531281650423753
                    .vertice(3).y = 0.369367564555122
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.555097771919349
                    .vertice(4).y = 0.237860630244509
                    .vertice(4).z = 0.05
                End With
                ' Faces 18 to 21 form a central tube with square cross sections. At x ≈ -0.4734
                ' the section spans ±0.05 in y and z, which is 0.1 by 0.1. At x ≈ -0.05 it spans
                ' ±0.35, which is 0.7 by 0.7. So it widens by 0.6 over an x distance of about
                ' 0.4234. This face is the +z side.
                With .cara(18)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.473399996757507
                    .vertice(1).y = -0.05
                    .vertice(1).z = 0.05
                    .vertice(2).x = -0.0499999967575073
                    .vertice(2).y = -0.35
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0499999967575073
                    .vertice(3).y = 0.35
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.473399996757507
                    .vertice(4).y = 0.05
                    .vertice(4).z = 0.05
                End With
                ' +y side of the central tube; face 20 is the -z side and face 21 the -y side.
                With .cara(19)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0499999967575073
                    .vertice(1).y = 0.35
                    .vertice(1).z = -0.35
                    .vertice(2).x = -0.473399996757507
                    .vertice(2).y = 0.05
                    .vertice(2).z = -0.05
                    .vertice(3).x = -0.473399996757507
                    .vertice(3).y = 0.05
                    .vertice(3).z = 0.05
                    .vertice(4).x = -0.0499999967575073
                    .vertice(4).y = 0.35
                    .vertice(4).z = 0.35
                End With
                With .cara(20)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0499999967575073
                    .vertice(1).y = -0.35
                    .vertice(1).z = -0.35
                    .vertice(2).x = -0.473399996757507
                    .vertice(2).y = -0.05
                    .vertice(2).z = -0.05
                    .vertice(3).x = -0.473399996757507
                    .vertice(3).y = 0.05
                    .vertice(3).z = -0.05
                    .vertice(4).x = -0.0499999967575073
                    .vertice(4).y = 0.35
                    .vertice(4).z = -0.35
                End With
                With .cara(21)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.473399996757507
                    .vertice(1).y = -0.05
                    .vertice(1).z = -0.05
                    .vertice(2).x = -0.0499999967575073
                    .vertice(2).y = -0.35
                    .vertice(2).z = -0.35
                    .vertice(3).x = -0.0499999967575073
                    .vertice(3).y = -0.35
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.473399996757507
                    .vertice(4).y = -0.05
                    .vertice(4).z = 0.05
                End With
                ' Faces 22 to 25 repeat the tube of faces 14 to 17 with y negated. Here the y
                ' value -0.369367564555123 ends in 3, while the +y faces write 0.369367564555122.
                With .cara(22)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.555097771919349
                    .vertice(1).y = -0.237860630244509
                    .vertice(1).z = 0.05
                    .vertice(2).x = -0.0531281650423753
                    .vertice(2).y = -0.369367564555123
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0531281650423753
                    .vertice(3).y = -0.369367564555123
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.555097771919349
                    .vertice(4).y = -0.237860630244509
                    .vertice(4).z = -0.05
                End With
                With .cara(23)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.631702216231247
                    .vertice(1).y = -0.302139391213163
                    .vertice(1).z = 0.05
                    .vertice(2).x = -0.58935927522566
                    .vertice(2).y = -0.8193188913357
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0531281650423753
                    .vertice(3).y = -0.369367564555123
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.555097771919349
                    .vertice(4).y = -0.237860630244509
                    .vertice(4).z = 0.05
                End With
                With .cara(24)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.58935927522566
                    .vertice(1).y = -0.8193188913357
                    .vertice(1).z = -0.35
                    .vertice(2).x = -0.631702216231247
                    .vertice(2).y = -0.302139391213163
                    .vertice(2).z = -0.05
                    .vertice(3).x = -0.555097771919349
                    .vertice(3).y = -0.237860630244509
                    .vertice(3).z = -0.05
                    .vertice(4).x = -0.0531281650423753
                    .vertice(4).y = -0.369367564555123
                    .vertice(4).z = -0.35
                End With
                With .cara(25)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.631702216231247
                    .vertice(1).y = -0.302139391213163
                    .vertice(1).z = -0.05
                    .vertice(2).x = -0.58935927522566
                    .vertice(2).y = -0.8193188913357
                    .vertice(2).z = -0.35
                    .vertice(3).x = -0.58935927522566
                    .vertice(3).y = -0.8193188913357
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.631702216231247
                    .vertice(4).y = -0.302139391213163
                    .vertice(4).z = 0.05
                End With
                ' Strip wall between (-0.0531, -0.3694) and (-0.0210, -0.4077), over z from -0.35
                ' to 0.35. Its width is the square root of 0.0321² + 0.0383², about 0.05.
                With .cara(26)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0531281650423753
                    .vertice(1).y = -0.369367564555123
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.0209887845580483
                    .vertice(2).y = -0.407669786711071
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0209887845580483
                    .vertice(3).y = -0.407669786711071
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.0531281650423753
                    .vertice(4).y = -0.369367564555123
                    .vertice(4).z = -0.35
                End With
                ' Cap at z = 0.35 over the band between the large end of the -y tube and the strip
                ' of face 26. Face 34 repeats it at z = -0.35.
                With .cara(27)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0209887845580483
                    .vertice(1).y = -0.407669786711071
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.0531281650423753
                    .vertice(2).y = -0.369367564555123
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.58935927522566
                    .vertice(3).y = -0.8193188913357
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.557219894741333
                    .vertice(4).y = -0.857621113491649
                    .vertice(4).z = 0.35
                End With
                ' Cap at z = 0.35 across the front, spanning x from -0.0499999967575073 to
                ' 0.00000000324249266325793. That is 0.05 in x, matching the strip width of face
                ' 26, over y from -0.35 to 0.35.
                With .cara(28)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0499999967575073
                    .vertice(1).y = -0.35
                    .vertice(1).z = 0.35
                    .vertice(2).x = 0.00000000324249266325793
                    .vertice(2).y = -0.35
                    .vertice(2).z = 0.35
                    .vertice(3).x = 0.00000000324249266325793
                    .vertice(3).y = 0.35
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.0499999967575073
                    .vertice(4).y = 0.35
                    .vertice(4).z = 0.35
                End With
                ' Side wall in the plane y = -0.35, over the same 0.05 x span and z from -0.35 to
                ' 0.35. Face 40 is the matching wall at y = 0.35.
                With .cara(29)
                    .numero_de_vertices = 4
                    .vertice(1).x = 0.00000000324249266325793
                    .vertice(1).y = -0.35
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.0499999967575073
                    .vertice(2).y = -0.35
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0499999967575073
                    .vertice(3).y = -0.35
                    .vertice(3).z = -0.35
                    .vertice(4).x = 0.00000000324249266325793
                    .vertice(4).y = -0.35
                    .vertice(4).z = -0.35
                End With
                ' Cap at z = 0.35 on the -y side, bounded by the outer edge near x = -0.76 and the
                ' large end of the -y tube. Face 45 covers the same outline at z = -0.35.
                With .cara(30)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.649462952712018
                    .vertice(1).y = -0.0865074913475341
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.764369619179864
                    .vertice(2).y = -0.182925632800515
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.58935927522566
                    .vertice(3).y = -0.8193188913357
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.0531281650423753
                    .vertice(4).y = -0.369367564555123
                    .vertice(4).z = 0.35
                End With
                With .cara(31)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.764369619179864
                    .vertice(1).y = -0.182925632800515
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.649462952712018
                    .vertice(2).y = -0.0865074913475341
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.649462952712018
                    .vertice(3).y = -0.0865074913475341
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.764369619179864
                    .vertice(4).y = -0.182925632800515
                    .vertice(4).z = -0.35
                End With
                ' Thin triangle at z = 0.35. Its corners differ in x by only about 0.0005, and it
                ' joins the slightly offset corner (-0.6495, -0.0752) to the corners at (-0.65,
                ' ±0.075).
                With .cara(32)
                    .numero_de_vertices = 3
                    .vertice(1).x = -0.649999996757507
                    .vertice(1).y = 0.075
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.649500456050812
                    .vertice(2).y = -0.0752289561572351
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.649999996757507
                    .vertice(3).y = -0.075
                    .vertice(3).z = 0.35
                End With
                With .cara(33)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.649500456050812
                    .vertice(1).y = -0.0752289561572351
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.649999996757507
                    .vertice(2).y = 0.075
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0499999967575073
                    .vertice(3).y = 0.35
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.0499999967575073
                    .vertice(4).y = -0.35
                    .vertice(4).z = 0.35
                End With
                ' Repeats face 27 at z = -0.35, with the corners in an order that gives the
                ' opposite winding to face 27.
                With .cara(34)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.557219894741333
                    .vertice(1).y = -0.857621113491649
                    .vertice(1).z = -0.35
                    .vertice(2).x = -0.58935927522566
                    .vertice(2).y = -0.8193188913357
                    .vertice(2).z = -0.35
                    .vertice(3).x = -0.0531281650423753
                    .vertice(3).y = -0.369367564555123
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.0209887845580483
                    .vertice(4).y = -0.407669786711071
                    .vertice(4).z = -0.35
                End With
                With .cara(35)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.58935927522566
                    .vertice(1).y = -0.8193188913357
                    .vertice(1).z = -0.35
                    .vertice(2).x = -0.557219894741333
                    .vertice(2).y = -0.857621113491649
                    .vertice(2).z = -0.35
                    .vertice(3).x = -0.557219894741333
                    .vertice(3).y = -0.857621113491649
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.58935927522566
                    .vertice(4).y = -0.8193188913357
                    .vertice(4).z = 0.35
                End With
                ' Cap at z = 0.35 on the +y side, the y-negated counterpart of face 30. Here the x
                ' value is written -0.649462952712017, where faces 30 and 49 use
                ' -0.649462952712018.
                With .cara(36)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.764369619179864
                    .vertice(1).y = 0.182925632800515
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.58935927522566
                    .vertice(2).y = 0.8193188913357
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0531281650423753
                    .vertice(3).y = 0.369367564555122
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.649462952712017
                    .vertice(4).y = 0.0865074913475341
                    .vertice(4).z = 0.35
                End With
                With .cara(37)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.58935927522566
                    .vertice(1).y = 0.8193188913357
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.764369619179864
                    .vertice(2).y = 0.182925632800515
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.764369619179864
                    .vertice(3).y = 0.182925632800515
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.58935927522566
                    .vertice(4).y = 0.8193188913357
                    .vertice(4).z = -0.35
                End With
                With .cara(38)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.557219894741333
                    .vertice(1).y = 0.857621113491649
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.58935927522566
                    .vertice(2).y = 0.8193188913357
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.58935927522566
                    .vertice(3).y = 0.8193188913357
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.557219894741333
                    .vertice(4).y = 0.857621113491649
                    .vertice(4).z = -0.35
                End With
                With .cara(39)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.58935927522566
                    .vertice(1).y = 0.8193188913357
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.557219894741333
                    .vertice(2).y = 0.857621113491649
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0209887845580483
                    .vertice(3).y = 0.407669786711072
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.0531281650423753
                    .vertice(4).y = 0.369367564555122
                    .vertice(4).z = 0.35
                End With
                With .cara(40)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0499999967575073
                    .vertice(1).y = 0.35
                    .vertice(1).z = 0.35
                    .vertice(2).x = 0.00000000324249266325793
                    .vertice(2).y = 0.35
                    .vertice(2).z = 0.35
                    .vertice(3).x = 0.00000000324249266325793
                    .vertice(3).y = 0.35
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.0499999967575073
                    .vertice(4).y = 0.35
                    .vertice(4).z = -0.35
                End With
                With .cara(41)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0531281650423753
                    .vertice(1).y = 0.369367564555122
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.0209887845580483
                    .vertice(2).y = 0.407669786711072
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0209887845580483
                    .vertice(3).y = 0.407669786711072
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.0531281650423753
                    .vertice(4).y = 0.369367564555122
                    .vertice(4).z = -0.35
                End With
                With .cara(42)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.557219894741333
                    .vertice(1).y = 0.857621113491649
                    .vertice(1).z = -0.35
                    .vertice(2).x = -0.58935927522566
                    .vertice(2).y = 0.8193188913357
                    .vertice(2).z = -0.35
                    .vertice(3).x = -0.0531281650423753
                    .vertice(3).y = 0.369367564555122
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.0209887845580483
                    .vertice(4).y = 0.407669786711072
                    .vertice(4).z = -0.35
                End With
                ' Wall in the plane x = -0.65 between y = -0.075 and y = 0.075, over the full z
                ' span from -0.35 to 0.35.
                With .cara(43)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.649999996757507
                    .vertice(1).y = 0.075
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.649999996757507
                    .vertice(2).y = -0.075
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.649999996757507
                    .vertice(3).y = -0.075
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.649999996757507
                    .vertice(4).y = 0.075
                    .vertice(4).z = -0.35
                End With
                With .cara(44)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.764369619179864
                    .vertice(1).y = 0.182925632800515
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.649462952712017
                    .vertice(2).y = 0.0865074913475341
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.649462952712017
                    .vertice(3).y = 0.0865074913475341
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.764369619179864
                    .vertice(4).y = 0.182925632800515
                    .vertice(4).z = -0.35
                End With
                With .cara(45)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.58935927522566
                    .vertice(1).y = -0.8193188913357
                    .vertice(1).z = -0.35
                    .vertice(2).x = -0.764369619179864
                    .vertice(2).y = -0.182925632800515
                    .vertice(2).z = -0.35
                    .vertice(3).x = -0.649462952712018
                    .vertice(3).y = -0.0865074913475341
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.0531281650423753
                    .vertice(4).y = -0.369367564555123
                    .vertice(4).z = -0.35
                End With
                With .cara(46)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.764369619179864
                    .vertice(1).y = -0.182925632800515
                    .vertice(1).z = -0.35
                    .vertice(2).x = -0.58935927522566
                    .vertice(2).y = -0.8193188913357
                    .vertice(2).z = -0.35
                    .vertice(3).x = -0.58935927522566
                    .vertice(3).y = -0.8193188913357
                    .vertice(3).z = 0.35
                    .vertice(4).x = -0.764369619179864
                    .vertice(4).y = -0.182925632800515
                    .vertice(4).z = 0.35
                End With
                ' Wall from (-0.05, 0.35) back to (-0.65, 0.075), over the full z span.
                With .cara(47)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.0499999967575073
                    .vertice(1).y = 0.35
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.649999996757507
                    .vertice(2).y = 0.075
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.649999996757507
                    .vertice(3).y = 0.075
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.0499999967575073
                    .vertice(4).y = 0.35
                    .vertice(4).z = -0.35
                End With
                ' Five corners: the -y wall between (-0.65, -0.075) and (-0.05, -0.35) also passes
                ' through the offset corner (-0.6495, -0.0752) at z = 0.35. The vertice array must
                ' accept index 5, and readers must use numero_de_vertices rather than assume four
                ' corners.
                With .cara(48)
                    .numero_de_vertices = 5
                    .vertice(1).x = -0.649500456050812
                    .vertice(1).y = -0.0752289561572351
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.0499999967575073
                    .vertice(2).y = -0.35
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0499999967575073
                    .vertice(3).y = -0.35
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.649999996757507
                    .vertice(4).y = -0.075
                    .vertice(4).z = -0.35
                    .vertice(5).x = -0.649999996757507
                    .vertice(5).y = -0.075
                    .vertice(5).z = 0.35
                End With
                ' Last face: the wall along the -y inner edge, from (-0.6495, -0.0865) to
                ' (-0.0531, -0.3694) over the full z span. Its index matches numero_de_caras = 49,
                ' so adding a face means raising that count too.
                With .cara(49)
                    .numero_de_vertices = 4
                    .vertice(1).x = -0.649462952712018
                    .vertice(1).y = -0.0865074913475341
                    .vertice(1).z = 0.35
                    .vertice(2).x = -0.0531281650423753
                    .vertice(2).y = -0.369367564555123
                    .vertice(2).z = 0.35
                    .vertice(3).x = -0.0531281650423753
                    .vertice(3).y = -0.369367564555123
                    .vertice(3).z = -0.35
                    .vertice(4).x = -0.649462952712018
                    .vertice(4).y = -0.0865074913475341
                    .vertice(4).z = -0.35
                End With

            End With
        End With
    End Sub

End Class
