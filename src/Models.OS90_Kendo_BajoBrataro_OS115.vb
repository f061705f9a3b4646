' Registers four speaker models in the shared speakerModel table, one for each private shared
' routine. Each routine claims the next slot by incrementing numero_de_modelos_speaker, then
' creates a Model there, sets its weight and power rating, reads a text resource through a
' StringReader into that slot, and finally defines the cabinet outline on the model's Wireframe.
' os90 and os115 write the same ten quadrilateral faces by hand and then recenter them in place.
' kendo and bajoBrataro1 build their outline with
' autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero instead. Slots are 1-based and follow
' call order, so calling a routine twice adds a second entry rather than replacing the first.
Imports OpenTK
Imports System.Math

Partial Public Class Models

    ''' <summary>
    ''' Builds a model whose outline is a thin front slab, from x 0.0335 to 0.067, joined to a
    ''' tapered body that narrows back to the x=0.3683 plane. The whole outline is then mirrored and
    ''' shifted by the loop at the end.
    ''' </summary>
    Private Shared Sub os90()

        ' The shared counter is bumped before use, so the first registered model lands in slot 1
        ' and later routines take 2, 3, and so on.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        Dim posit As Integer = numero_de_modelos_speaker
        ' The slot must hold a Model before any setter runs, because every following line reaches
        ' it through speakerModel(posit).
        speakerModel(posit) = New Model("OS90")
        ' The weight is 50 scaled by Constantes.factorLibrasKg, not a literal kilogram figure.
        speakerModel(posit).setPesoKg(Constantes.factorLibrasKg * 50)
        speakerModel(posit).setPowerRating(300)
        ' Records the slot index on the model itself, so code that holds only the Model can find
        ' its position in speakerModel.
        speakerModel(posit).numeroDeListaEnDirect = posit
        speakerModel(posit).setMaxSpl(138)


        ' The loader reads from the StringReader and is told which slot to fill, so posit must
        ' already hold the new Model at this point.
        Dim sr As New IO.StringReader(My.Resources.os90)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, posit)
        sr.Close()


        Dim mdl As Model = speakerModel(posit)
        Dim frm As Wireframe = speakerModel(posit).forma


        ' The radiating vertex is set to the origin here. The recentering loop below walks only
        ' cara, so this point is not shifted with the faces.
        frm.vertice_radiante.y = 0
        frm.vertice_radiante.x = 0
        frm.vertice_radiante.z = 0


        ' This count is the bound of the outer loop at the end. Faces beyond it are neither drawn
        ' by this routine nor transformed.
        frm.numero_de_caras = 10

        ' Face 1 is the bottom edge of the front slab, lying in the y=0 plane between x 0.0335 and
        ' 0.067 and spanning the full z range from -0.369 to 0.450.
        frm.cara(1).numero_de_vertices = 4
        frm.cara(1).vertice(1).x = 0.0669702240317768
        frm.cara(1).vertice(1).y = 0
        frm.cara(1).vertice(1).z = -0.368993321021364

        frm.cara(1).vertice(2).x = 0.0334851120158883
        ' A y of about 9e-17 is effectively zero, so these vertices sit on the same bottom plane
        ' as the exact zeros.
        frm.cara(1).vertice(2).y = 9.02389274415327E-17
        frm.cara(1).vertice(2).z = -0.368993321021364

        frm.cara(1).vertice(3).x = 0.0334851120158883
        frm.cara(1).vertice(3).y = 9.02389274415327E-17
        frm.cara(1).vertice(3).z = 0.450156678978637

        frm.cara(1).vertice(4).x = 0.0669702240317768
        frm.cara(1).vertice(4).y = 0
        frm.cara(1).vertice(4).z = 0.450156678978637


        ' Face 2 is the top edge of the slab, the same rectangle as face 1 lifted to y=0.6604.
        frm.cara(2).numero_de_vertices = 4
        frm.cara(2).vertice(1).x = 0.0334851120158885
        frm.cara(2).vertice(1).y = 0.6604
        frm.cara(2).vertice(1).z = 0.450156678978637

        frm.cara(2).vertice(2).x = 0.0334851120158885
        frm.cara(2).vertice(2).y = 0.6604
        frm.cara(2).vertice(2).z = -0.368993321021364

        frm.cara(2).vertice(3).x = 0.0669702240317768
        frm.cara(2).vertice(3).y = 0.6604
        frm.cara(2).vertice(3).z = -0.368993321021364

        frm.cara(2).vertice(4).x = 0.0669702240317768
        frm.cara(2).vertice(4).y = 0.6604
        frm.cara(2).vertice(4).z = 0.450156678978637


        ' Face 3 slopes from the slab's bottom back edge at x 0.067 up to y 0.178 at x 0.3683. It
        ' narrows in z from -0.369..0.450 to -0.193..0.286.
        frm.cara(3).numero_de_vertices = 4
        frm.cara(3).vertice(1).x = 0.3683
        frm.cara(3).vertice(1).y = 0.178473614710852
        frm.cara(3).vertice(1).z = 0.286314543882854

        frm.cara(3).vertice(2).x = 0.3683
        frm.cara(3).vertice(2).y = 0.178473614710852
        frm.cara(3).vertice(2).z = -0.192780821021363

        frm.cara(3).vertice(3).x = 0.0669702240317768
        frm.cara(3).vertice(3).y = 0
        frm.cara(3).vertice(3).z = -0.368993321021364

        frm.cara(3).vertice(4).x = 0.0669702240317768
        frm.cara(3).vertice(4).y = 0
        frm.cara(3).vertice(4).z = 0.450156678978637


        ' Face 4 is the rear rectangle in the x=0.3683 plane, spanning y 0.178 to 0.484 and z
        ' -0.193 to 0.286.
        frm.cara(4).numero_de_vertices = 4
        frm.cara(4).vertice(1).x = 0.3683
        frm.cara(4).vertice(1).y = 0.484434259426158
        frm.cara(4).vertice(1).z = 0.286314543882854

        frm.cara(4).vertice(2).x = 0.3683
        frm.cara(4).vertice(2).y = 0.484434259426158
        frm.cara(4).vertice(2).z = -0.192780821021363

        frm.cara(4).vertice(3).x = 0.3683
        frm.cara(4).vertice(3).y = 0.178473614710852
        frm.cara(4).vertice(3).z = -0.192780821021363

        frm.cara(4).vertice(4).x = 0.3683
        frm.cara(4).vertice(4).y = 0.178473614710852
        frm.cara(4).vertice(4).z = 0.286314543882854

        ' Face 5 is the top counterpart of face 3, sloping from y 0.6604 at x 0.067 down to y
        ' 0.484 at the rear plane.
        frm.cara(5).numero_de_vertices = 4
        frm.cara(5).vertice(1).x = 0.0669702240317768
        frm.cara(5).vertice(1).y = 0.6604
        frm.cara(5).vertice(1).z = 0.450156678978637

        frm.cara(5).vertice(2).x = 0.0669702240317768
        frm.cara(5).vertice(2).y = 0.6604
        frm.cara(5).vertice(2).z = -0.368993321021364

        frm.cara(5).vertice(3).x = 0.3683
        frm.cara(5).vertice(3).y = 0.484434259426158
        frm.cara(5).vertice(3).z = -0.192780821021363

        frm.cara(5).vertice(4).x = 0.3683
        frm.cara(5).vertice(4).y = 0.484434259426158
        frm.cara(5).vertice(4).z = 0.286314543882854

        ' Faces 6 and 7 close the tapered body on the negative-z and positive-z sides, each a
        ' trapezoid joining the slab's back edge to the rear rectangle.
        frm.cara(6).numero_de_vertices = 4
        frm.cara(6).vertice(1).x = 0.0669702240317768
        frm.cara(6).vertice(1).y = 0.6604
        frm.cara(6).vertice(1).z = -0.368993321021364

        frm.cara(6).vertice(2).x = 0.0669702240317768
        frm.cara(6).vertice(2).y = 0
        frm.cara(6).vertice(2).z = -0.368993321021364

        frm.cara(6).vertice(3).x = 0.3683
        frm.cara(6).vertice(3).y = 0.178473614710852
        frm.cara(6).vertice(3).z = -0.192780821021363

        frm.cara(6).vertice(4).x = 0.3683
        frm.cara(6).vertice(4).y = 0.484434259426158
        frm.cara(6).vertice(4).z = -0.192780821021363

        frm.cara(7).numero_de_vertices = 4
        frm.cara(7).vertice(1).x = 0.0669702240317768
        frm.cara(7).vertice(1).y = 0
        frm.cara(7).vertice(1).z = 0.450156678978637

        frm.cara(7).vertice(2).x = 0.0669702240317768
        frm.cara(7).vertice(2).y = 0.6604
        frm.cara(7).vertice(2).z = 0.450156678978637

        frm.cara(7).vertice(3).x = 0.3683
        frm.cara(7).vertice(3).y = 0.484434259426158
        frm.cara(7).vertice(3).z = 0.286314543882854

        frm.cara(7).vertice(4).x = 0.3683
        frm.cara(7).vertice(4).y = 0.178473614710852
        frm.cara(7).vertice(4).z = 0.286314543882854

        ' Faces 8, 9 and 10 close the slab: 8 at z=-0.369, 9 in the x=0.0335 front plane, and 10
        ' at z=0.450.
        frm.cara(8).numero_de_vertices = 4
        frm.cara(8).vertice(1).x = 0.0334851120158885
        frm.cara(8).vertice(1).y = 0.6604
        frm.cara(8).vertice(1).z = -0.368993321021364

        frm.cara(8).vertice(2).x = 0.0334851120158883
        frm.cara(8).vertice(2).y = 9.02389274415327E-17
        frm.cara(8).vertice(2).z = -0.368993321021364

        frm.cara(8).vertice(3).x = 0.0669702240317768
        frm.cara(8).vertice(3).y = 0
        frm.cara(8).vertice(3).z = -0.368993321021364

        frm.cara(8).vertice(4).x = 0.0669702240317768
        frm.cara(8).vertice(4).y = 0.6604
        frm.cara(8).vertice(4).z = -0.368993321021364

        frm.cara(9).numero_de_vertices = 4
        frm.cara(9).vertice(1).x = 0.0334851120158885
        frm.cara(9).vertice(1).y = 0.6604
        frm.cara(9).vertice(1).z = 0.450156678978637

        frm.cara(9).vertice(2).x = 0.0334851120158883
        frm.cara(9).vertice(2).y = 9.02389274415327E-17
        frm.cara(9).vertice(2).z = 0.450156678978637

        frm.cara(9).vertice(3).x = 0.0334851120158883
        frm.cara(9).vertice(3).y = 9.02389274415327E-17
        frm.cara(9).vertice(3).z = -0.368993321021364

        frm.cara(9).vertice(4).x = 0.0334851120158885
        frm.cara(9).vertice(4).y = 0.6604
        frm.cara(9).vertice(4).z = -0.368993321021364

        frm.cara(10).numero_de_vertices = 4
        frm.cara(10).vertice(1).x = 0.0334851120158883
        frm.cara(10).vertice(1).y = 9.02389274415327E-17
        frm.cara(10).vertice(1).z = 0.450156678978637

        frm.cara(10).vertice(2).x = 0.0334851120158885
        frm.cara(10).vertice(2).y = 0.6604
        frm.cara(10).vertice(2).z = 0.450156678978637

        frm.cara(10).vertice(3).x = 0.0669702240317768
        frm.cara(10).vertice(3).y = 0.6604
        frm.cara(10).vertice(3).z = 0.450156678978637

        frm.cara(10).vertice(4).x = 0.0669702240317768
        frm.cara(10).vertice(4).y = 0
        frm.cara(10).vertice(4).z = 0.450156678978637

        Dim co As Integer
        Dim cv As Integer
        ' The loop runs only after every face is written, because it transforms coordinates in
        ' place and would otherwise shift a face twice or miss it.
        For co = 1 To frm.numero_de_caras
            For cv = 1 To frm.cara(co).numero_de_vertices

                ' Subtracting half of 0.6604 centers the outline vertically, so y=0 becomes
                ' -0.3302 and y=0.6604 becomes 0.3302.
                frm.cara(co).vertice(cv).y = frm.cara(co).vertice(cv).y - 0.5 * 0.6604
                ' Mirroring x and then adding 0.05 maps 0.0335 to about 0.0165, 0.067 to about
                ' -0.017, and 0.3683 to -0.3183. The slab therefore straddles x=0 and the body
                ' extends toward negative x. z is left unchanged.
                frm.cara(co).vertice(cv).x = frm.cara(co).vertice(cv).x * -1
                frm.cara(co).vertice(cv).x = frm.cara(co).vertice(cv).x + 0.05
            Next cv
        Next co

    End Sub

    Private Shared Sub kendo()


        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        Dim posit As Integer = numero_de_modelos_speaker
        speakerModel(posit) = New Model("KENDO")
        speakerModel(posit).marca = "dalnomex"
        speakerModel(posit).setPesoKg(Constantes.factorLibrasKg * 50)
        speakerModel(posit).setPowerRating(300)
        speakerModel(posit).numeroDeListaEnDirect = posit

        ' This model uses lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL rather than the
        ' loader used by the other three routines. The resource must match that format.
        Dim sr As New IO.StringReader(My.Resources.kendo2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, posit)
        sr.Close()
        ' Unlike os90, the maximum SPL is set after the resource has been read rather than before.
        speakerModel(posit).setMaxSpl(119)


        Dim mdl As Model = speakerModel(posit)
        Dim frm As Wireframe = speakerModel(posit).forma
        speakerModel(posit).setTipoRadiador(Model.TIPO_RADIADOR_LINEARRAY)

        frm.vertice_radiante.y = 0
        frm.vertice_radiante.x = 0
        frm.vertice_radiante.z = 0


        ' The outline comes from the shape generator with arguments 0.93, 0.36, 0.63 and 0.36, in
        ' the order ancho, alto, profundidad, altoTrasero, instead of from hand-written faces.
        mdl.autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(0.93, 0.36, 0.63, 0.36)

        ' These vertices are adjusted on frm after the shape is generated: both share x -0.69, and
        ' their z values are symmetric at ±0.18.
        frm.verticeSuperiorDeVolado.z = 0.18
        frm.verticeInferiorDeVolado.z = -0.18
        frm.verticeSuperiorDeVolado.x = -0.69
        frm.verticeInferiorDeVolado.x = -0.69

        ' The count matches the eight entries filled below. Entries 1 to 7 fall by 1 each, from 0
        ' to -6, and entry 8 steps by 1.5 to -7.5.
        mdl.numeroDeAngulamientos = 8
        mdl.angulacionLineArray(1) = 0
        mdl.angulacionLineArray(2) = -1
        mdl.angulacionLineArray(3) = -2
        mdl.angulacionLineArray(4) = -3
        mdl.angulacionLineArray(5) = -4
        mdl.angulacionLineArray(6) = -5
        mdl.angulacionLineArray(7) = -6


        mdl.angulacionLineArray(8) = -7.5

    End Sub


    ''' <summary>
    ''' Builds a subwoofer model whose outline comes from the shape generator and whose response
    ''' comes from a 31-entry reduccion_frecuencia table.
    ''' </summary>
    Private Shared Sub bajoBrataro1()


        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        Dim posit As Integer = numero_de_modelos_speaker
        speakerModel(posit) = New Model("M-SUB28")
        speakerModel(posit).marca = "dalnomex"
        speakerModel(posit).setPesoKg(Constantes.factorLibrasKg * 50)
        speakerModel(posit).setPowerRating(300)
        speakerModel(posit).numeroDeListaEnDirect = posit
        speakerModel(posit).setMaxSpl(120)

        speakerModel(posit).setUrlInfo("https://www.facebook.com/ExampleAudioBrand/")


        ' The resource is read with the same loader as os90, into the slot just created.
        Dim sr As New IO.StringReader(My.Resources.th118)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, posit)
        sr.Close()

        Dim mdl As Model = speakerModel(posit)
        Dim frm As Wireframe = speakerModel(posit).forma

        ' The radiator type is set after the resource load here, whereas os115 sets it right after
        ' construction.
        speakerModel(posit).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        ' Entries rise from -30 at index 1 to a peak of 4.854 at index 5, then fall steadily to
        ' -58.358 at index 14.
        mdl.reduccion_frecuencia(1) = -30
        mdl.reduccion_frecuencia(2) = -22.488
        mdl.reduccion_frecuencia(3) = -6.5964
        mdl.reduccion_frecuencia(4) = 4.686
        mdl.reduccion_frecuencia(5) = 4.854
        mdl.reduccion_frecuencia(6) = 1.45528
        mdl.reduccion_frecuencia(7) = -2.3664
        mdl.reduccion_frecuencia(8) = -8.256001
        mdl.reduccion_frecuencia(9) = -16.57
        mdl.reduccion_frecuencia(10) = -23.9696
        mdl.reduccion_frecuencia(11) = -32.95
        mdl.reduccion_frecuencia(12) = -45.07
        mdl.reduccion_frecuencia(13) = -51.0396
        mdl.reduccion_frecuencia(14) = -58.358
        ' Indexes 15 to 31 all hold -100, the lowest value in the table.
        mdl.reduccion_frecuencia(15) = -100
        mdl.reduccion_frecuencia(16) = -100
        mdl.reduccion_frecuencia(17) = -100
        mdl.reduccion_frecuencia(18) = -100
        mdl.reduccion_frecuencia(19) = -100
        mdl.reduccion_frecuencia(20) = -100
        mdl.reduccion_frecuencia(21) = -100
        mdl.reduccion_frecuencia(22) = -100
        mdl.reduccion_frecuencia(23) = -100
        mdl.reduccion_frecuencia(24) = -100
        mdl.reduccion_frecuencia(25) = -100
        mdl.reduccion_frecuencia(26) = -100
        mdl.reduccion_frecuencia(27) = -100
        mdl.reduccion_frecuencia(28) = -100
        mdl.reduccion_frecuencia(29) = -100
        mdl.reduccion_frecuencia(30) = -100
        mdl.reduccion_frecuencia(31) = -100


        frm.vertice_radiante.y = 0
        frm.vertice_radiante.x = 0
        frm.vertice_radiante.z = 0
        ' Uses the same generator as kendo with 1.2, 0.54, 0.74 and 0.54. The radiating vertex is
        ' set before this call.
        mdl.autoCrearFormaLineArray_ancho_alto_profundidad_altoTrasero(1.2, 0.54, 0.74, 0.54)

    End Sub

    ''' <summary>
    ''' Registers a subwoofer model whose outline is face-for-face the same as os90's, including the
    ''' same final recentering. Only the ratings, the resource and the radiator type differ.
    ''' </summary>
    Private Shared Sub os115()

        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        Dim posit As Integer = numero_de_modelos_speaker
        speakerModel(posit) = New Model("OS115")
        ' The radiator type is set immediately after construction, before any rating or the
        ' resource load.
        speakerModel(posit).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
        ' The weight is 80 scaled by Constantes.factorLibrasKg, and the power rating is 1000,
        ' against 50 and 300 in the other routines.
        speakerModel(posit).setPesoKg(Constantes.factorLibrasKg * 80)
        speakerModel(posit).setPowerRating(1000)
        speakerModel(posit).numeroDeListaEnDirect = posit
        speakerModel(posit).setMaxSpl(138)

        Dim sr As New IO.StringReader(My.Resources.os115)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, posit)
        sr.Close()

        Dim mdl As Model = speakerModel(posit)
        Dim frm As Wireframe = speakerModel(posit).forma


        frm.vertice_radiante.y = 0
        frm.vertice_radiante.x = 0
        frm.vertice_radiante.z = 0


        ' The ten faces below repeat os90's coordinates exactly, so a change to one outline is not
        ' reflected in the other.
        frm.numero_de_caras = 10

        frm.cara(1).numero_de_vertices = 4
        frm.cara(1).vertice(1).x = 0.0669702240317768
        frm.cara(1).vertice(1).y = 0
        frm.cara(1).vertice(1).z = -0.368993321021364

        frm.cara(1).vertice(2).x = 0.0334851120158883
        frm.cara(1).vertice(2).y = 9.02389274415327E-17
        frm.cara(1).vertice(2).z = -0.368993321021364

        frm.cara(1).vertice(3).x = 0.0334851120158883
        frm.cara(1).vertice(3).y = 9.02389274415327E-17
        frm.cara(1).vertice(3).z = 0.450156678978637

        frm.cara(1).vertice(4).x = 0.0669702240317768
        frm.cara(1).vertice(4).y = 0
        frm.cara(1).vertice(4).z = 0.450156678978637


        frm.cara(2).numero_de_vertices = 4
        frm.cara(2).vertice(1).x = 0.0334851120158885
        frm.cara(2).vertice(1).y = 0.6604
        frm.cara(2).vertice(1).z = 0.450156678978637

        frm.cara(2).vertice(2).x = 0.0334851120158885
        frm.cara(2).vertice(2).y = 0.6604
        frm.cara(2).vertice(2).z = -0.368993321021364

        frm.cara(2).vertice(3).x = 0.0669702240317768
        frm.cara(2).vertice(3).y = 0.6604
        frm.cara(2).vertice(3).z = -0.368993321021364

        frm.cara(2).vertice(4).x = 0.0669702240317768
        frm.cara(2).vertice(4).y = 0.6604
        frm.cara(2).vertice(4).z = 0.450156678978637


        frm.cara(3).numero_de_vertices = 4
        frm.cara(3).vertice(1).x = 0.3683
        frm.cara(3).vertice(1).y = 0.178473614710852
        frm.cara(3).vertice(1).z = 0.286314543882854

        frm.cara(3).vertice(2).x = 0.3683
        frm.cara(3).vertice(2).y = 0.178473614710852
        frm.cara(3).vertice(2).z = -0.192780821021363

        frm.cara(3).vertice(3).x = 0.0669702240317768
        frm.cara(3).vertice(3).y = 0
        frm.cara(3).vertice(3).z = -0.368993321021364

        frm.cara(3).vertice(4).x = 0.0669702240317768
        frm.cara(3).vertice(4).y = 0
        frm.cara(3).vertice(4).z = 0.450156678978637


        frm.cara(4).numero_de_vertices = 4
        frm.cara(4).vertice(1).x = 0.3683
        frm.cara(4).vertice(1).y = 0.484434259426158
        frm.cara(4).vertice(1).z = 0.286314543882854

        frm.cara(4).vertice(2).x = 0.3683
        frm.cara(4).vertice(2).y = 0.484434259426158
        frm.cara(4).vertice(2).z = -0.192780821021363

        frm.cara(4).vertice(3).x = 0.3683
        frm.cara(4).vertice(3).y = 0.178473614710852
        frm.cara(4).vertice(3).z = -0.192780821021363

        frm.cara(4).vertice(4).x = 0.3683
        frm.cara(4).vertice(4).y = 0.178473614710852
        frm.cara(4).vertice(4).z = 0.286314543882854

        frm.cara(5).numero_de_vertices = 4
        frm.cara(5).vertice(1).x = 0.0669702240317768
        frm.cara(5).vertice(1).y = 0.6604
        frm.cara(5).vertice(1).z = 0.450156678978637

        frm.cara(5).vertice(2).x = 0.0669702240317768
        frm.cara(5).vertice(2).y = 0.6604
        frm.cara(5).vertice(2).z = -0.368993321021364

        frm.cara(5).vertice(3).x = 0.3683
        frm.cara(5).vertice(3).y = 0.484434259426158
        frm.cara(5).vertice(3).z = -0.192780821021363

        frm.cara(5).vertice(4).x = 0.3683
        frm.cara(5).vertice(4).y = 0.484434259426158
        frm.cara(5).vertice(4).z = 0.286314543882854

        frm.cara(6).numero_de_vertices = 4
        frm.cara(6).vertice(1).x = 0.0669702240317768
        frm.cara(6).vertice(1).y = 0.6604
        frm.cara(6).vertice(1).z = -0.368993321021364

        frm.cara(6).vertice(2).x = 0.0669702240317768
        frm.cara(6).vertice(2).y = 0
        frm.cara(6).vertice(2).z = -0.368993321021364

        frm.cara(6).vertice(3).x = 0.3683
        frm.cara(6).vertice(3).y = 0.178473614710852
        frm.cara(6).vertice(3).z = -0.192780821021363

        frm.cara(6).vertice(4).x = 0.3683
        frm.cara(6).vertice(4).y = 0.484434259426158
        frm.cara(6).vertice(4).z = -0.192780821021363

        frm.cara(7).numero_de_vertices = 4
        frm.cara(7).vertice(1).x = 0.0669702240317768
        frm.cara(7).vertice(1).y = 0
        frm.cara(7).vertice(1).z = 0.450156678978637

        frm.cara(7).vertice(2).x = 0.0669702240317768
        frm.cara(7).vertice(2).y = 0.6604
        frm.cara(7).vertice(2).z = 0.450156678978637

        frm.cara(7).vertice(3).x = 0.3683
        frm.cara(7).vertice(3).y = 0.484434259426158
        frm.cara(7).vertice(3).z = 0.286314543882854

        frm.cara(7).vertice(4).x = 0.3683
        frm.cara(7).vertice(4).y = 0.178473614710852
        frm.cara(7).vertice(4).z = 0.286314543882854

        frm.cara(8).numero_de_vertices = 4
        frm.cara(8).vertice(1).x = 0.0334851120158885
        frm.cara(8).vertice(1).y = 0.6604
        frm.cara(8).vertice(1).z = -0.368993321021364

        frm.cara(8).vertice(2).x = 0.0334851120158883
        frm.cara(8).vertice(2).y = 9.02389274415327E-17
        frm.cara(8).vertice(2).z = -0.368993321021364

        frm.cara(8).vertice(3).x = 0.0669702240317768
        frm.cara(8).vertice(3).y = 0
        frm.cara(8).vertice(3).z = -0.368993321021364

        frm.cara(8).vertice(4).x = 0.0669702240317768
        frm.cara(8).vertice(4).y = 0.6604
        frm.cara(8).vertice(4).z = -0.368993321021364

        frm.cara(9).numero_de_vertices = 4
        frm.cara(9).vertice(1).x = 0.0334851120158885
        frm.cara(9).vertice(1).y = 0.6604
        frm.cara(9).vertice(1).z = 0.450156678978637

        frm.cara(9).vertice(2).x = 0.0334851120158883
        frm.cara(9).vertice(2).y = 9.02389274415327E-17
        frm.cara(9).vertice(2).z = 0.450156678978637

        frm.cara(9).vertice(3).x = 0.0334851120158883
        frm.cara(9).vertice(3).y = 9.02389274415327E-17
        frm.cara(9).vertice(3).z = -0.368993321021364

        frm.cara(9).vertice(4).x = 0.0334851120158885
        frm.cara(9).vertice(4).y = 0.6604
        frm.cara(9).vertice(4).z = -0.368993321021364

        frm.cara(10).numero_de_vertices = 4
        frm.cara(10).vertice(1).x = 0.0334851120158883
        frm.cara(10).vertice(1).y = 9.02389274415327E-17
        frm.cara(10).vertice(1).z = 0.450156678978637

        frm.cara(10).vertice(2).x = 0.0334851120158885
        frm.cara(10).vertice(2).y = 0.6604
        frm.cara(10).vertice(2).z = 0.450156678978637

        frm.cara(10).vertice(3).x = 0.0669702240317768
        frm.cara(10).vertice(3).y = 0.6604
        frm.cara(10).vertice(3).z = 0.450156678978637

        frm.cara(10).vertice(4).x = 0.0669702240317768
        frm.cara(10).vertice(4).y = 0
        frm.cara(10).vertice(4).z = 0.450156678978637


        Dim co As Integer
        Dim cv As Integer
        For co = 1 To frm.numero_de_caras
            For cv = 1 To frm.cara(co).numero_de_vertices

                ' This applies the same in-place transform as os90. For example, the rear corner
                ' (0.3683, 0.484) ends at (-0.3183, about 0.154), and z is left unchanged.
                frm.cara(co).vertice(cv).y = frm.cara(co).vertice(cv).y - 0.5 * 0.6604
                frm.cara(co).vertice(cv).x = frm.cara(co).vertice(cv).x * -1
                frm.cara(co).vertice(cv).x = frm.cara(co).vertice(cv).x + 0.05
            Next cv
        Next co

    End Sub

End Class
