' Adds one speaker model to the shared speakerModel array. The sub raises the shared counter
' numero_de_modelos_speaker and builds a Model in the new slot. It then sets the model's ratings
' and cluster data and passes the embedded text resource sh50_3 to
' lee_txt_y_cargalo_a_modelo_caja_numero. Last, it writes a 38-face outline into the model's
' forma. Because the counter and the array are shared, each call to sh50_3 takes a new slot
' instead of overwriting an earlier entry. The geometry is written after the text load, so it has
' the final say on every forma field it assigns.
Partial Public Class Models

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect lands on the shared counter and on
    ''' the speakerModel entry it creates. Calling it twice makes two separate "SH50 3" entries at
    ''' consecutive indexes.
    ''' </summary>
    Private Shared Sub sh50_3()
        ' The counter is raised before it is read, so the new slot is one past the previous count:
        ' a count of 4 becomes 5 and this model goes to speakerModel(5). Nothing here resizes
        ' speakerModel, so the array must already be large enough for that index.
        numero_de_modelos_speaker += 1
        ' The index is copied once into c, so every later line works on the same slot even though
        ' the counter is shared.
        Dim c As Integer = numero_de_modelos_speaker
        ' A fresh Model replaces whatever object was in this slot, and "SH50 3" is the only name
        ' given to it here.
        speakerModel(c) = New Model("SH50 3")
        ' The slot number is stored inside the model itself, so code that holds only the Model can
        ' find its way back to speakerModel(c). The two values must stay equal if entries are ever
        ' moved.
        speakerModel(c).numeroDeListaEnDirect = c
        ' setMaxSpl receives the literal 142.5 unchanged, and so does setPowerRating with 1000.0
        ' below. Only the weight passes through a conversion factor.
        speakerModel(c).setMaxSpl(142.5)
        ' The raw figure 142.0 is multiplied by Constantes.factorLibrasKg before it is stored, so
        ' the stored weight follows whatever that constant holds: with a factor f, the value
        ' passed is 142·f.
        speakerModel(c).setPesoKg(Constantes.factorLibrasKg * 142.0)
        speakerModel(c).setPowerRating(1000.0)
        ' The cluster type and the base model name "SH50" are set together here, before the
        ' resource is read.
        speakerModel(c).setTipoCluster(Model.CLUSTER_3)
        speakerModel(c).nombreModeloBaseDeCluster = "SH50"
        ' The embedded text resource is wrapped in a StringReader so it can be read as a text
        ' stream. The reader and the slot index c are handed over together, so the loaded data
        ' goes into this same model.
        Dim d As New System.IO.StringReader(My.Resources.sh50_3)
        lee_txt_y_cargalo_a_modelo_caja_numero(d, c)
        ' The reader is closed once the loader returns and is not used again.
        d.Close()


        ' The shape is assigned after the resource load, so any value the loader placed in these
        ' same forma fields is replaced by the values below.
        With speakerModel(c)
            ' Inside this inner With, each leading dot refers to speakerModel(c).forma, so every
            ' assignment below fills that one shape object.
            With .forma
                ' The radiating vertex is at x = -0.335 with y = 0 and z = 0. That lies inside the
                ' x range the faces cover, about -0.764 to 0, and on the y = 0, z = 0 line around
                ' which the faces are spread.
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.335
                .vertice_radiante.z = 0
                ' Holds 38, matching the faces cara(1) through cara(38) filled below. Faces are
                ' numbered from 1, and each face's vertices run from 1 up to its
                ' numero_de_vertices.
                .numero_de_caras = 38
                ' All six vertices of face 1 share z = 0.35, so the face is flat in that plane.
                ' Its first corner (-0.0527943268242443, 0.355992442271144, 0.35) is repeated
                ' exactly in faces 2, 8, 11, 27 and 29. Moving a shared corner means editing every
                ' face that lists it, or the faces no longer meet.
                .cara(1).numero_de_vertices = 6
                .cara(1).vertice(1).x = -0.0527943268242443
                .cara(1).vertice(1).y = 0.355992442271144
                .cara(1).vertice(1).z = 0.35
                .cara(1).vertice(2).x = -0.507434324970522
                .cara(1).vertice(2).y = 0.140342599569035
                .cara(1).vertice(2).z = 0.35
                .cara(1).vertice(3).x = -0.649999996757507
                .cara(1).vertice(3).y = 0.075
                .cara(1).vertice(3).z = 0.35
                .cara(1).vertice(4).x = -0.649999996757507
                .cara(1).vertice(4).y = 0.0738631260497589
                .cara(1).vertice(4).z = 0.35
                .cara(1).vertice(5).x = -0.764035780961733
                .cara(1).vertice(5).y = 0.169550510516537
                .cara(1).vertice(5).z = 0.35
                .cara(1).vertice(6).x = -0.589025437007528
                .cara(1).vertice(6).y = 0.805943769051722
                .cara(1).vertice(6).z = 0.35
                ' Face 2 pairs points at z = 0.35 with copies at z = -0.35 that have the same x
                ' and y, so it is a wall running straight through the full depth of 0.7.
                .cara(2).numero_de_vertices = 5
                .cara(2).vertice(1).x = -0.649129114493886
                .cara(2).vertice(1).y = 0.0731323690635557
                .cara(2).vertice(1).z = 0.35
                .cara(2).vertice(2).x = -0.507434324970522
                .cara(2).vertice(2).y = 0.140342599569035
                .cara(2).vertice(2).z = 0.35
                .cara(2).vertice(3).x = -0.0527943268242443
                .cara(2).vertice(3).y = 0.355992442271144
                .cara(2).vertice(3).z = 0.35
                .cara(2).vertice(4).x = -0.0527943268242443
                .cara(2).vertice(4).y = 0.355992442271144
                .cara(2).vertice(4).z = -0.35
                .cara(2).vertice(5).x = -0.649129114493886
                .cara(2).vertice(5).y = 0.0731323690635557
                .cara(2).vertice(5).z = -0.35
                ' Face 3 bridges two points about 0.001 apart, (-0.649129114493886,
                ' 0.0731323690635557) and (-0.649999996757507, 0.0738631260497589). It joins them
                ' to the corner (-0.507434324970522, 0.140342599569035), which faces 1, 2 and 4
                ' also use.
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = -0.649129114493886
                .cara(3).vertice(1).y = 0.0731323690635557
                .cara(3).vertice(1).z = 0.35
                .cara(3).vertice(2).x = -0.649999996757507
                .cara(3).vertice(2).y = 0.0738631260497589
                .cara(3).vertice(2).z = 0.35
                .cara(3).vertice(3).x = -0.649999996757507
                .cara(3).vertice(3).y = 0.075
                .cara(3).vertice(3).z = 0.35
                .cara(3).vertice(4).x = -0.507434324970522
                .cara(3).vertice(4).y = 0.140342599569035
                .cara(3).vertice(4).z = 0.35
                ' Face 4 has the most vertices, seven, all at z = 0.35. Its last two vertices span
                ' y = 0.35 to -0.35 at x = -0.0499999967575073, the same edge that faces 14 and 36
                ' share.
                .cara(4).numero_de_vertices = 7
                .cara(4).vertice(1).x = -0.649999996757507
                .cara(4).vertice(1).y = -0.075
                .cara(4).vertice(1).z = 0.35
                .cara(4).vertice(2).x = -0.649999996757507
                .cara(4).vertice(2).y = -0.0738631260497588
                .cara(4).vertice(2).z = 0.35
                .cara(4).vertice(3).x = -0.649999996757507
                .cara(4).vertice(3).y = 0.0738631260497589
                .cara(4).vertice(3).z = 0.35
                .cara(4).vertice(4).x = -0.649129114493886
                .cara(4).vertice(4).y = 0.0731323690635557
                .cara(4).vertice(4).z = 0.35
                .cara(4).vertice(5).x = -0.507434324970522
                .cara(4).vertice(5).y = 0.140342599569035
                .cara(4).vertice(5).z = 0.35
                .cara(4).vertice(6).x = -0.0499999967575073
                .cara(4).vertice(6).y = 0.35
                .cara(4).vertice(6).z = 0.35
                .cara(4).vertice(7).x = -0.0499999967575073
                .cara(4).vertice(7).y = -0.35
                .cara(4).vertice(7).z = 0.35
                ' Every vertex of face 5 has x = -0.649999996757507, so the face lies in one plane
                ' of constant x. It covers y from -0.075 to 0.075 and z from -0.35 to 0.35. Its
                ' extra points at y = ±0.07386… on the z = 0.35 edge match corners of face 4.
                .cara(5).numero_de_vertices = 6
                .cara(5).vertice(1).x = -0.649999996757507
                .cara(5).vertice(1).y = -0.0738631260497588
                .cara(5).vertice(1).z = 0.35
                .cara(5).vertice(2).x = -0.649999996757507
                .cara(5).vertice(2).y = -0.075
                .cara(5).vertice(2).z = 0.35
                .cara(5).vertice(3).x = -0.649999996757507
                .cara(5).vertice(3).y = -0.075
                .cara(5).vertice(3).z = -0.35
                .cara(5).vertice(4).x = -0.649999996757507
                .cara(5).vertice(4).y = 0.075
                .cara(5).vertice(4).z = -0.35
                .cara(5).vertice(5).x = -0.649999996757507
                .cara(5).vertice(5).y = 0.075
                .cara(5).vertice(5).z = 0.35
                .cara(5).vertice(6).x = -0.649999996757507
                .cara(5).vertice(6).y = 0.0738631260497589
                .cara(5).vertice(6).z = 0.35
                ' Face 6 has two through-depth edges, at (-0.649129114493886, -0.0731323690635556)
                ' and (-0.764035780961733, -0.169550510516537). A fifth point exists only at z =
                ' 0.35, so the face is not a plain rectangle.
                .cara(6).numero_de_vertices = 5
                .cara(6).vertice(1).x = -0.649129114493886
                .cara(6).vertice(1).y = -0.0731323690635556
                .cara(6).vertice(1).z = 0.35
                .cara(6).vertice(2).x = -0.649999996757507
                .cara(6).vertice(2).y = -0.0738631260497588
                .cara(6).vertice(2).z = 0.35
                .cara(6).vertice(3).x = -0.764035780961733
                .cara(6).vertice(3).y = -0.169550510516537
                .cara(6).vertice(3).z = 0.35
                .cara(6).vertice(4).x = -0.764035780961733
                .cara(6).vertice(4).y = -0.169550510516537
                .cara(6).vertice(4).z = -0.35
                .cara(6).vertice(5).x = -0.649129114493886
                .cara(6).vertice(5).y = -0.0731323690635556
                .cara(6).vertice(5).z = -0.35
                ' Face 7 lies in z = 0.35 on the negative-y side and reaches y =
                ' -0.805943769051722, the same size that face 1 reaches on the positive side. The
                ' two faces do not, however, list matching vertex sets: face 7 has five corners
                ' and face 1 has six.
                .cara(7).numero_de_vertices = 5
                .cara(7).vertice(1).x = -0.764035780961733
                .cara(7).vertice(1).y = -0.169550510516537
                .cara(7).vertice(1).z = 0.35
                .cara(7).vertice(2).x = -0.649999996757507
                .cara(7).vertice(2).y = -0.0738631260497588
                .cara(7).vertice(2).z = 0.35
                .cara(7).vertice(3).x = -0.649129114493886
                .cara(7).vertice(3).y = -0.0731323690635556
                .cara(7).vertice(3).z = 0.35
                .cara(7).vertice(4).x = -0.0527943268242443
                .cara(7).vertice(4).y = -0.355992442271144
                .cara(7).vertice(4).z = 0.35
                .cara(7).vertice(5).x = -0.589025437007528
                .cara(7).vertice(5).y = -0.805943769051722
                .cara(7).vertice(5).z = 0.35
                ' Faces 8 to 11 form a sloped inset on the positive-y side. Face 8 runs from z =
                ' 0.35 down to two points at z = 0.05, and face 10 repeats it at z = -0.35 and
                ' -0.05. Faces 9 and 11 join the ±0.05 points to the outer corners, so the four
                ' surfaces meet along the edges they share.
                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.589025437007528
                .cara(8).vertice(1).y = 0.805943769051722
                .cara(8).vertice(1).z = 0.35
                .cara(8).vertice(2).x = -0.631368378013116
                .cara(8).vertice(2).y = 0.288764268929185
                .cara(8).vertice(2).z = 0.05
                .cara(8).vertice(3).x = -0.554763933701218
                .cara(8).vertice(3).y = 0.224485507960531
                .cara(8).vertice(3).z = 0.05
                .cara(8).vertice(4).x = -0.0527943268242443
                .cara(8).vertice(4).y = 0.355992442271144
                .cara(8).vertice(4).z = 0.35
                ' Face 9 joins (-0.631368378013116, 0.288764268929185) at z = ±0.05 to
                ' (-0.589025437007528, 0.805943769051722) at z = ±0.35, so its short inner edge is
                ' 0.1 long and its outer edge is 0.7.
                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = -0.589025437007528
                .cara(9).vertice(1).y = 0.805943769051722
                .cara(9).vertice(1).z = -0.35
                .cara(9).vertice(2).x = -0.631368378013116
                .cara(9).vertice(2).y = 0.288764268929185
                .cara(9).vertice(2).z = -0.05
                .cara(9).vertice(3).x = -0.631368378013116
                .cara(9).vertice(3).y = 0.288764268929185
                .cara(9).vertice(3).z = 0.05
                .cara(9).vertice(4).x = -0.589025437007528
                .cara(9).vertice(4).y = 0.805943769051722
                .cara(9).vertice(4).z = 0.35
                .cara(10).numero_de_vertices = 4
                .cara(10).vertice(1).x = -0.0527943268242443
                .cara(10).vertice(1).y = 0.355992442271144
                .cara(10).vertice(1).z = -0.35
                .cara(10).vertice(2).x = -0.554763933701218
                .cara(10).vertice(2).y = 0.224485507960531
                .cara(10).vertice(2).z = -0.05
                .cara(10).vertice(3).x = -0.631368378013116
                .cara(10).vertice(3).y = 0.288764268929185
                .cara(10).vertice(3).z = -0.05
                .cara(10).vertice(4).x = -0.589025437007528
                .cara(10).vertice(4).y = 0.805943769051722
                .cara(10).vertice(4).z = -0.35
                ' Face 11 is the inset's other bridge. It joins (-0.554763933701218,
                ' 0.224485507960531) at z = ±0.05 to the shared corner (-0.0527943268242443,
                ' 0.355992442271144) at z = ±0.35.
                .cara(11).numero_de_vertices = 4
                .cara(11).vertice(1).x = -0.554763933701218
                .cara(11).vertice(1).y = 0.224485507960531
                .cara(11).vertice(1).z = -0.05
                .cara(11).vertice(2).x = -0.0527943268242443
                .cara(11).vertice(2).y = 0.355992442271144
                .cara(11).vertice(2).z = -0.35
                .cara(11).vertice(3).x = -0.0527943268242443
                .cara(11).vertice(3).y = 0.355992442271144
                .cara(11).vertice(3).z = 0.35
                .cara(11).vertice(4).x = -0.554763933701218
                .cara(11).vertice(4).y = 0.224485507960531
                .cara(11).vertice(4).z = 0.05
                ' Faces 12 to 15 are the four sides of a tapering duct. The wide end is the square
                ' y, z = ±0.35 at x = -0.0499999967575073, and the narrow end is the square y, z =
                ' ±0.05 at x = -0.473399996757507. Face 12 is the +y side, 13 the -z side, 14 the
                ' +z side and 15 the -y side. Over the 0.4234 run in x, each half-width shrinks by
                ' 0.3, a slope of about 0.709.
                .cara(12).numero_de_vertices = 4
                .cara(12).vertice(1).x = -0.473399996757507
                .cara(12).vertice(1).y = 0.05
                .cara(12).vertice(1).z = -0.05
                .cara(12).vertice(2).x = -0.0499999967575073
                .cara(12).vertice(2).y = 0.35
                .cara(12).vertice(2).z = -0.35
                .cara(12).vertice(3).x = -0.0499999967575073
                .cara(12).vertice(3).y = 0.35
                .cara(12).vertice(3).z = 0.35
                .cara(12).vertice(4).x = -0.473399996757507
                .cara(12).vertice(4).y = 0.05
                .cara(12).vertice(4).z = 0.05
                ' Each duct corner belongs to exactly two neighbouring sides. For example,
                ' (-0.0499999967575073, 0.35, -0.35) appears in faces 12 and 13, so changing
                ' either square means updating both faces at every corner.
                .cara(13).numero_de_vertices = 4
                .cara(13).vertice(1).x = -0.473399996757507
                .cara(13).vertice(1).y = -0.05
                .cara(13).vertice(1).z = -0.05
                .cara(13).vertice(2).x = -0.0499999967575073
                .cara(13).vertice(2).y = -0.35
                .cara(13).vertice(2).z = -0.35
                .cara(13).vertice(3).x = -0.0499999967575073
                .cara(13).vertice(3).y = 0.35
                .cara(13).vertice(3).z = -0.35
                .cara(13).vertice(4).x = -0.473399996757507
                .cara(13).vertice(4).y = 0.05
                .cara(13).vertice(4).z = -0.05
                .cara(14).numero_de_vertices = 4
                .cara(14).vertice(1).x = -0.0499999967575073
                .cara(14).vertice(1).y = -0.35
                .cara(14).vertice(1).z = 0.35
                .cara(14).vertice(2).x = -0.473399996757507
                .cara(14).vertice(2).y = -0.05
                .cara(14).vertice(2).z = 0.05
                .cara(14).vertice(3).x = -0.473399996757507
                .cara(14).vertice(3).y = 0.05
                .cara(14).vertice(3).z = 0.05
                .cara(14).vertice(4).x = -0.0499999967575073
                .cara(14).vertice(4).y = 0.35
                .cara(14).vertice(4).z = 0.35
                .cara(15).numero_de_vertices = 4
                .cara(15).vertice(1).x = -0.473399996757507
                .cara(15).vertice(1).y = -0.05
                .cara(15).vertice(1).z = 0.05
                .cara(15).vertice(2).x = -0.0499999967575073
                .cara(15).vertice(2).y = -0.35
                .cara(15).vertice(2).z = 0.35
                .cara(15).vertice(3).x = -0.0499999967575073
                .cara(15).vertice(3).y = -0.35
                .cara(15).vertice(3).z = -0.35
                .cara(15).vertice(4).x = -0.473399996757507
                .cara(15).vertice(4).y = -0.05
                .cara(15).vertice(4).z = -0.05
                ' Faces 16 to 19 repeat the inset of faces 8 to 11 on the negative-y side with y
                ' negated. For example, face 8's point (-0.631368378013116, 0.288764268929185,
                ' 0.05) appears here as (-0.631368378013115, -0.288764268929185, 0.05). The vertex
                ' order inside each face differs from its counterpart: 16 pairs with 8, 17 with
                ' 11, 18 with 10 and 19 with 9.
                .cara(16).numero_de_vertices = 4
                .cara(16).vertice(1).x = -0.631368378013115
                .cara(16).vertice(1).y = -0.288764268929185
                .cara(16).vertice(1).z = 0.05
                .cara(16).vertice(2).x = -0.589025437007528
                .cara(16).vertice(2).y = -0.805943769051722
                .cara(16).vertice(2).z = 0.35
                .cara(16).vertice(3).x = -0.0527943268242443
                .cara(16).vertice(3).y = -0.355992442271144
                .cara(16).vertice(3).z = 0.35
                .cara(16).vertice(4).x = -0.554763933701218
                .cara(16).vertice(4).y = -0.224485507960531
                .cara(16).vertice(4).z = 0.05
                .cara(17).numero_de_vertices = 4
                .cara(17).vertice(1).x = -0.0527943268242443
                .cara(17).vertice(1).y = -0.355992442271144
                .cara(17).vertice(1).z = -0.35
                .cara(17).vertice(2).x = -0.554763933701218
                .cara(17).vertice(2).y = -0.224485507960531
                .cara(17).vertice(2).z = -0.05
                .cara(17).vertice(3).x = -0.554763933701218
                .cara(17).vertice(3).y = -0.224485507960531
                .cara(17).vertice(3).z = 0.05
                .cara(17).vertice(4).x = -0.0527943268242443
                .cara(17).vertice(4).y = -0.355992442271144
                .cara(17).vertice(4).z = 0.35
                .cara(18).numero_de_vertices = 4
                .cara(18).vertice(1).x = -0.589025437007528
                .cara(18).vertice(1).y = -0.805943769051722
                .cara(18).vertice(1).z = -0.35
                .cara(18).vertice(2).x = -0.631368378013115
                .cara(18).vertice(2).y = -0.288764268929185
                .cara(18).vertice(2).z = -0.05
                .cara(18).vertice(3).x = -0.554763933701218
                .cara(18).vertice(3).y = -0.224485507960531
                .cara(18).vertice(3).z = -0.05
                .cara(18).vertice(4).x = -0.0527943268242443
                .cara(18).vertice(4).y = -0.355992442271144
                .cara(18).vertice(4).z = -0.35
                .cara(19).numero_de_vertices = 4
                .cara(19).vertice(1).x = -0.631368378013115
                .cara(19).vertice(1).y = -0.288764268929185
                .cara(19).vertice(1).z = -0.05
                .cara(19).vertice(2).x = -0.589025437007528
                .cara(19).vertice(2).y = -0.805943769051722
                .cara(19).vertice(2).z = -0.35
                .cara(19).vertice(3).x = -0.589025437007528
                .cara(19).vertice(3).y = -0.805943769051722
                .cara(19).vertice(3).z = 0.35
                .cara(19).vertice(4).x = -0.631368378013115
                .cara(19).vertice(4).y = -0.288764268929185
                .cara(19).vertice(4).z = 0.05
                ' Faces 20, 21, 22 and 35 outline a thin strip on the negative-y side. Face 20
                ' lies in z = -0.35, and face 35 repeats its x and y corners at z = 0.35. Both
                ' outer corners are the inner ones shifted by about +0.0321 in x and -0.0383 in y,
                ' e.g. -0.589025437007528 + 0.032139380484327 = -0.556886056523201. Since
                ' √(0.0321² + 0.0383²) ≈ 0.05, the strip is 0.05 thick.
                .cara(20).numero_de_vertices = 4
                .cara(20).vertice(1).x = -0.556886056523201
                .cara(20).vertice(1).y = -0.844245991207671
                .cara(20).vertice(1).z = -0.35
                .cara(20).vertice(2).x = -0.589025437007528
                .cara(20).vertice(2).y = -0.805943769051722
                .cara(20).vertice(2).z = -0.35
                .cara(20).vertice(3).x = -0.0527943268242443
                .cara(20).vertice(3).y = -0.355992442271144
                .cara(20).vertice(3).z = -0.35
                .cara(20).vertice(4).x = -0.0206549463399163
                .cara(20).vertice(4).y = -0.394294664427093
                .cara(20).vertice(4).z = -0.35
                ' Face 21 runs through the depth along the strip's outer end, from
                ' (-0.589025437007528, -0.805943769051722) to (-0.556886056523201,
                ' -0.844245991207671).
                .cara(21).numero_de_vertices = 4
                .cara(21).vertice(1).x = -0.589025437007528
                .cara(21).vertice(1).y = -0.805943769051722
                .cara(21).vertice(1).z = -0.35
                .cara(21).vertice(2).x = -0.556886056523201
                .cara(21).vertice(2).y = -0.844245991207671
                .cara(21).vertice(2).z = -0.35
                .cara(21).vertice(3).x = -0.556886056523201
                .cara(21).vertice(3).y = -0.844245991207671
                .cara(21).vertice(3).z = 0.35
                .cara(21).vertice(4).x = -0.589025437007528
                .cara(21).vertice(4).y = -0.805943769051722
                .cara(21).vertice(4).z = 0.35
                .cara(22).numero_de_vertices = 4
                .cara(22).vertice(1).x = -0.0206549463399163
                .cara(22).vertice(1).y = -0.394294664427093
                .cara(22).vertice(1).z = -0.35
                .cara(22).vertice(2).x = -0.0527943268242443
                .cara(22).vertice(2).y = -0.355992442271144
                .cara(22).vertice(2).z = -0.35
                .cara(22).vertice(3).x = -0.0527943268242443
                .cara(22).vertice(3).y = -0.355992442271144
                .cara(22).vertice(3).z = 0.35
                .cara(22).vertice(4).x = -0.0206549463399163
                .cara(22).vertice(4).y = -0.394294664427093
                .cara(22).vertice(4).z = 0.35
                ' Faces 23, 24, 25 and 36 wrap a slab between x = -0.0499999967575073 and x =
                ' 0.00000000324249266325793. Its depth is 0.0499999967575073 +
                ' 0.00000000324249266325793 = 0.05. Face 23 is its z = -0.35 side, 24 its y = 0.35
                ' side, 25 its y = -0.35 side and 36 its z = 0.35 side.
                .cara(23).numero_de_vertices = 4
                .cara(23).vertice(1).x = 0.00000000324249266325793
                .cara(23).vertice(1).y = 0.35
                .cara(23).vertice(1).z = -0.35
                .cara(23).vertice(2).x = -0.0499999967575073
                .cara(23).vertice(2).y = 0.35
                .cara(23).vertice(2).z = -0.35
                .cara(23).vertice(3).x = -0.0499999967575073
                .cara(23).vertice(3).y = -0.35
                .cara(23).vertice(3).z = -0.35
                .cara(23).vertice(4).x = 0.00000000324249266325793
                .cara(23).vertice(4).y = -0.35
                .cara(23).vertice(4).z = -0.35
                .cara(24).numero_de_vertices = 4
                .cara(24).vertice(1).x = -0.0499999967575073
                .cara(24).vertice(1).y = 0.35
                .cara(24).vertice(1).z = -0.35
                .cara(24).vertice(2).x = 0.00000000324249266325793
                .cara(24).vertice(2).y = 0.35
                .cara(24).vertice(2).z = -0.35
                .cara(24).vertice(3).x = 0.00000000324249266325793
                .cara(24).vertice(3).y = 0.35
                .cara(24).vertice(3).z = 0.35
                .cara(24).vertice(4).x = -0.0499999967575073
                .cara(24).vertice(4).y = 0.35
                .cara(24).vertice(4).z = 0.35
                .cara(25).numero_de_vertices = 4
                .cara(25).vertice(1).x = 0.00000000324249266325793
                .cara(25).vertice(1).y = -0.35
                .cara(25).vertice(1).z = -0.35
                .cara(25).vertice(2).x = -0.0499999967575073
                .cara(25).vertice(2).y = -0.35
                .cara(25).vertice(2).z = -0.35
                .cara(25).vertice(3).x = -0.0499999967575073
                .cara(25).vertice(3).y = -0.35
                .cara(25).vertice(3).z = 0.35
                .cara(25).vertice(4).x = 0.00000000324249266325793
                .cara(25).vertice(4).y = -0.35
                .cara(25).vertice(4).z = 0.35
                ' Faces 26 to 29 mirror faces 20, 22, 21 and 35 onto positive y. Face 26 lies in z
                ' = -0.35, face 29 in z = 0.35, and 27 and 28 run through the depth. The same 0.05
                ' offset sets the outer corners: -0.0527943268242443 + 0.032139380484327 =
                ' -0.0206549463399173.
                .cara(26).numero_de_vertices = 4
                .cara(26).vertice(1).x = -0.0206549463399173
                .cara(26).vertice(1).y = 0.394294664427093
                .cara(26).vertice(1).z = -0.35
                .cara(26).vertice(2).x = -0.0527943268242443
                .cara(26).vertice(2).y = 0.355992442271144
                .cara(26).vertice(2).z = -0.35
                .cara(26).vertice(3).x = -0.589025437007528
                .cara(26).vertice(3).y = 0.805943769051722
                .cara(26).vertice(3).z = -0.35
                .cara(26).vertice(4).x = -0.556886056523202
                .cara(26).vertice(4).y = 0.844245991207671
                .cara(26).vertice(4).z = -0.35
                .cara(27).numero_de_vertices = 4
                .cara(27).vertice(1).x = -0.0527943268242443
                .cara(27).vertice(1).y = 0.355992442271144
                .cara(27).vertice(1).z = -0.35
                .cara(27).vertice(2).x = -0.0206549463399173
                .cara(27).vertice(2).y = 0.394294664427093
                .cara(27).vertice(2).z = -0.35
                .cara(27).vertice(3).x = -0.0206549463399173
                .cara(27).vertice(3).y = 0.394294664427093
                .cara(27).vertice(3).z = 0.35
                .cara(27).vertice(4).x = -0.0527943268242443
                .cara(27).vertice(4).y = 0.355992442271144
                .cara(27).vertice(4).z = 0.35
                .cara(28).numero_de_vertices = 4
                .cara(28).vertice(1).x = -0.589025437007528
                .cara(28).vertice(1).y = 0.805943769051722
                .cara(28).vertice(1).z = 0.35
                .cara(28).vertice(2).x = -0.556886056523202
                .cara(28).vertice(2).y = 0.844245991207671
                .cara(28).vertice(2).z = 0.35
                .cara(28).vertice(3).x = -0.556886056523202
                .cara(28).vertice(3).y = 0.844245991207671
                .cara(28).vertice(3).z = -0.35
                .cara(28).vertice(4).x = -0.589025437007528
                .cara(28).vertice(4).y = 0.805943769051722
                .cara(28).vertice(4).z = -0.35
                .cara(29).numero_de_vertices = 4
                .cara(29).vertice(1).x = -0.589025437007528
                .cara(29).vertice(1).y = 0.805943769051722
                .cara(29).vertice(1).z = 0.35
                .cara(29).vertice(2).x = -0.556886056523202
                .cara(29).vertice(2).y = 0.844245991207671
                .cara(29).vertice(2).z = 0.35
                .cara(29).vertice(3).x = -0.0206549463399173
                .cara(29).vertice(3).y = 0.394294664427093
                .cara(29).vertice(3).z = 0.35
                .cara(29).vertice(4).x = -0.0527943268242443
                .cara(29).vertice(4).y = 0.355992442271144
                .cara(29).vertice(4).z = 0.35
                ' Faces 30 to 34 close the z = -0.35 side and the walls near x =
                ' -0.764035780961733. Faces 30 (positive y) and 33 (negative y) lie in z = -0.35,
                ' while 31, 32 and 34 run through the depth along edges that end at that x.
                .cara(30).numero_de_vertices = 4
                .cara(30).vertice(1).x = -0.764035780961733
                .cara(30).vertice(1).y = 0.169550510516537
                .cara(30).vertice(1).z = -0.35
                .cara(30).vertice(2).x = -0.589025437007528
                .cara(30).vertice(2).y = 0.805943769051722
                .cara(30).vertice(2).z = -0.35
                .cara(30).vertice(3).x = -0.0527943268242443
                .cara(30).vertice(3).y = 0.355992442271144
                .cara(30).vertice(3).z = -0.35
                .cara(30).vertice(4).x = -0.649129114493886
                .cara(30).vertice(4).y = 0.0731323690635557
                .cara(30).vertice(4).z = -0.35
                .cara(31).numero_de_vertices = 4
                .cara(31).vertice(1).x = -0.589025437007528
                .cara(31).vertice(1).y = 0.805943769051722
                .cara(31).vertice(1).z = -0.35
                .cara(31).vertice(2).x = -0.764035780961733
                .cara(31).vertice(2).y = 0.169550510516537
                .cara(31).vertice(2).z = -0.35
                .cara(31).vertice(3).x = -0.764035780961733
                .cara(31).vertice(3).y = 0.169550510516537
                .cara(31).vertice(3).z = 0.35
                .cara(31).vertice(4).x = -0.589025437007528
                .cara(31).vertice(4).y = 0.805943769051722
                .cara(31).vertice(4).z = 0.35
                ' Face 32's fifth vertex, (-0.649999996757507, 0.0738631260497589), exists only at
                ' z = 0.35 and is the same point that faces 1, 3 and 4 use. The wall therefore has
                ' four corners at the front and two at the back.
                .cara(32).numero_de_vertices = 5
                .cara(32).vertice(1).x = -0.764035780961733
                .cara(32).vertice(1).y = 0.169550510516537
                .cara(32).vertice(1).z = 0.35
                .cara(32).vertice(2).x = -0.764035780961733
                .cara(32).vertice(2).y = 0.169550510516537
                .cara(32).vertice(2).z = -0.35
                .cara(32).vertice(3).x = -0.649129114493886
                .cara(32).vertice(3).y = 0.0731323690635557
                .cara(32).vertice(3).z = -0.35
                .cara(32).vertice(4).x = -0.649129114493886
                .cara(32).vertice(4).y = 0.0731323690635557
                .cara(32).vertice(4).z = 0.35
                .cara(32).vertice(5).x = -0.649999996757507
                .cara(32).vertice(5).y = 0.0738631260497589
                .cara(32).vertice(5).z = 0.35
                ' The fourth vertex of face 33 uses x = -0.507434324970517 and y =
                ' -0.140342599569037. Faces 37 and 38 repeat exactly these digits, so all three
                ' meet at the same point.
                .cara(33).numero_de_vertices = 5
                .cara(33).vertice(1).x = -0.589025437007528
                .cara(33).vertice(1).y = -0.805943769051722
                .cara(33).vertice(1).z = -0.35
                .cara(33).vertice(2).x = -0.764035780961733
                .cara(33).vertice(2).y = -0.169550510516537
                .cara(33).vertice(2).z = -0.35
                .cara(33).vertice(3).x = -0.649129114493886
                .cara(33).vertice(3).y = -0.0731323690635556
                .cara(33).vertice(3).z = -0.35
                .cara(33).vertice(4).x = -0.507434324970517
                .cara(33).vertice(4).y = -0.140342599569037
                .cara(33).vertice(4).z = -0.35
                .cara(33).vertice(5).x = -0.0527943268242443
                .cara(33).vertice(5).y = -0.355992442271144
                .cara(33).vertice(5).z = -0.35
                .cara(34).numero_de_vertices = 4
                .cara(34).vertice(1).x = -0.764035780961733
                .cara(34).vertice(1).y = -0.169550510516537
                .cara(34).vertice(1).z = -0.35
                .cara(34).vertice(2).x = -0.589025437007528
                .cara(34).vertice(2).y = -0.805943769051722
                .cara(34).vertice(2).z = -0.35
                .cara(34).vertice(3).x = -0.589025437007528
                .cara(34).vertice(3).y = -0.805943769051722
                .cara(34).vertice(3).z = 0.35
                .cara(34).vertice(4).x = -0.764035780961733
                .cara(34).vertice(4).y = -0.169550510516537
                .cara(34).vertice(4).z = 0.35
                ' Face 35 is the z = 0.35 partner of face 20 and lists the same four x, y corners
                ' in the same order.
                .cara(35).numero_de_vertices = 4
                .cara(35).vertice(1).x = -0.556886056523201
                .cara(35).vertice(1).y = -0.844245991207671
                .cara(35).vertice(1).z = 0.35
                .cara(35).vertice(2).x = -0.589025437007528
                .cara(35).vertice(2).y = -0.805943769051722
                .cara(35).vertice(2).z = 0.35
                .cara(35).vertice(3).x = -0.0527943268242443
                .cara(35).vertice(3).y = -0.355992442271144
                .cara(35).vertice(3).z = 0.35
                .cara(35).vertice(4).x = -0.0206549463399163
                .cara(35).vertice(4).y = -0.394294664427093
                .cara(35).vertice(4).z = 0.35
                ' Face 36 closes the z = 0.35 side of the 0.05-deep slab whose other sides are
                ' faces 23, 24 and 25.
                .cara(36).numero_de_vertices = 4
                .cara(36).vertice(1).x = 0.00000000324249266325793
                .cara(36).vertice(1).y = -0.35
                .cara(36).vertice(1).z = 0.35
                .cara(36).vertice(2).x = -0.0499999967575073
                .cara(36).vertice(2).y = -0.35
                .cara(36).vertice(2).z = 0.35
                .cara(36).vertice(3).x = -0.0499999967575073
                .cara(36).vertice(3).y = 0.35
                .cara(36).vertice(3).z = 0.35
                .cara(36).vertice(4).x = 0.00000000324249266325793
                .cara(36).vertice(4).y = 0.35
                .cara(36).vertice(4).z = 0.35
                ' Face 37 runs through the depth along two edges, one at (-0.0499999967575073,
                ' -0.35) and one at (-0.649999996757507, -0.075). Its corner (-0.507434324970517,
                ' -0.140342599569037) exists only at z = -0.35, giving the face five vertices
                ' instead of four.
                .cara(37).numero_de_vertices = 5
                .cara(37).vertice(1).x = -0.0499999967575073
                .cara(37).vertice(1).y = -0.35
                .cara(37).vertice(1).z = -0.35
                .cara(37).vertice(2).x = -0.507434324970517
                .cara(37).vertice(2).y = -0.140342599569037
                .cara(37).vertice(2).z = -0.35
                .cara(37).vertice(3).x = -0.649999996757507
                .cara(37).vertice(3).y = -0.075
                .cara(37).vertice(3).z = -0.35
                .cara(37).vertice(4).x = -0.649999996757507
                .cara(37).vertice(4).y = -0.075
                .cara(37).vertice(4).z = 0.35
                .cara(37).vertice(5).x = -0.0499999967575073
                .cara(37).vertice(5).y = -0.35
                .cara(37).vertice(5).z = 0.35
                ' Face 38 is the last face counted by numero_de_caras and lies entirely in z =
                ' -0.35. It spans from the duct's wide edge at x = -0.0499999967575073, where y
                ' runs from -0.35 to 0.35, to x = -0.649999996757507, where y runs from -0.075 to
                ' 0.075.
                .cara(38).numero_de_vertices = 5
                .cara(38).vertice(1).x = -0.649999996757507
                .cara(38).vertice(1).y = -0.075
                .cara(38).vertice(1).z = -0.35
                .cara(38).vertice(2).x = -0.507434324970517
                .cara(38).vertice(2).y = -0.140342599569037
                .cara(38).vertice(2).z = -0.35
                .cara(38).vertice(3).x = -0.0499999967575073
                .cara(38).vertice(3).y = -0.35
                .cara(38).vertice(3).z = -0.35
                .cara(38).vertice(4).x = -0.0499999967575073
                .cara(38).vertice(4).y = 0.35
                .cara(38).vertice(4).z = -0.35
                .cara(38).vertice(5).x = -0.649999996757507
                .cara(38).vertice(5).y = 0.075
                .cara(38).vertice(5).z = -0.35
            End With
        End With
    End Sub
End Class
