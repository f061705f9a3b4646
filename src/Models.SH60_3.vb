' Adds one more speaker entry to the shared speakerModel table and gives it a hand-built wireframe
' shape. The shared counter numero_de_modelos_speaker is raised first, a Model is built in that
' slot and given its ratings and cluster data, and the embedded text resource is then read into
' the same slot by lee_txt_y_cargalo_a_modelo_caja_numero. Only after that load is the slot's
' Wireframe taken and filled with a radiating point and 27 polygon faces. The steps therefore have
' to stay in this order: counter, construction, text load, geometry. The shape is built from
' outlines lying on the planes z = +0.3556 and z = -0.3556, joined by strips that span both
' planes.
Imports OpenTK
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL
Imports OpenTK.Input
Imports QuickFont


Partial Public Class Models

    'Mis modelos

    Private Shared Sub sh60_3()

        ' The counter is raised before it is used, so the new entry goes into the next free slot
        ' and never overwrites the previous model; every later use of the counter in this routine
        ' refers to that same slot.
        numero_de_modelos_speaker += 1
        ' modelo and forma are local aliases filled only after the text load, so they point at
        ' whatever the slot holds once loading has finished.
        Dim modelo As Model
        Dim forma As Wireframe

        ' The model must exist in the slot before the With block and before the loader runs,
        ' because both reach it only through speakerModel(numero_de_modelos_speaker).
        speakerModel(numero_de_modelos_speaker) = New Model("SH60 3")
        With speakerModel(numero_de_modelos_speaker)
            ' The model keeps its own slot number, so code holding only the Model can find its
            ' index in speakerModel again.
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(145.4)
            ' The literal 127.0 is multiplied by Constantes.factorLibrasKg here, so setPesoKg
            ' receives that product rather than 127 itself; changing the weight means changing the
            ' literal, not the factor.
            .setPesoKg(127.0 * Constantes.factorLibrasKg)
            .setPowerRating(1000)
            ' The cluster type and the base model name ("SH60") are set together; they tag this
            ' entry as the CLUSTER_3 form of that base name rather than as a standalone box.
            .setTipoCluster(Model.CLUSTER_3)
            ' All of these settings are written before the text resource is read. Any property the
            ' loader also assigns therefore ends up with the loader's value, because the later
            ' write wins.
            .nombreModeloBaseDeCluster = "SH60"
        End With
        ' The resource string is wrapped in a StringReader so the loader can consume it as a text
        ' stream. The reader holds only that in-memory string and is closed right after the load.
        Dim modeloTextoSpk As New System.IO.StringReader(My.Resources.sh60_3)
        ' The loader receives the slot number rather than the Model, so it writes into
        ' speakerModel at that index; this is why the Model is created at that index first.
        lee_txt_y_cargalo_a_modelo_caja_numero(modeloTextoSpk, numero_de_modelos_speaker)
        modeloTextoSpk.Close()
        modelo = speakerModel(numero_de_modelos_speaker)
        ' The Wireframe is taken from the model only after the load. The edits below therefore go
        ' to the shape the model holds at that point, even if the loader replaced it.
        forma = speakerModel(numero_de_modelos_speaker).forma
        With forma
            ' The radiating point lies on the line y = 0, z = 0, halfway between the two z planes.
            ' Its x of -0.68364 is 0.135 further along -x than the flat face at x = -0.54864 (face
            ' 25).
            .vertice_radiante.y = 00
            ' Several x values share the same tiny offset of about -1.27e-8 (for example
            ' -0.0762000127 and -0.548640013). Corners shared between faces are repeated with
            ' identical digits in every face that uses them, so moving one corner means editing
            ' each face that lists it.
            .vertice_radiante.x = -0.683640012741089
            .vertice_radiante.z = 00
            ' Faces are filled at indices 1 to 27, and this count must equal the highest index
            ' written below. Each face's numero_de_vertices likewise matches the number of
            ' vertices assigned right after it, counting from 1.
            .numero_de_caras = 27
            ' Face 1 is the cap on z = +0.3556 for the region above the centre section. It runs
            ' from the thin wall near (-0.553, 0.081) out to the top corner at y = 0.7698 and back
            ' down the outer edge near x = -0.688.
            .cara(1).numero_de_vertices = 8
            .cara(1).vertice(1).x = -0.553448439125551
            .cara(1).vertice(1).y = 0.0807184295108992
            .cara(1).vertice(1).z = 0.3556
            .cara(1).vertice(2).x = -0.297542706351434
            .cara(1).vertice(2).y = 0.222913385281971
            .cara(1).vertice(2).z = 0.3556
            .cara(1).vertice(3).x = -0.0762000127410888
            .cara(1).vertice(3).y = 0.3556
            .cara(1).vertice(3).z = 0.3556
            .cara(1).vertice(4).x = -0.0677227509340143
            .cara(1).vertice(4).y = 0.3556
            .cara(1).vertice(4).z = 0.3556
            .cara(1).vertice(5).x = -0.0338613845197608
            .cara(1).vertice(5).y = 0.414249607043194
            .cara(1).vertice(5).z = 0.3556
            .cara(1).vertice(6).x = -0.649778651691253
            .cara(1).vertice(6).y = 0.769849607043194
            .cara(1).vertice(6).z = 0.3556
            .cara(1).vertice(7).x = -0.687878651691253
            .cara(1).vertice(7).y = 0.703858471274819
            .cara(1).vertice(7).z = 0.3556
            .cara(1).vertice(8).x = -0.678831597085463
            .cara(1).vertice(8).y = 0.153108429510899
            .cara(1).vertice(8).z = 0.3556
            ' Face 2 is a strip joining both z planes along the path (-0.553, 0.081) → (-0.298,
            ' 0.223) → (-0.072, 0.348). Face 3 follows a close, nearly parallel path, so the two
            ' strips form the two sides of a thin wall.
            .cara(2).numero_de_vertices = 6
            .cara(2).vertice(1).x = -0.297542706351434
            .cara(2).vertice(1).y = 0.222913385281971
            .cara(2).vertice(1).z = 0.3556
            .cara(2).vertice(2).x = -0.553448439125551
            .cara(2).vertice(2).y = 0.0807184295108992
            .cara(2).vertice(2).z = 0.3556
            .cara(2).vertice(3).x = -0.553448439125551
            .cara(2).vertice(3).y = 0.0807184295108992
            .cara(2).vertice(3).z = -0.3556
            .cara(2).vertice(4).x = -0.297542706351434
            .cara(2).vertice(4).y = 0.222913385281971
            .cara(2).vertice(4).z = -0.3556
            .cara(2).vertice(5).x = -0.0719613845197609
            .cara(2).vertice(5).y = 0.348258471274819
            .cara(2).vertice(5).z = -0.3556
            .cara(2).vertice(6).x = -0.0719613845197609
            .cara(2).vertice(6).y = 0.348258471274819
            .cara(2).vertice(6).z = 0.3556
            ' Face 3 is the inner side of that thin wall, from (-0.0762, 0.3556) to (-0.5486,
            ' 0.0724). Its end sits about 0.005 in x and 0.008 in y from the corresponding end of
            ' face 2.
            .cara(3).numero_de_vertices = 6
            .cara(3).vertice(1).x = -0.0762000127410888
            .cara(3).vertice(1).y = 0.3556
            .cara(3).vertice(1).z = 0.3556
            .cara(3).vertice(2).x = -0.297542706351434
            .cara(3).vertice(2).y = 0.222913385281971
            .cara(3).vertice(2).z = 0.3556
            .cara(3).vertice(3).x = -0.548640012741089
            .cara(3).vertice(3).y = 0.07239
            .cara(3).vertice(3).z = 0.3556
            .cara(3).vertice(4).x = -0.548640012741089
            .cara(3).vertice(4).y = 0.07239
            .cara(3).vertice(4).z = -0.3556
            .cara(3).vertice(5).x = -0.297542706351434
            .cara(3).vertice(5).y = 0.222913385281971
            .cara(3).vertice(5).z = -0.3556
            .cara(3).vertice(6).x = -0.0762000127410888
            .cara(3).vertice(6).y = 0.3556
            .cara(3).vertice(6).z = -0.3556
            ' Face 4 is a small four-corner cap on z = +0.3556 below the centre line. Its corners
            ' are the y-mirrors of face 13, but the mirrored y values differ from face 13's in the
            ' last digits (for example -0.34825847 vs 0.34825847 match, while -0.2229133852819
            ' differs), so the two faces are not exact negations of each other.
            .cara(4).numero_de_vertices = 4
            .cara(4).vertice(1).x = -0.0719613845197599
            .cara(4).vertice(1).y = -0.348258471274819
            .cara(4).vertice(1).z = 0.3556
            .cara(4).vertice(2).x = -0.0677227509340134
            .cara(4).vertice(2).y = -0.3556
            .cara(4).vertice(2).z = 0.3556
            .cara(4).vertice(3).x = -0.0762000127410888
            .cara(4).vertice(3).y = -0.3556
            .cara(4).vertice(3).z = 0.3556
            .cara(4).vertice(4).x = -0.297542706351441
            .cara(4).vertice(4).y = -0.222913385281966
            .cara(4).vertice(4).z = 0.3556
            ' Face 5 is the y-mirror of face 2: a strip across both z planes along the lower side
            ' of the thin wall, from (-0.072, -0.348) through (-0.298, -0.223) to (-0.553,
            ' -0.081).
            .cara(5).numero_de_vertices = 6
            .cara(5).vertice(1).x = -0.0719613845197599
            .cara(5).vertice(1).y = -0.348258471274819
            .cara(5).vertice(1).z = 0.3556
            .cara(5).vertice(2).x = -0.297542706351441
            .cara(5).vertice(2).y = -0.222913385281966
            .cara(5).vertice(2).z = 0.3556
            .cara(5).vertice(3).x = -0.553448439125551
            .cara(5).vertice(3).y = -0.0807184295108992
            .cara(5).vertice(3).z = 0.3556
            .cara(5).vertice(4).x = -0.553448439125551
            .cara(5).vertice(4).y = -0.0807184295108992
            .cara(5).vertice(4).z = -0.3556
            .cara(5).vertice(5).x = -0.297542706351441
            .cara(5).vertice(5).y = -0.222913385281966
            .cara(5).vertice(5).z = -0.3556
            .cara(5).vertice(6).x = -0.0719613845197599
            .cara(5).vertice(6).y = -0.348258471274819
            .cara(5).vertice(6).z = -0.3556
            ' Face 6 has the same four xy corners as face 13 but lies on the z = -0.3556 plane.
            .cara(6).numero_de_vertices = 4
            .cara(6).vertice(1).x = -0.0719613845197609
            .cara(6).vertice(1).y = 0.348258471274819
            .cara(6).vertice(1).z = -0.3556
            .cara(6).vertice(2).x = -0.297542706351434
            .cara(6).vertice(2).y = 0.222913385281971
            .cara(6).vertice(2).z = -0.3556
            .cara(6).vertice(3).x = -0.0762000127410888
            .cara(6).vertice(3).y = 0.3556
            .cara(6).vertice(3).z = -0.3556
            .cara(6).vertice(4).x = -0.0677227509340143
            .cara(6).vertice(4).y = 0.3556
            .cara(6).vertice(4).z = -0.3556
            ' Face 7 is the z = -0.3556 cap of the centre section, bounded by x ≈ 0 and x =
            ' -0.54864 with y within ±0.3556. Its corners run the opposite way round from face
            ' 16's, so both caps have the same facing relative to the solid they close.
            .cara(7).numero_de_vertices = 9
            .cara(7).vertice(1).x = -0.0762000127410888
            .cara(7).vertice(1).y = 0.3556
            .cara(7).vertice(1).z = -0.3556
            .cara(7).vertice(2).x = -0.297542706351434
            .cara(7).vertice(2).y = 0.222913385281971
            .cara(7).vertice(2).z = -0.3556
            .cara(7).vertice(3).x = -0.548640012741089
            .cara(7).vertice(3).y = 0.07239
            .cara(7).vertice(3).z = -0.3556
            .cara(7).vertice(4).x = -0.548640012741089
            .cara(7).vertice(4).y = -0.07239
            .cara(7).vertice(4).z = -0.3556
            .cara(7).vertice(5).x = -0.297542706351441
            .cara(7).vertice(5).y = -0.222913385281966
            .cara(7).vertice(5).z = -0.3556
            .cara(7).vertice(6).x = -0.0762000127410888
            .cara(7).vertice(6).y = -0.3556
            .cara(7).vertice(6).z = -0.3556
            .cara(7).vertice(7).x = -1.27410888506319E-08
            .cara(7).vertice(7).y = -0.3556
            .cara(7).vertice(7).z = -0.3556
            .cara(7).vertice(8).x = -1.27410888506319E-08
            .cara(7).vertice(8).y = 0.3556
            .cara(7).vertice(8).z = -0.3556
            .cara(7).vertice(9).x = -0.0677227509340143
            .cara(7).vertice(9).y = 0.3556
            .cara(7).vertice(9).z = -0.3556
            ' Face 8 is the z = -0.3556 cap of the lower outer region, mirroring face 1 in y and
            ' z. It lists seven corners, while its upper counterpart, face 11, lists eight.
            .cara(8).numero_de_vertices = 7
            .cara(8).vertice(1).x = -0.0719613845197599
            .cara(8).vertice(1).y = -0.348258471274819
            .cara(8).vertice(1).z = -0.3556
            .cara(8).vertice(2).x = -0.297542706351441
            .cara(8).vertice(2).y = -0.222913385281966
            .cara(8).vertice(2).z = -0.3556
            .cara(8).vertice(3).x = -0.553448439125551
            .cara(8).vertice(3).y = -0.0807184295108992
            .cara(8).vertice(3).z = -0.3556
            .cara(8).vertice(4).x = -0.678831597085462
            .cara(8).vertice(4).y = -0.153108429510899
            .cara(8).vertice(4).z = -0.3556
            .cara(8).vertice(5).x = -0.687878651691253
            .cara(8).vertice(5).y = -0.703858471274819
            .cara(8).vertice(5).z = -0.3556
            .cara(8).vertice(6).x = -0.649778651691253
            .cara(8).vertice(6).y = -0.769849607043194
            .cara(8).vertice(6).z = -0.3556
            .cara(8).vertice(7).x = -0.0338613845197608
            .cara(8).vertice(7).y = -0.414249607043193
            .cara(8).vertice(7).z = -0.3556
            ' Face 9 closes the short top edge from (-0.6498, 0.7698) to (-0.6879, 0.7039).
            ' Worked: dx = 0.0381 and dy ≈ 0.0660 give an edge about 0.0762 long, and the strip
            ' spans 0.7112 in z.
            .cara(9).numero_de_vertices = 4
            .cara(9).vertice(1).x = -0.649778651691253
            .cara(9).vertice(1).y = 0.769849607043194
            .cara(9).vertice(1).z = -0.3556
            .cara(9).vertice(2).x = -0.687878651691253
            .cara(9).vertice(2).y = 0.703858471274819
            .cara(9).vertice(2).z = -0.3556
            .cara(9).vertice(3).x = -0.687878651691253
            .cara(9).vertice(3).y = 0.703858471274819
            .cara(9).vertice(3).z = 0.3556
            .cara(9).vertice(4).x = -0.649778651691253
            .cara(9).vertice(4).y = 0.769849607043194
            .cara(9).vertice(4).z = 0.3556
            ' Face 10 is the long sloped top surface from (-0.0339, 0.4142) to (-0.6498, 0.7698).
            ' Worked: dx ≈ 0.6159 and dy = 0.3556 give sqrt(0.3794 + 0.1265) ≈ 0.7112, the same as
            ' the z span, so this face is close to square.
            .cara(10).numero_de_vertices = 4
            .cara(10).vertice(1).x = -0.0338613845197608
            .cara(10).vertice(1).y = 0.414249607043194
            .cara(10).vertice(1).z = -0.3556
            .cara(10).vertice(2).x = -0.649778651691253
            .cara(10).vertice(2).y = 0.769849607043194
            .cara(10).vertice(2).z = -0.3556
            .cara(10).vertice(3).x = -0.649778651691253
            .cara(10).vertice(3).y = 0.769849607043194
            .cara(10).vertice(3).z = 0.3556
            .cara(10).vertice(4).x = -0.0338613845197608
            .cara(10).vertice(4).y = 0.414249607043194
            .cara(10).vertice(4).z = 0.3556
            ' Face 11 is the z = -0.3556 counterpart of face 1, with the same eight xy corners
            ' listed in reverse order.
            .cara(11).numero_de_vertices = 8
            .cara(11).vertice(1).x = -0.0338613845197608
            .cara(11).vertice(1).y = 0.414249607043194
            .cara(11).vertice(1).z = -0.3556
            .cara(11).vertice(2).x = -0.0677227509340143
            .cara(11).vertice(2).y = 0.3556
            .cara(11).vertice(2).z = -0.3556
            .cara(11).vertice(3).x = -0.0762000127410888
            .cara(11).vertice(3).y = 0.3556
            .cara(11).vertice(3).z = -0.3556
            .cara(11).vertice(4).x = -0.297542706351434
            .cara(11).vertice(4).y = 0.222913385281971
            .cara(11).vertice(4).z = -0.3556
            .cara(11).vertice(5).x = -0.553448439125551
            .cara(11).vertice(5).y = 0.0807184295108992
            .cara(11).vertice(5).z = -0.3556
            .cara(11).vertice(6).x = -0.678831597085463
            .cara(11).vertice(6).y = 0.153108429510899
            .cara(11).vertice(6).z = -0.3556
            .cara(11).vertice(7).x = -0.687878651691253
            .cara(11).vertice(7).y = 0.703858471274819
            .cara(11).vertice(7).z = -0.3556
            .cara(11).vertice(8).x = -0.649778651691253
            .cara(11).vertice(8).y = 0.769849607043194
            .cara(11).vertice(8).z = -0.3556
            ' Face 12 is a strip across both z planes along the short kinked edge (-0.072, 0.348)
            ' → (-0.0677, 0.3556) → (-0.0339, 0.4142), which joins the thin wall to the sloped top
            ' face 10.
            .cara(12).numero_de_vertices = 6
            .cara(12).vertice(1).x = -0.0719613845197609
            .cara(12).vertice(1).y = 0.348258471274819
            .cara(12).vertice(1).z = -0.3556
            .cara(12).vertice(2).x = -0.0677227509340143
            .cara(12).vertice(2).y = 0.3556
            .cara(12).vertice(2).z = -0.3556
            .cara(12).vertice(3).x = -0.0338613845197608
            .cara(12).vertice(3).y = 0.414249607043194
            .cara(12).vertice(3).z = -0.3556
            .cara(12).vertice(4).x = -0.0338613845197608
            .cara(12).vertice(4).y = 0.414249607043194
            .cara(12).vertice(4).z = 0.3556
            .cara(12).vertice(5).x = -0.0677227509340143
            .cara(12).vertice(5).y = 0.3556
            .cara(12).vertice(5).z = 0.3556
            .cara(12).vertice(6).x = -0.0719613845197609
            .cara(12).vertice(6).y = 0.348258471274819
            .cara(12).vertice(6).z = 0.3556
            ' Face 13 is a small cap on z = +0.3556 filling the corner between the wall's end
            ' points near y = 0.3556 and the point (-0.298, 0.223).
            .cara(13).numero_de_vertices = 4
            .cara(13).vertice(1).x = -0.0677227509340143
            .cara(13).vertice(1).y = 0.3556
            .cara(13).vertice(1).z = 0.3556
            .cara(13).vertice(2).x = -0.0719613845197609
            .cara(13).vertice(2).y = 0.348258471274819
            .cara(13).vertice(2).z = 0.3556
            .cara(13).vertice(3).x = -0.297542706351434
            .cara(13).vertice(3).y = 0.222913385281971
            .cara(13).vertice(3).z = 0.3556
            .cara(13).vertice(4).x = -0.0762000127410888
            .cara(13).vertice(4).y = 0.3556
            .cara(13).vertice(4).z = 0.3556
            ' Face 14 lies entirely on the plane y = 0.3556, between x = -0.0762 and x ≈ 0, across
            ' both z planes. The corner at x = -0.0677 sits on that line, so the face lists six
            ' corners where a rectangle would need four.
            .cara(14).numero_de_vertices = 6
            .cara(14).vertice(1).x = -0.0677227509340143
            .cara(14).vertice(1).y = 0.3556
            .cara(14).vertice(1).z = 0.3556
            .cara(14).vertice(2).x = -0.0762000127410888
            .cara(14).vertice(2).y = 0.3556
            .cara(14).vertice(2).z = 0.3556
            .cara(14).vertice(3).x = -0.0762000127410888
            .cara(14).vertice(3).y = 0.3556
            .cara(14).vertice(3).z = -0.3556
            .cara(14).vertice(4).x = -0.0677227509340143
            .cara(14).vertice(4).y = 0.3556
            .cara(14).vertice(4).z = -0.3556
            .cara(14).vertice(5).x = -1.27410888506319E-08
            .cara(14).vertice(5).y = 0.3556
            .cara(14).vertice(5).z = -0.3556
            .cara(14).vertice(6).x = -1.27410888506319E-08
            .cara(14).vertice(6).y = 0.3556
            .cara(14).vertice(6).z = 0.3556
            ' Face 15 is the flat face on x ≈ -1.27e-8, within 1.3e-8 of zero. It is a 0.7112 by
            ' 0.7112 square spanning y within ±0.3556 and z within ±0.3556.
            .cara(15).numero_de_vertices = 4
            .cara(15).vertice(1).x = -1.27410888506319E-08
            .cara(15).vertice(1).y = -0.3556
            .cara(15).vertice(1).z = 0.3556
            .cara(15).vertice(2).x = -1.27410888506319E-08
            .cara(15).vertice(2).y = 0.3556
            .cara(15).vertice(2).z = 0.3556
            .cara(15).vertice(3).x = -1.27410888506319E-08
            .cara(15).vertice(3).y = 0.3556
            .cara(15).vertice(3).z = -0.3556
            .cara(15).vertice(4).x = -1.27410888506319E-08
            .cara(15).vertice(4).y = -0.3556
            .cara(15).vertice(4).z = -0.3556
            ' Face 16 is the z = +0.3556 cap of the centre section and the counterpart of face 7.
            ' Its ten corners trace the outline from (0, -0.3556) along the lower wall to
            ' (-0.5486, ±0.0724) and back up to (0, 0.3556).
            .cara(16).numero_de_vertices = 10
            .cara(16).vertice(1).x = -1.27410888506319E-08
            .cara(16).vertice(1).y = -0.3556
            .cara(16).vertice(1).z = 0.3556
            .cara(16).vertice(2).x = -0.0677227509340134
            .cara(16).vertice(2).y = -0.3556
            .cara(16).vertice(2).z = 0.3556
            .cara(16).vertice(3).x = -0.0719613845197599
            .cara(16).vertice(3).y = -0.348258471274819
            .cara(16).vertice(3).z = 0.3556
            .cara(16).vertice(4).x = -0.297542706351441
            .cara(16).vertice(4).y = -0.222913385281966
            .cara(16).vertice(4).z = 0.3556
            .cara(16).vertice(5).x = -0.548640012741089
            .cara(16).vertice(5).y = -0.07239
            .cara(16).vertice(5).z = 0.3556
            .cara(16).vertice(6).x = -0.548640012741089
            .cara(16).vertice(6).y = 0.07239
            .cara(16).vertice(6).z = 0.3556
            .cara(16).vertice(7).x = -0.297542706351434
            .cara(16).vertice(7).y = 0.222913385281971
            .cara(16).vertice(7).z = 0.3556
            .cara(16).vertice(8).x = -0.0719613845197609
            .cara(16).vertice(8).y = 0.348258471274819
            .cara(16).vertice(8).z = 0.3556
            .cara(16).vertice(9).x = -0.0677227509340143
            .cara(16).vertice(9).y = 0.3556
            .cara(16).vertice(9).z = 0.3556
            .cara(16).vertice(10).x = -1.27410888506319E-08
            .cara(16).vertice(10).y = 0.3556
            .cara(16).vertice(10).z = 0.3556
            ' Face 17 is the y-mirror of face 1 on z = +0.3556, covering the lower outer region
            ' down to y = -0.7698.
            .cara(17).numero_de_vertices = 8
            .cara(17).vertice(1).x = -0.553448439125551
            .cara(17).vertice(1).y = -0.0807184295108992
            .cara(17).vertice(1).z = 0.3556
            .cara(17).vertice(2).x = -0.297542706351441
            .cara(17).vertice(2).y = -0.222913385281966
            .cara(17).vertice(2).z = 0.3556
            .cara(17).vertice(3).x = -0.0762000127410888
            .cara(17).vertice(3).y = -0.3556
            .cara(17).vertice(3).z = 0.3556
            .cara(17).vertice(4).x = -0.0677227509340134
            .cara(17).vertice(4).y = -0.3556
            .cara(17).vertice(4).z = 0.3556
            .cara(17).vertice(5).x = -0.0338613845197608
            .cara(17).vertice(5).y = -0.414249607043193
            .cara(17).vertice(5).z = 0.3556
            .cara(17).vertice(6).x = -0.649778651691253
            .cara(17).vertice(6).y = -0.769849607043194
            .cara(17).vertice(6).z = 0.3556
            .cara(17).vertice(7).x = -0.687878651691253
            .cara(17).vertice(7).y = -0.703858471274819
            .cara(17).vertice(7).z = 0.3556
            .cara(17).vertice(8).x = -0.678831597085462
            .cara(17).vertice(8).y = -0.153108429510899
            .cara(17).vertice(8).z = 0.3556
            ' Face 18 lies on the plane y = -0.3556 and mirrors face 14. It lists five corners: it
            ' repeats the x = -0.0762 corner at z = +0.3556 but omits the x = -0.0677 corner at z
            ' = -0.3556.
            .cara(18).numero_de_vertices = 5
            .cara(18).vertice(1).x = -0.0677227509340134
            .cara(18).vertice(1).y = -0.3556
            .cara(18).vertice(1).z = 0.3556
            .cara(18).vertice(2).x = -1.27410888506319E-08
            .cara(18).vertice(2).y = -0.3556
            .cara(18).vertice(2).z = 0.3556
            .cara(18).vertice(3).x = -1.27410888506319E-08
            .cara(18).vertice(3).y = -0.3556
            .cara(18).vertice(3).z = -0.3556
            .cara(18).vertice(4).x = -0.0762000127410888
            .cara(18).vertice(4).y = -0.3556
            .cara(18).vertice(4).z = -0.3556
            .cara(18).vertice(5).x = -0.0762000127410888
            .cara(18).vertice(5).y = -0.3556
            .cara(18).vertice(5).z = 0.3556
            ' Face 19 mirrors face 9 in y, closing the short bottom edge from (-0.6879, -0.7039)
            ' to (-0.6498, -0.7698) across both z planes.
            .cara(19).numero_de_vertices = 4
            .cara(19).vertice(1).x = -0.687878651691253
            .cara(19).vertice(1).y = -0.703858471274819
            .cara(19).vertice(1).z = 0.3556
            .cara(19).vertice(2).x = -0.649778651691253
            .cara(19).vertice(2).y = -0.769849607043194
            .cara(19).vertice(2).z = 0.3556
            .cara(19).vertice(3).x = -0.649778651691253
            .cara(19).vertice(3).y = -0.769849607043194
            .cara(19).vertice(3).z = -0.3556
            .cara(19).vertice(4).x = -0.687878651691253
            .cara(19).vertice(4).y = -0.703858471274819
            .cara(19).vertice(4).z = -0.3556
            ' Face 20 mirrors face 23, joining the two z planes along the near-vertical outer edge
            ' from y = -0.1531 to y = -0.7039, where x shifts only from -0.6788 to -0.6879.
            .cara(20).numero_de_vertices = 4
            .cara(20).vertice(1).x = -0.678831597085462
            .cara(20).vertice(1).y = -0.153108429510899
            .cara(20).vertice(1).z = 0.3556
            .cara(20).vertice(2).x = -0.687878651691253
            .cara(20).vertice(2).y = -0.703858471274819
            .cara(20).vertice(2).z = 0.3556
            .cara(20).vertice(3).x = -0.687878651691253
            .cara(20).vertice(3).y = -0.703858471274819
            .cara(20).vertice(3).z = -0.3556
            .cara(20).vertice(4).x = -0.678831597085462
            .cara(20).vertice(4).y = -0.153108429510899
            .cara(20).vertice(4).z = -0.3556
            ' Face 21 mirrors face 24, bridging the outer edge at (-0.6788, -0.1531) to the thin
            ' wall at (-0.5534, -0.0807) across both z planes.
            .cara(21).numero_de_vertices = 4
            .cara(21).vertice(1).x = -0.553448439125551
            .cara(21).vertice(1).y = -0.0807184295108992
            .cara(21).vertice(1).z = 0.3556
            .cara(21).vertice(2).x = -0.678831597085462
            .cara(21).vertice(2).y = -0.153108429510899
            .cara(21).vertice(2).z = 0.3556
            .cara(21).vertice(3).x = -0.678831597085462
            .cara(21).vertice(3).y = -0.153108429510899
            .cara(21).vertice(3).z = -0.3556
            .cara(21).vertice(4).x = -0.553448439125551
            .cara(21).vertice(4).y = -0.0807184295108992
            .cara(21).vertice(4).z = -0.3556
            ' Face 22 mirrors face 12 below the centre line. It lists five corners because it
            ' starts at the (-0.0677, -0.3556) point on z = +0.3556 before following the kinked
            ' edge.
            .cara(22).numero_de_vertices = 5
            .cara(22).vertice(1).x = -0.0677227509340134
            .cara(22).vertice(1).y = -0.3556
            .cara(22).vertice(1).z = 0.3556
            .cara(22).vertice(2).x = -0.0719613845197599
            .cara(22).vertice(2).y = -0.348258471274819
            .cara(22).vertice(2).z = 0.3556
            .cara(22).vertice(3).x = -0.0719613845197599
            .cara(22).vertice(3).y = -0.348258471274819
            .cara(22).vertice(3).z = -0.3556
            .cara(22).vertice(4).x = -0.0338613845197608
            .cara(22).vertice(4).y = -0.414249607043193
            .cara(22).vertice(4).z = -0.3556
            .cara(22).vertice(5).x = -0.0338613845197608
            .cara(22).vertice(5).y = -0.414249607043193
            .cara(22).vertice(5).z = 0.3556
            ' Face 23 joins the two z planes along the upper outer edge from (-0.6788, 0.1531) to
            ' (-0.6879, 0.7039), a run of about 0.551 in y.
            .cara(23).numero_de_vertices = 4
            .cara(23).vertice(1).x = -0.678831597085463
            .cara(23).vertice(1).y = 0.153108429510899
            .cara(23).vertice(1).z = -0.3556
            .cara(23).vertice(2).x = -0.678831597085463
            .cara(23).vertice(2).y = 0.153108429510899
            .cara(23).vertice(2).z = 0.3556
            .cara(23).vertice(3).x = -0.687878651691253
            .cara(23).vertice(3).y = 0.703858471274819
            .cara(23).vertice(3).z = 0.3556
            .cara(23).vertice(4).x = -0.687878651691253
            .cara(23).vertice(4).y = 0.703858471274819
            .cara(23).vertice(4).z = -0.3556
            ' Face 24 bridges from the outer edge at (-0.6788, 0.1531) to the end of the thin wall
            ' at (-0.5534, 0.0807), closing the gap between face 23 and face 2.
            .cara(24).numero_de_vertices = 4
            .cara(24).vertice(1).x = -0.678831597085463
            .cara(24).vertice(1).y = 0.153108429510899
            .cara(24).vertice(1).z = 0.3556
            .cara(24).vertice(2).x = -0.678831597085463
            .cara(24).vertice(2).y = 0.153108429510899
            .cara(24).vertice(2).z = -0.3556
            .cara(24).vertice(3).x = -0.553448439125551
            .cara(24).vertice(3).y = 0.0807184295108992
            .cara(24).vertice(3).z = -0.3556
            .cara(24).vertice(4).x = -0.553448439125551
            .cara(24).vertice(4).y = 0.0807184295108992
            .cara(24).vertice(4).z = 0.3556
            ' Face 25 is the flat face on x = -0.54864. It spans y within ±0.07239 and both z
            ' planes, giving a 0.1448 by 0.7112 rectangle that ends the centre section opposite
            ' face 15.
            .cara(25).numero_de_vertices = 4
            .cara(25).vertice(1).x = -0.548640012741089
            .cara(25).vertice(1).y = 0.07239
            .cara(25).vertice(1).z = 0.3556
            .cara(25).vertice(2).x = -0.548640012741089
            .cara(25).vertice(2).y = -0.07239
            .cara(25).vertice(2).z = 0.3556
            .cara(25).vertice(3).x = -0.548640012741089
            .cara(25).vertice(3).y = -0.07239
            .cara(25).vertice(3).z = -0.3556
            .cara(25).vertice(4).x = -0.548640012741089
            .cara(25).vertice(4).y = 0.07239
            .cara(25).vertice(4).z = -0.3556
            ' Face 26 mirrors face 3 in y: it is the inner side of the lower thin wall, from
            ' (-0.5486, -0.0724) to (-0.0762, -0.3556) across both z planes.
            .cara(26).numero_de_vertices = 6
            .cara(26).vertice(1).x = -0.548640012741089
            .cara(26).vertice(1).y = -0.07239
            .cara(26).vertice(1).z = 0.3556
            .cara(26).vertice(2).x = -0.297542706351441
            .cara(26).vertice(2).y = -0.222913385281966
            .cara(26).vertice(2).z = 0.3556
            .cara(26).vertice(3).x = -0.0762000127410888
            .cara(26).vertice(3).y = -0.3556
            .cara(26).vertice(3).z = 0.3556
            .cara(26).vertice(4).x = -0.0762000127410888
            .cara(26).vertice(4).y = -0.3556
            .cara(26).vertice(4).z = -0.3556
            .cara(26).vertice(5).x = -0.297542706351441
            .cara(26).vertice(5).y = -0.222913385281966
            .cara(26).vertice(5).z = -0.3556
            .cara(26).vertice(6).x = -0.548640012741089
            .cara(26).vertice(6).y = -0.07239
            .cara(26).vertice(6).z = -0.3556
            ' Face 27 mirrors face 10 in y as the long sloped bottom surface. It is also about
            ' 0.7112 along its slope and 0.7112 across z, and with it the 27 faces counted above
            ' are all written.
            .cara(27).numero_de_vertices = 4
            .cara(27).vertice(1).x = -0.649778651691253
            .cara(27).vertice(1).y = -0.769849607043194
            .cara(27).vertice(1).z = 0.3556
            .cara(27).vertice(2).x = -0.0338613845197608
            .cara(27).vertice(2).y = -0.414249607043193
            .cara(27).vertice(2).z = 0.3556
            .cara(27).vertice(3).x = -0.0338613845197608
            .cara(27).vertice(3).y = -0.414249607043193
            .cara(27).vertice(3).z = -0.3556
            .cara(27).vertice(4).x = -0.649778651691253
            .cara(27).vertice(4).y = -0.769849607043194
            .cara(27).vertice(4).z = -0.3556
        End With

    End Sub

End Class
