' Adds one entry, the three-section SM60 variant, to the shared speakerModel table and then
' hard-codes its outline geometry. The routine claims the next table slot by bumping
' numero_de_modelos_speaker, creates the Model there and sets its rated figures. It then streams
' an embedded text resource through lee_txt_y_cargalo_a_modelo_caja_numero into that same slot.
' Last, it writes the radiating point and 26 flat polygons into the model's forma wireframe. Every
' polygon vertex has z at +0.265 or -0.265, so the shape is a 2-D outline extruded through a depth
' of 0.53.
Imports OpenTK
Imports System.Runtime.InteropServices

Partial Public Class Models

#Region "SM60"


    ''' <summary>
    ''' Takes no arguments and returns nothing; its only effects are the shared counter and the
    ''' speakerModel slot it fills. Calling it again adds a second, separate entry in the next slot
    ''' rather than updating the first.
    ''' </summary>
    Private Shared Sub sm60_3()


        Dim a As Model
        Dim b As Wireframe
        ' Slot number for this model, copied from the shared counter right after the increment.
        Dim indice As Integer

        ' The increment comes before the read, so the new model goes one slot past the previous
        ' count; for example, a count of 4 makes the slot 5. speakerModel must already have room
        ' for that index, or the assignment below throws.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        indice = numero_de_modelos_speaker

        ' Slot indice is overwritten with a new Model named "SM60_3"; any object already stored
        ' there is replaced.
        speakerModel(indice) = New Model("SM60_3")

        ' The model records its own table index here, so later code holding only the Model can
        ' locate its slot.
        speakerModel(indice).numeroDeListaEnDirect = indice
        ' 142.5 is the value passed to setMaxSpl for this variant.
        speakerModel(indice).setMaxSpl(142.5)
        ' Weight is 50 multiplied by Constantes.factorLibrasKg, so the 50 is in whatever unit that
        ' factor converts from, not in kilograms.
        speakerModel(indice).setPesoKg(Constantes.factorLibrasKg * 50)
        speakerModel(indice).setPowerRating(800)
        ' The cluster type is set to Model.CLUSTER_3, matching the three separate outline sections
        ' built below.
        speakerModel(indice).setTipoCluster(Model.CLUSTER_3)
        ' Links this variant to the base model name "SM60" through nombreModeloBaseDeCluster.
        speakerModel(indice).nombreModeloBaseDeCluster = "SM60"


        Dim sr1 As System.IO.StringReader
        ' The whole resource text is wrapped in a StringReader, so the loader reads it like a file
        ' without touching the disk.
        sr1 = New System.IO.StringReader(My.Resources.Resources.sm60_3)
        ' The loader fills slot indice from the text. Because every assignment below runs after
        ' it, any wireframe field the loader also sets ends up with the hard-coded value from this
        ' routine.
        lee_txt_y_cargalo_a_modelo_caja_numero(sr1, indice)
        sr1.Close()

        a = speakerModel(indice)         'using "a" and "b" is a good practice, because you know the name of the original vectors in the file.
        b = speakerModel(indice).forma   'in this case "vertice_radiante", "numero_de_caras", "cara[n]", "vertice[n] are used
        ' The radiating point lies on the axis where y and z are 0, at x = -0.31. That falls
        ' inside the 0 to -0.39 x range spanned by the central section (faces 3 and 8).
        b.vertice_radiante.y = 0 'in y
        b.vertice_radiante.x = -0.31 + 0 'in z
        b.vertice_radiante.z = 0 'in x
        ' Faces are filled one-based from cara(1) to cara(26). This count must equal the highest
        ' face index written, and each face's numero_de_vertices must equal the number of vertice
        ' entries set for it.
        b.numero_de_caras = 26
        ' Face 1 is the 7-point outline of the negative-y section in the z = +0.265 plane. Face 7
        ' repeats the same points in the z = -0.265 plane in reverse order, so the two caps wind
        ' in opposite directions when viewed from one side.
        b.cara(1).numero_de_vertices = 7
        b.cara(1).vertice(1).x = -0.0305032638247981
        b.cara(1).vertice(1).y = -0.317833209967908
        b.cara(1).vertice(1).z = 0.265
        b.cara(1).vertice(2).x = -0.0555032638247981
        b.cara(1).vertice(2).y = -0.274531939778686
        b.cara(1).vertice(2).z = 0.265
        b.cara(1).vertice(3).x = -0.390754641536459
        b.cara(1).vertice(3).y = -0.0762995202746261
        b.cara(1).vertice(3).z = 0.265
        b.cara(1).vertice(4).x = -0.390740910866869
        b.cara(1).vertice(4).y = -0.075483302491977
        b.cara(1).vertice(4).z = 0.265
        b.cara(1).vertice(5).x = -0.519951901111508
        b.cara(1).vertice(5).y = -0.150083302491977
        b.cara(1).vertice(5).z = 0.265
        b.cara(1).vertice(6).x = -0.514496727830551
        b.cara(1).vertice(6).y = -0.539531939778686
        b.cara(1).vertice(6).z = 0.265
        b.cara(1).vertice(7).x = -0.489496727830551
        b.cara(1).vertice(7).y = -0.582833209967908
        b.cara(1).vertice(7).z = 0.265
        ' Side strip that extrudes the edge between face 1's first two points. It runs along z =
        ' +0.265, then back along z = -0.265, so the four points form a closed loop.
        b.cara(2).numero_de_vertices = 4
        b.cara(2).vertice(1).x = -0.0555032638247981
        b.cara(2).vertice(1).y = -0.274531939778686
        b.cara(2).vertice(1).z = 0.265
        b.cara(2).vertice(2).x = -0.0305032638247981
        b.cara(2).vertice(2).y = -0.317833209967908
        b.cara(2).vertice(2).z = 0.265
        b.cara(2).vertice(3).x = -0.0305032638247981
        b.cara(2).vertice(3).y = -0.317833209967908
        b.cara(2).vertice(3).z = -0.265
        b.cara(2).vertice(4).x = -0.0555032638247981
        b.cara(2).vertice(4).y = -0.274531939778686
        b.cara(2).vertice(4).z = -0.265
        ' Central section outline at z = +0.265. It spans x from about 0 to -0.39 and y from
        ' -0.265 to 0.265, with a small notch near (-0.3893, 0.07378).
        b.cara(3).numero_de_vertices = 7
        b.cara(3).vertice(1).x = -0.0499999934434891
        b.cara(3).vertice(1).y = -0.265
        b.cara(3).vertice(1).z = 0.265
        ' The back-plane x of 6.55651091752141E-09 is repeated exactly in faces 3, 4, 8, 18 and
        ' 23, so those faces meet at identical coordinates.
        b.cara(3).vertice(2).x = 6.55651091752141E-09
        b.cara(3).vertice(2).y = -0.265
        b.cara(3).vertice(2).z = 0.265
        b.cara(3).vertice(3).x = 6.55651091752141E-09
        b.cara(3).vertice(3).y = 0.265
        b.cara(3).vertice(3).z = 0.265
        b.cara(3).vertice(4).x = -0.0499999934434891
        b.cara(3).vertice(4).y = 0.265
        b.cara(3).vertice(4).z = 0.265
        b.cara(3).vertice(5).x = -0.389299993443489
        b.cara(3).vertice(5).y = 0.07378
        b.cara(3).vertice(5).z = 0.265
        b.cara(3).vertice(6).x = -0.389999993443489
        b.cara(3).vertice(6).y = 0.0742
        b.cara(3).vertice(6).z = 0.265
        b.cara(3).vertice(7).x = -0.389999993443489
        b.cara(3).vertice(7).y = -0.075
        b.cara(3).vertice(7).z = 0.265
        ' Wall at y = -0.265 joining the central section's first edge across the two z planes.
        b.cara(4).numero_de_vertices = 4
        b.cara(4).vertice(1).x = 6.55651091752141E-09
        b.cara(4).vertice(1).y = -0.265
        b.cara(4).vertice(1).z = 0.265
        b.cara(4).vertice(2).x = -0.0499999934434891
        b.cara(4).vertice(2).y = -0.265
        b.cara(4).vertice(2).z = 0.265
        b.cara(4).vertice(3).x = -0.0499999934434891
        b.cara(4).vertice(3).y = -0.265
        b.cara(4).vertice(3).z = -0.265
        b.cara(4).vertice(4).x = 6.55651091752141E-09
        b.cara(4).vertice(4).y = -0.265
        b.cara(4).vertice(4).z = -0.265
        ' Six-point wall joining the corner at (-0.51995, -0.15008) to the two points near x =
        ' -0.39. It gives both z planes the short edge between (-0.39074, -0.07548) and (-0.39005,
        ' -0.07508).
        b.cara(5).numero_de_vertices = 6
        b.cara(5).vertice(1).x = -0.519951901111508
        b.cara(5).vertice(1).y = -0.150083302491977
        b.cara(5).vertice(1).z = -0.265
        b.cara(5).vertice(2).x = -0.519951901111508
        b.cara(5).vertice(2).y = -0.150083302491977
        b.cara(5).vertice(2).z = 0.265
        b.cara(5).vertice(3).x = -0.390740910866869
        b.cara(5).vertice(3).y = -0.075483302491977
        b.cara(5).vertice(3).z = 0.265
        b.cara(5).vertice(4).x = -0.390048090543842
        b.cara(5).vertice(4).y = -0.075083302491977
        b.cara(5).vertice(4).z = 0.265
        b.cara(5).vertice(5).x = -0.390048090543842
        b.cara(5).vertice(5).y = -0.075083302491977
        b.cara(5).vertice(5).z = -0.265
        b.cara(5).vertice(6).x = -0.390740910866869
        b.cara(5).vertice(6).y = -0.075483302491977
        b.cara(5).vertice(6).z = -0.265
        ' Outer wall of the negative-y section, running from y = -0.15008 to y = -0.53953 with x
        ' drifting from -0.51995 to -0.51450.
        b.cara(6).numero_de_vertices = 4
        b.cara(6).vertice(1).x = -0.519951901111508
        b.cara(6).vertice(1).y = -0.150083302491977
        b.cara(6).vertice(1).z = 0.265
        b.cara(6).vertice(2).x = -0.519951901111508
        b.cara(6).vertice(2).y = -0.150083302491977
        b.cara(6).vertice(2).z = -0.265
        b.cara(6).vertice(3).x = -0.514496727830551
        b.cara(6).vertice(3).y = -0.539531939778686
        b.cara(6).vertice(3).z = -0.265
        b.cara(6).vertice(4).x = -0.514496727830551
        b.cara(6).vertice(4).y = -0.539531939778686
        b.cara(6).vertice(4).z = 0.265
        ' Back cap of the negative-y section: the points of face 1, in reverse order, at z =
        ' -0.265.
        b.cara(7).numero_de_vertices = 7
        b.cara(7).vertice(1).x = -0.514496727830551
        b.cara(7).vertice(1).y = -0.539531939778686
        b.cara(7).vertice(1).z = -0.265
        b.cara(7).vertice(2).x = -0.519951901111508
        b.cara(7).vertice(2).y = -0.150083302491977
        b.cara(7).vertice(2).z = -0.265
        b.cara(7).vertice(3).x = -0.390740910866869
        b.cara(7).vertice(3).y = -0.075483302491977
        b.cara(7).vertice(3).z = -0.265
        b.cara(7).vertice(4).x = -0.390754641536459
        b.cara(7).vertice(4).y = -0.0762995202746261
        b.cara(7).vertice(4).z = -0.265
        b.cara(7).vertice(5).x = -0.0555032638247981
        b.cara(7).vertice(5).y = -0.274531939778686
        b.cara(7).vertice(5).z = -0.265
        b.cara(7).vertice(6).x = -0.0305032638247981
        b.cara(7).vertice(6).y = -0.317833209967908
        b.cara(7).vertice(6).z = -0.265
        b.cara(7).vertice(7).x = -0.489496727830551
        b.cara(7).vertice(7).y = -0.582833209967908
        b.cara(7).vertice(7).z = -0.265
        ' Back cap of the central section: the points of face 3 at z = -0.265, listed in reverse
        ' order.
        b.cara(8).numero_de_vertices = 7
        b.cara(8).vertice(1).x = 6.55651091752141E-09
        b.cara(8).vertice(1).y = -0.265
        b.cara(8).vertice(1).z = -0.265
        b.cara(8).vertice(2).x = -0.0499999934434891
        b.cara(8).vertice(2).y = -0.265
        b.cara(8).vertice(2).z = -0.265
        b.cara(8).vertice(3).x = -0.389999993443489
        b.cara(8).vertice(3).y = -0.075
        b.cara(8).vertice(3).z = -0.265
        b.cara(8).vertice(4).x = -0.389999993443489
        b.cara(8).vertice(4).y = 0.0742
        b.cara(8).vertice(4).z = -0.265
        b.cara(8).vertice(5).x = -0.389299993443489
        b.cara(8).vertice(5).y = 0.07378
        b.cara(8).vertice(5).z = -0.265
        b.cara(8).vertice(6).x = -0.0499999934434891
        b.cara(8).vertice(6).y = 0.265
        b.cara(8).vertice(6).z = -0.265
        b.cara(8).vertice(7).x = 6.55651091752141E-09
        b.cara(8).vertice(7).y = 0.265
        b.cara(8).vertice(7).z = -0.265
        ' Back cap of the positive-y section at z = -0.265. It is not an exact mirror of face 7:
        ' here the outer corner is split into (-0.51855, 0.15008) and (-0.51926, 0.14968), where
        ' face 7 has the single point (-0.51995, -0.15008).
        b.cara(9).numero_de_vertices = 7
        ' The positive-y faces use x = -0.0555032638247991 and -0.0305032638247991, where the
        ' negative side uses ...981. Side faces must copy the exact value from their own section
        ' so that shared edges line up.
        b.cara(9).vertice(1).x = -0.0555032638247991
        b.cara(9).vertice(1).y = 0.274531939778686
        b.cara(9).vertice(1).z = -0.265
        b.cara(9).vertice(2).x = -0.0305032638247991
        b.cara(9).vertice(2).y = 0.317833209967908
        b.cara(9).vertice(2).z = -0.265
        b.cara(9).vertice(3).x = -0.489496727830551
        b.cara(9).vertice(3).y = 0.582833209967908
        b.cara(9).vertice(3).z = -0.265
        b.cara(9).vertice(4).x = -0.514496727830551
        b.cara(9).vertice(4).y = 0.539531939778686
        b.cara(9).vertice(4).z = -0.265
        b.cara(9).vertice(5).x = -0.518545350118891
        b.cara(9).vertice(5).y = 0.150079520274626
        b.cara(9).vertice(5).z = -0.265
        b.cara(9).vertice(6).x = -0.51925908078848
        b.cara(9).vertice(6).y = 0.149683302491977
        b.cara(9).vertice(6).z = -0.265
        b.cara(9).vertice(7).x = -0.390048090543842
        b.cara(9).vertice(7).y = 0.075083302491977
        b.cara(9).vertice(7).z = -0.265
        ' Short end strip of the positive-y section between (-0.0305, 0.3178) and (-0.0555,
        ' 0.2745), spanning both z planes.
        b.cara(10).numero_de_vertices = 4
        b.cara(10).vertice(1).x = -0.0305032638247991
        b.cara(10).vertice(1).y = 0.317833209967908
        b.cara(10).vertice(1).z = -0.265
        b.cara(10).vertice(2).x = -0.0555032638247991
        b.cara(10).vertice(2).y = 0.274531939778686
        b.cara(10).vertice(2).z = -0.265
        b.cara(10).vertice(3).x = -0.0555032638247991
        b.cara(10).vertice(3).y = 0.274531939778686
        b.cara(10).vertice(3).z = 0.265
        b.cara(10).vertice(4).x = -0.0305032638247991
        b.cara(10).vertice(4).y = 0.317833209967908
        b.cara(10).vertice(4).z = 0.265
        ' Front cap of the positive-y section at z = +0.265; its points are those of face 9 in
        ' reverse order.
        b.cara(11).numero_de_vertices = 7
        b.cara(11).vertice(1).x = -0.0305032638247991
        b.cara(11).vertice(1).y = 0.317833209967908
        b.cara(11).vertice(1).z = 0.265
        b.cara(11).vertice(2).x = -0.0555032638247991
        b.cara(11).vertice(2).y = 0.274531939778686
        b.cara(11).vertice(2).z = 0.265
        b.cara(11).vertice(3).x = -0.390048090543842
        b.cara(11).vertice(3).y = 0.075083302491977
        b.cara(11).vertice(3).z = 0.265
        b.cara(11).vertice(4).x = -0.51925908078848
        b.cara(11).vertice(4).y = 0.149683302491977
        b.cara(11).vertice(4).z = 0.265
        b.cara(11).vertice(5).x = -0.518545350118891
        b.cara(11).vertice(5).y = 0.150079520274626
        b.cara(11).vertice(5).z = 0.265
        b.cara(11).vertice(6).x = -0.514496727830551
        b.cara(11).vertice(6).y = 0.539531939778686
        b.cara(11).vertice(6).z = 0.265
        b.cara(11).vertice(7).x = -0.489496727830551
        b.cara(11).vertice(7).y = 0.582833209967908
        b.cara(11).vertice(7).z = 0.265
        ' Positive-y counterpart of face 5. It joins (-0.39005, 0.07508) and (-0.51926, 0.14968)
        ' and closes with the point (-0.51995, 0.15008), which appears in faces 15 and 16 but not
        ' in the caps.
        b.cara(12).numero_de_vertices = 6
        b.cara(12).vertice(1).x = -0.51925908078848
        b.cara(12).vertice(1).y = 0.149683302491977
        b.cara(12).vertice(1).z = 0.265
        b.cara(12).vertice(2).x = -0.390048090543842
        b.cara(12).vertice(2).y = 0.075083302491977
        b.cara(12).vertice(2).z = 0.265
        b.cara(12).vertice(3).x = -0.390048090543842
        b.cara(12).vertice(3).y = 0.075083302491977
        b.cara(12).vertice(3).z = -0.265
        b.cara(12).vertice(4).x = -0.51925908078848
        b.cara(12).vertice(4).y = 0.149683302491977
        b.cara(12).vertice(4).z = -0.265
        b.cara(12).vertice(5).x = -0.519951901111508
        b.cara(12).vertice(5).y = 0.150083302491977
        b.cara(12).vertice(5).z = -0.265
        b.cara(12).vertice(6).x = -0.519951901111508
        b.cara(12).vertice(6).y = 0.150083302491977
        b.cara(12).vertice(6).z = 0.265
        ' Front wall of the central section at x = -0.39. All six points share that x, so the face
        ' is flat. The points at y = 0.0742 lie on its two y edges, which reach 0.075 rather than
        ' stopping at 0.0742.
        b.cara(13).numero_de_vertices = 6
        b.cara(13).vertice(1).x = -0.389999993443489
        b.cara(13).vertice(1).y = -0.075
        b.cara(13).vertice(1).z = -0.265
        b.cara(13).vertice(2).x = -0.389999993443489
        b.cara(13).vertice(2).y = -0.075
        b.cara(13).vertice(2).z = 0.265
        b.cara(13).vertice(3).x = -0.389999993443489
        b.cara(13).vertice(3).y = 0.0742
        b.cara(13).vertice(3).z = 0.265
        b.cara(13).vertice(4).x = -0.389999993443489
        b.cara(13).vertice(4).y = 0.075
        b.cara(13).vertice(4).z = 0.265
        b.cara(13).vertice(5).x = -0.389999993443489
        b.cara(13).vertice(5).y = 0.075
        b.cara(13).vertice(5).z = -0.265
        b.cara(13).vertice(6).x = -0.389999993443489
        b.cara(13).vertice(6).y = 0.0742
        b.cara(13).vertice(6).z = -0.265
        ' Slanted wall from (-0.39, -0.075) to (-0.05, -0.265), closing the lower side of the
        ' central outline between its front wall and face 4.
        b.cara(14).numero_de_vertices = 4
        b.cara(14).vertice(1).x = -0.389999993443489
        b.cara(14).vertice(1).y = -0.075
        b.cara(14).vertice(1).z = 0.265
        b.cara(14).vertice(2).x = -0.389999993443489
        b.cara(14).vertice(2).y = -0.075
        b.cara(14).vertice(2).z = -0.265
        b.cara(14).vertice(3).x = -0.0499999934434891
        b.cara(14).vertice(3).y = -0.265
        b.cara(14).vertice(3).z = -0.265
        b.cara(14).vertice(4).x = -0.0499999934434891
        b.cara(14).vertice(4).y = -0.265
        b.cara(14).vertice(4).z = 0.265
        ' Lies entirely in the z = -0.265 plane. It is a small four-point patch around y ≈ 0.15
        ' joining the corner points used by faces 9, 12 and 16, and no matching patch at z =
        ' +0.265 appears in this list.
        b.cara(15).numero_de_vertices = 4
        b.cara(15).vertice(1).x = -0.514496727830551
        b.cara(15).vertice(1).y = 0.539531939778686
        b.cara(15).vertice(1).z = -0.265
        b.cara(15).vertice(2).x = -0.519951901111508
        b.cara(15).vertice(2).y = 0.150083302491977
        b.cara(15).vertice(2).z = -0.265
        b.cara(15).vertice(3).x = -0.51925908078848
        b.cara(15).vertice(3).y = 0.149683302491977
        b.cara(15).vertice(3).z = -0.265
        b.cara(15).vertice(4).x = -0.518545350118891
        b.cara(15).vertice(4).y = 0.150079520274626
        b.cara(15).vertice(4).z = -0.265
        ' Outer wall of the positive-y section from y = 0.15008 to y = 0.53953, the counterpart of
        ' face 6.
        b.cara(16).numero_de_vertices = 4
        b.cara(16).vertice(1).x = -0.519951901111508
        b.cara(16).vertice(1).y = 0.150083302491977
        b.cara(16).vertice(1).z = -0.265
        b.cara(16).vertice(2).x = -0.514496727830551
        b.cara(16).vertice(2).y = 0.539531939778686
        b.cara(16).vertice(2).z = -0.265
        b.cara(16).vertice(3).x = -0.514496727830551
        b.cara(16).vertice(3).y = 0.539531939778686
        b.cara(16).vertice(3).z = 0.265
        b.cara(16).vertice(4).x = -0.519951901111508
        b.cara(16).vertice(4).y = 0.150083302491977
        b.cara(16).vertice(4).z = 0.265
        ' End strip at the outer tip of the positive-y section, from (-0.5145, 0.5395) to
        ' (-0.4895, 0.5828).
        b.cara(17).numero_de_vertices = 4
        b.cara(17).vertice(1).x = -0.514496727830551
        b.cara(17).vertice(1).y = 0.539531939778686
        b.cara(17).vertice(1).z = -0.265
        b.cara(17).vertice(2).x = -0.489496727830551
        b.cara(17).vertice(2).y = 0.582833209967908
        b.cara(17).vertice(2).z = -0.265
        b.cara(17).vertice(3).x = -0.489496727830551
        b.cara(17).vertice(3).y = 0.582833209967908
        b.cara(17).vertice(3).z = 0.265
        b.cara(17).vertice(4).x = -0.514496727830551
        b.cara(17).vertice(4).y = 0.539531939778686
        b.cara(17).vertice(4).z = 0.265
        ' Wall at y = +0.265 across the central section's back edge, the counterpart of face 4.
        b.cara(18).numero_de_vertices = 4
        b.cara(18).vertice(1).x = 6.55651091752141E-09
        b.cara(18).vertice(1).y = 0.265
        b.cara(18).vertice(1).z = -0.265
        b.cara(18).vertice(2).x = -0.0499999934434891
        b.cara(18).vertice(2).y = 0.265
        b.cara(18).vertice(2).z = -0.265
        b.cara(18).vertice(3).x = -0.0499999934434891
        b.cara(18).vertice(3).y = 0.265
        b.cara(18).vertice(3).z = 0.265
        b.cara(18).vertice(4).x = 6.55651091752141E-09
        b.cara(18).vertice(4).y = 0.265
        b.cara(18).vertice(4).z = 0.265
        ' Another patch lying entirely at z = -0.265. It joins (-0.05, 0.265) to the three points
        ' near (-0.39, 0.075) where the central outline's notch meets the front wall.
        b.cara(19).numero_de_vertices = 4
        b.cara(19).vertice(1).x = -0.0499999934434891
        b.cara(19).vertice(1).y = 0.265
        b.cara(19).vertice(1).z = -0.265
        b.cara(19).vertice(2).x = -0.389299993443489
        b.cara(19).vertice(2).y = 0.07378
        b.cara(19).vertice(2).z = -0.265
        b.cara(19).vertice(3).x = -0.389999993443489
        b.cara(19).vertice(3).y = 0.0742
        b.cara(19).vertice(3).z = -0.265
        b.cara(19).vertice(4).x = -0.389999993443489
        b.cara(19).vertice(4).y = 0.075
        b.cara(19).vertice(4).z = -0.265
        ' Slanted wall from (-0.05, 0.265) to the notch point (-0.3893, 0.07378), the upper-side
        ' counterpart of face 14.
        b.cara(20).numero_de_vertices = 4
        b.cara(20).vertice(1).x = -0.0499999934434891
        b.cara(20).vertice(1).y = 0.265
        b.cara(20).vertice(1).z = -0.265
        b.cara(20).vertice(2).x = -0.389299993443489
        b.cara(20).vertice(2).y = 0.07378
        b.cara(20).vertice(2).z = -0.265
        b.cara(20).vertice(3).x = -0.389299993443489
        b.cara(20).vertice(3).y = 0.07378
        b.cara(20).vertice(3).z = 0.265
        b.cara(20).vertice(4).x = -0.0499999934434891
        b.cara(20).vertice(4).y = 0.265
        b.cara(20).vertice(4).z = 0.265
        ' Inner wall of the positive-y section, running from (-0.0555, 0.2745) to (-0.39005,
        ' 0.07508) across both z planes.
        b.cara(21).numero_de_vertices = 4
        b.cara(21).vertice(1).x = -0.0555032638247991
        b.cara(21).vertice(1).y = 0.274531939778686
        b.cara(21).vertice(1).z = -0.265
        b.cara(21).vertice(2).x = -0.390048090543842
        b.cara(21).vertice(2).y = 0.075083302491977
        b.cara(21).vertice(2).z = -0.265
        b.cara(21).vertice(3).x = -0.390048090543842
        b.cara(21).vertice(3).y = 0.075083302491977
        b.cara(21).vertice(3).z = 0.265
        b.cara(21).vertice(4).x = -0.0555032638247991
        b.cara(21).vertice(4).y = 0.274531939778686
        b.cara(21).vertice(4).z = 0.265
        ' Long outer wall of the positive-y section, from (-0.4895, 0.5828) back to (-0.0305,
        ' 0.3178).
        b.cara(22).numero_de_vertices = 4
        b.cara(22).vertice(1).x = -0.489496727830551
        b.cara(22).vertice(1).y = 0.582833209967908
        b.cara(22).vertice(1).z = -0.265
        b.cara(22).vertice(2).x = -0.0305032638247991
        b.cara(22).vertice(2).y = 0.317833209967908
        b.cara(22).vertice(2).z = -0.265
        b.cara(22).vertice(3).x = -0.0305032638247991
        b.cara(22).vertice(3).y = 0.317833209967908
        b.cara(22).vertice(3).z = 0.265
        b.cara(22).vertice(4).x = -0.489496727830551
        b.cara(22).vertice(4).y = 0.582833209967908
        b.cara(22).vertice(4).z = 0.265
        ' Back wall of the central section at x ≈ 0, a full 0.53 by 0.53 square covering both y
        ' and both z extents.
        b.cara(23).numero_de_vertices = 4
        b.cara(23).vertice(1).x = 6.55651091752141E-09
        b.cara(23).vertice(1).y = -0.265
        b.cara(23).vertice(1).z = -0.265
        b.cara(23).vertice(2).x = 6.55651091752141E-09
        b.cara(23).vertice(2).y = 0.265
        b.cara(23).vertice(2).z = -0.265
        b.cara(23).vertice(3).x = 6.55651091752141E-09
        b.cara(23).vertice(3).y = 0.265
        b.cara(23).vertice(3).z = 0.265
        b.cara(23).vertice(4).x = 6.55651091752141E-09
        b.cara(23).vertice(4).y = -0.265
        b.cara(23).vertice(4).z = 0.265
        ' Long outer wall of the negative-y section, from (-0.4895, -0.5828) to (-0.0305,
        ' -0.3178), mirroring face 22 in y.
        b.cara(24).numero_de_vertices = 4
        b.cara(24).vertice(1).x = -0.489496727830551
        b.cara(24).vertice(1).y = -0.582833209967908
        b.cara(24).vertice(1).z = -0.265
        b.cara(24).vertice(2).x = -0.0305032638247981
        b.cara(24).vertice(2).y = -0.317833209967908
        b.cara(24).vertice(2).z = -0.265
        b.cara(24).vertice(3).x = -0.0305032638247981
        b.cara(24).vertice(3).y = -0.317833209967908
        b.cara(24).vertice(3).z = 0.265
        b.cara(24).vertice(4).x = -0.489496727830551
        b.cara(24).vertice(4).y = -0.582833209967908
        b.cara(24).vertice(4).z = 0.265
        ' Inner wall of the negative-y section, running from (-0.0555, -0.2745) to (-0.39075,
        ' -0.07630) across both z planes.
        b.cara(25).numero_de_vertices = 4
        b.cara(25).vertice(1).x = -0.0555032638247981
        b.cara(25).vertice(1).y = -0.274531939778686
        b.cara(25).vertice(1).z = -0.265
        b.cara(25).vertice(2).x = -0.390754641536459
        b.cara(25).vertice(2).y = -0.0762995202746261
        b.cara(25).vertice(2).z = -0.265
        b.cara(25).vertice(3).x = -0.390754641536459
        b.cara(25).vertice(3).y = -0.0762995202746261
        b.cara(25).vertice(3).z = 0.265
        b.cara(25).vertice(4).x = -0.0555032638247981
        b.cara(25).vertice(4).y = -0.274531939778686
        b.cara(25).vertice(4).z = 0.265
        ' Last face, the end strip at the outer tip of the negative-y section. Adding faces past
        ' this one also requires raising numero_de_caras above 26.
        b.cara(26).numero_de_vertices = 4
        b.cara(26).vertice(1).x = -0.489496727830551
        b.cara(26).vertice(1).y = -0.582833209967908
        b.cara(26).vertice(1).z = 0.265
        b.cara(26).vertice(2).x = -0.514496727830551
        b.cara(26).vertice(2).y = -0.539531939778686
        b.cara(26).vertice(2).z = 0.265
        b.cara(26).vertice(3).x = -0.514496727830551
        b.cara(26).vertice(3).y = -0.539531939778686
        b.cara(26).vertice(3).z = -0.265
        b.cara(26).vertice(4).x = -0.489496727830551
        b.cara(26).vertice(4).y = -0.582833209967908
        b.cara(26).vertice(4).z = -0.265
    End Sub

#End Region
End Class
