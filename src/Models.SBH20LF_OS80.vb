Option Strict Off
Option Explicit On
Imports OpenTK.Graphics.OpenGL
Imports System.IO
Partial Public Class Models

    ''' <summary>
    ''' Adds SBH20LF in the next free slot. It sets the ratings and the frequency response, loads
    ''' directivity from its text resource, then builds half the geometry and mirrors it.
    ''' </summary>
    Private Shared Sub sbh20lf()
        ' Incremented before use, so the counter always equals the last filled index and the first
        ' model lands at index 1, since a shared Integer starts at 0. speakerModel must already be
        ' dimensioned past that index, because nothing here resizes it. Calling this sub twice
        ' adds a second SBH20LF entry.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        ' The slot number is copied into s once, so every write below targets the same entry even
        ' though numero_de_modelos_speaker is a shared counter that other model subs also advance.
        Dim s As Integer
        s = numero_de_modelos_speaker
        ' A new Model replaces whatever object was in slot s. All later steps reach the model
        ' through speakerModel(s), so this assignment must come first.
        speakerModel(s) = New Model("SBH20LF")
        ' 100.0 is multiplied by Constantes.factorLibrasKg before being stored.
        speakerModel(s).setPesoKg(Constantes.factorLibrasKg * 100.0)
        ' The power rating is 1300.0. The V1 loader called below leaves the power rating, the
        ' weight and the max SPL exactly as they are set here.
        speakerModel(s).setPowerRating(1300.0)
        ' The max SPL is set before the directivity load. That order works because the V1 reader
        ' never writes the max SPL.
        speakerModel(s).setMaxSpl(136.6)
        ' The geometry block at the end of this sub writes through this local variable instead of
        ' going back through speakerModel(s).
        Dim forma As Wireframe = speakerModel(s).forma
        ' Only indices 10 to 30 are written before normalisation. Indices 1 to 9 are set
        ' afterwards, and index 31 is not written anywhere in this block.
        With speakerModel(s)
            ' The values at indices 10 to 30 are used only to find the peak and to be shifted by
            ' it. None of them changes the value of any other index.
            .reduccion_frecuencia(10) = 76.32117
            .reduccion_frecuencia(11) = 98.12722
            .reduccion_frecuencia(12) = 99.60992
            .reduccion_frecuencia(13) = 99.57052
            .reduccion_frecuencia(14) = 100.1428
            .reduccion_frecuencia(15) = 96.49888
            .reduccion_frecuencia(16) = 101.3302
            .reduccion_frecuencia(17) = 94.11273
            .reduccion_frecuencia(18) = 95.06715
            .reduccion_frecuencia(19) = 99.05405
            .reduccion_frecuencia(20) = 97.95728
            .reduccion_frecuencia(21) = 96.62127
            .reduccion_frecuencia(22) = 98.89564
            .reduccion_frecuencia(23) = 98.44534
            .reduccion_frecuencia(24) = 99.072
            .reduccion_frecuencia(25) = 93.55358
            .reduccion_frecuencia(26) = 92.75938
            .reduccion_frecuencia(27) = 95.33708
            .reduccion_frecuencia(28) = 99.46731
            .reduccion_frecuencia(29) = 97.11002
            .reduccion_frecuencia(30) = 94.94688
            'Normalizar la reduccion
            Dim maximum As Double = -1000.0
            ' The same j drives both the search loop and the subtraction loop. It holds no value
            ' that carries over from the first loop to the second.
            Dim j As Integer
            ' Starting maximum at -1000.0 lets the first real value replace it. Only indices 10 to
            ' 30 take part in finding the peak.
            For j = 10 To 30
                ' The strict comparison keeps the first index that reaches the peak value. Only
                ' the peak value is used afterwards, so ties have no effect on the result.
                If maximum < .reduccion_frecuencia(j) Then maximum = .reduccion_frecuencia(j)
            Next
            ' Subtracting the peak makes the loudest band 0 and every other band negative. Here
            ' the peak is 101.3302 at index 16, so index 10 becomes 76.32117 - 101.3302 =
            ' -25.00903, until it is overwritten with 0.0 below.
            For j = 10 To 30
                ' The peak must be found in full before any value is changed; otherwise a partly
                ' shifted array would move the maximum. For example, index 11 becomes 98.12722 -
                ' 101.3302 = -3.20298.
                .reduccion_frecuencia(j) = .reduccion_frecuencia(j) - maximum
            Next
            'Establecemos el resto por debajo de los 100 Hz
            .reduccion_frecuencia(1) = -24.0
            ' Each of these assignments replaces the value at its index, whatever it held before.
            .reduccion_frecuencia(2) = -18.0
            .reduccion_frecuencia(3) = -15.0
            .reduccion_frecuencia(4) = -9.0
            .reduccion_frecuencia(5) = -6.0
            .reduccion_frecuencia(6) = -3.0
            ' After this line, index 7 and the normalised peak at index 16 both sit at 0.0.
            .reduccion_frecuencia(7) = 0.0
            .reduccion_frecuencia(8) = -1.0
            .reduccion_frecuencia(9) = -3.0
            ' This and the lines above it run after normalisation, so they are absolute offsets
            ' that the peak subtraction never shifted. Index 10 is overwritten here, which drops
            ' its normalised value.
            .reduccion_frecuencia(10) = 0.0
            ' Each call writes into whatever slot get_numero_de_frecuencia_iso returns for that
            ' frequency. Because this happens after normalisation, the three values are used as
            ' given.
            .reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(5000.0)) = -2.0
            ' If two of these three frequencies ever map to the same index, the later assignment
            ' is the one that remains.
            .reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(6300.0)) = -2.0
            .reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(8000.0)) = -3.0
        End With
        ' The StringReader serves the resource text one line at a time to the reader. That reader
        ' parses one number per line, with "." or "," as the decimal mark.
        Dim sr_dir As New StringReader(My.Resources.sbh20lf)
        ' The slot index tells the loader which model receives the directivity data.
        lee_txt_y_cargalo_a_modelo_caja_numero(sr_dir, s)
        ' The reader does not close the TextReader it is given, so this sub closes it once loading
        ' is done.
        sr_dir.Close()


        With forma
            ' Must equal the highest face index filled below, since the mirror loop walks faces 1
            ' to numero_de_caras. The main body is 0.10620 + 0.09700 = 0.2032 wide in x and
            ' 0.11731 + 0.13669 = 0.254 high in y. It has no flat face at x = -0.0970. Instead,
            ' faces 6 and 7 run in to the inner vertex (0.00519, -0.00418), forming a V-shaped
            ' recess. Faces 1 and 5 are concave pentagons that include that vertex, and triangles
            ' 8 and 18 close the recess at both ends.
            .numero_de_caras = 19

            '1
            .cara(1).numero_de_vertices = 5
            ' Face 1 lies in the plane z = -0.3984625. Its five corners run around the body
            ' outline, with vertex 4 between vertices 3 and 5 pulling the outline in to the inner
            ' vertex.
            .cara(1).vertice(1).x = 0.10619980171994
            .cara(1).vertice(1).y = 0.117305729788027
            .cara(1).vertice(1).z = -0.3984625

            .cara(1).vertice(2).x = 0.10619980171994
            .cara(1).vertice(2).y = -0.136694270211973
            .cara(1).vertice(2).z = -0.3984625

            .cara(1).vertice(3).x = -0.0970001982800597
            .cara(1).vertice(3).y = -0.136694270211973
            .cara(1).vertice(3).z = -0.3984625

            ' This vertex (0.00519, -0.00418) is the apex of the recess. It appears in faces 1, 5,
            ' 6, 7, 8 and 18 with exactly the same digits, so all of those faces meet at one
            ' point.
            .cara(1).vertice(4).x = 0.00518935552437337
            .cara(1).vertice(4).y = -0.00418030888823734
            .cara(1).vertice(4).z = -0.3984625

            .cara(1).vertice(5).x = -0.0970001982800597
            .cara(1).vertice(5).y = 0.117305729788027
            .cara(1).vertice(5).z = -0.3984625
            '2
            .cara(2).numero_de_vertices = 4
            ' Face 2 is the flat side at x = 0.1062. It runs the main body length from z =
            ' -0.3984625 to 0.3127375, which is 0.7112.
            .cara(2).vertice(1).x = 0.10619980171994
            .cara(2).vertice(1).y = 0.117305729788027
            .cara(2).vertice(1).z = -0.3984625

            .cara(2).vertice(2).x = 0.10619980171994
            .cara(2).vertice(2).y = -0.136694270211973
            .cara(2).vertice(2).z = -0.3984625

            .cara(2).vertice(3).x = 0.10619980171994
            .cara(2).vertice(3).y = -0.136694270211973
            .cara(2).vertice(3).z = 0.3127375

            .cara(2).vertice(4).x = 0.10619980171994
            .cara(2).vertice(4).y = 0.117305729788027
            .cara(2).vertice(4).z = 0.3127375
            '3
            .cara(3).numero_de_vertices = 4
            ' Face 3 is the top of the main body at y = 0.1173, spanning the full width and
            ' length.
            .cara(3).vertice(1).x = -0.0970001982800597
            .cara(3).vertice(1).y = 0.117305729788027
            .cara(3).vertice(1).z = -0.3984625

            .cara(3).vertice(2).x = 0.10619980171994
            .cara(3).vertice(2).y = 0.117305729788027
            .cara(3).vertice(2).z = -0.3984625

            .cara(3).vertice(3).x = 0.10619980171994
            .cara(3).vertice(3).y = 0.117305729788027
            .cara(3).vertice(3).z = 0.3127375

            .cara(3).vertice(4).x = -0.0970001982800597
            .cara(3).vertice(4).y = 0.117305729788027
            .cara(3).vertice(4).z = 0.3127375
            '4
            .cara(4).numero_de_vertices = 4
            ' Face 4 is the bottom at y = -0.1367. Its corners are listed in the opposite turning
            ' direction to face 3's.
            .cara(4).vertice(1).x = 0.10619980171994
            .cara(4).vertice(1).y = -0.136694270211973
            .cara(4).vertice(1).z = -0.3984625

            .cara(4).vertice(2).x = -0.0970001982800597
            .cara(4).vertice(2).y = -0.136694270211973
            .cara(4).vertice(2).z = -0.3984625

            .cara(4).vertice(3).x = -0.0970001982800597
            .cara(4).vertice(3).y = -0.136694270211973
            .cara(4).vertice(3).z = 0.3127375

            .cara(4).vertice(4).x = 0.10619980171994
            .cara(4).vertice(4).y = -0.136694270211973
            .cara(4).vertice(4).z = 0.3127375
            '5
            .cara(5).numero_de_vertices = 5
            ' Face 5 repeats the face 1 outline in the plane z = 0.3127375, starting from a
            ' different corner. The inner vertex is last here, while it is fourth in face 1.
            .cara(5).vertice(1).x = -0.0970001982800597
            .cara(5).vertice(1).y = -0.136694270211973
            .cara(5).vertice(1).z = 0.3127375

            .cara(5).vertice(2).x = 0.10619980171994
            .cara(5).vertice(2).y = -0.136694270211973
            .cara(5).vertice(2).z = 0.3127375

            .cara(5).vertice(3).x = 0.10619980171994
            .cara(5).vertice(3).y = 0.117305729788027
            .cara(5).vertice(3).z = 0.3127375

            .cara(5).vertice(4).x = -0.0970001982800597
            .cara(5).vertice(4).y = 0.117305729788027
            .cara(5).vertice(4).z = 0.3127375

            ' This is the same recess apex as face 1 vertex 4, now placed at the other end of the
            ' main body.
            .cara(5).vertice(5).x = 0.00518935552437337
            .cara(5).vertice(5).y = -0.00418030888823734
            .cara(5).vertice(5).z = 0.3127375
            '6
            .cara(6).numero_de_vertices = 4
            ' Face 6 is the upper wall of the V. It runs from the top-left edge (-0.097, 0.1173)
            ' down to the apex along the whole 0.7112 length.
            .cara(6).vertice(1).x = -0.0970001982800597
            .cara(6).vertice(1).y = 0.117305729788027
            .cara(6).vertice(1).z = 0.3127375

            .cara(6).vertice(2).x = 0.00518935552437337
            .cara(6).vertice(2).y = -0.00418030888823734
            .cara(6).vertice(2).z = 0.3127375

            .cara(6).vertice(3).x = 0.00518935552437337
            .cara(6).vertice(3).y = -0.00418030888823734
            .cara(6).vertice(3).z = -0.3984625

            .cara(6).vertice(4).x = -0.0970001982800597
            .cara(6).vertice(4).y = 0.117305729788027
            .cara(6).vertice(4).z = -0.3984625
            '7
            .cara(7).numero_de_vertices = 4
            ' Face 7 is the lower wall of the V. It runs from the apex out to the bottom-left edge
            ' (-0.097, -0.1367).
            .cara(7).vertice(1).x = 0.00518935552437337
            .cara(7).vertice(1).y = -0.00418030888823734
            .cara(7).vertice(1).z = 0.3127375

            .cara(7).vertice(2).x = -0.0970001982800597
            .cara(7).vertice(2).y = -0.136694270211973
            .cara(7).vertice(2).z = 0.3127375

            .cara(7).vertice(3).x = -0.0970001982800597
            .cara(7).vertice(3).y = -0.136694270211973
            .cara(7).vertice(3).z = -0.3984625

            .cara(7).vertice(4).x = 0.00518935552437337
            .cara(7).vertice(4).y = -0.00418030888823734
            .cara(7).vertice(4).z = -0.3984625
            '8
            .cara(8).numero_de_vertices = 3
            ' The three corners of this triangle are exactly the corners that face 1 leaves out.
            ' Together, faces 1 and 8 tile the full 0.2032 by 0.254 rectangle at z = -0.3984625.
            .cara(8).vertice(1).x = -0.0970001982800597
            .cara(8).vertice(1).y = -0.136694270211973
            .cara(8).vertice(1).z = -0.3984625

            .cara(8).vertice(2).x = -0.0970001982800597
            .cara(8).vertice(2).y = 0.117305729788027
            .cara(8).vertice(2).z = -0.3984625

            .cara(8).vertice(3).x = 0.00518935552437337
            .cara(8).vertice(3).y = -0.00418030888823734
            .cara(8).vertice(3).z = -0.3984625
            '9 Tapon
            .cara(9).numero_de_vertices = 4
            ' Faces 9 to 13 extend the box from z = -0.3984625 to -0.8122285, and faces 14 to 19
            ' from 0.3127375 to 0.7265035. Each extension is 0.413766 long, for a total length of
            ' 1.538732.
            .cara(9).vertice(1).x = 0.10619980171994
            ' Face 9 caps the end at z = -0.8122285. Vertices that differ only in the last digits,
            ' such as 0.117305729788028 against ...027, still denote the same edges.
            .cara(9).vertice(1).y = 0.117305729788028
            .cara(9).vertice(1).z = -0.8122285

            .cara(9).vertice(2).x = -0.0970001982800597
            .cara(9).vertice(2).y = 0.117305729788028
            .cara(9).vertice(2).z = -0.8122285

            .cara(9).vertice(3).x = -0.0970001982800597
            .cara(9).vertice(3).y = -0.136694270211973
            .cara(9).vertice(3).z = -0.812228499999999

            .cara(9).vertice(4).x = 0.10619980171994
            .cara(9).vertice(4).y = -0.136694270211973
            .cara(9).vertice(4).z = -0.812228499999999
            '10 Exterior Tapon
            .cara(10).numero_de_vertices = 4
            ' Faces 10 to 13 are the four sides of the -z extension. Unlike the main body, the
            ' extension has a flat face at x = -0.097 (face 13), so it is a plain box.
            .cara(10).vertice(1).x = 0.10619980171994
            .cara(10).vertice(1).y = 0.117305729788027
            .cara(10).vertice(1).z = -0.3984625

            .cara(10).vertice(2).x = -0.0970001982800597
            .cara(10).vertice(2).y = 0.117305729788027
            .cara(10).vertice(2).z = -0.3984625

            .cara(10).vertice(3).x = -0.0970001982800597
            .cara(10).vertice(3).y = 0.117305729788028
            .cara(10).vertice(3).z = -0.8122285

            .cara(10).vertice(4).x = 0.10619980171994
            .cara(10).vertice(4).y = 0.117305729788028
            .cara(10).vertice(4).z = -0.8122285
            '11
            .cara(11).numero_de_vertices = 4
            ' Face 11 continues the x = 0.1062 side of face 2 out to the cap.
            .cara(11).vertice(1).x = 0.10619980171994
            .cara(11).vertice(1).y = -0.136694270211973
            .cara(11).vertice(1).z = -0.3984625

            .cara(11).vertice(2).x = 0.10619980171994
            .cara(11).vertice(2).y = 0.117305729788027
            .cara(11).vertice(2).z = -0.3984625

            .cara(11).vertice(3).x = 0.10619980171994
            .cara(11).vertice(3).y = 0.117305729788028
            .cara(11).vertice(3).z = -0.8122285

            .cara(11).vertice(4).x = 0.10619980171994
            .cara(11).vertice(4).y = -0.136694270211973
            .cara(11).vertice(4).z = -0.812228499999999
            '12
            .cara(12).numero_de_vertices = 4
            ' Face 12 continues the bottom at y = -0.1367 out to the cap.
            .cara(12).vertice(1).x = -0.0970001982800597
            .cara(12).vertice(1).y = -0.136694270211973
            .cara(12).vertice(1).z = -0.3984625

            .cara(12).vertice(2).x = 0.10619980171994
            .cara(12).vertice(2).y = -0.136694270211973
            .cara(12).vertice(2).z = -0.3984625

            .cara(12).vertice(3).x = 0.10619980171994
            .cara(12).vertice(3).y = -0.136694270211973
            .cara(12).vertice(3).z = -0.812228499999999

            .cara(12).vertice(4).x = -0.0970001982800597
            .cara(12).vertice(4).y = -0.136694270211973
            .cara(12).vertice(4).z = -0.812228499999999
            '13
            .cara(13).numero_de_vertices = 4
            ' Face 13 is the x = -0.097 side of the -z extension. It covers the same y span as the
            ' open side of the V, but outside the main body.
            .cara(13).vertice(1).x = -0.0970001982800597
            .cara(13).vertice(1).y = 0.117305729788027
            .cara(13).vertice(1).z = -0.3984625

            .cara(13).vertice(2).x = -0.0970001982800597
            .cara(13).vertice(2).y = -0.136694270211973
            .cara(13).vertice(2).z = -0.3984625

            .cara(13).vertice(3).x = -0.0970001982800597
            .cara(13).vertice(3).y = -0.136694270211973
            .cara(13).vertice(3).z = -0.812228499999999

            .cara(13).vertice(4).x = -0.0970001982800597
            .cara(13).vertice(4).y = 0.117305729788028
            .cara(13).vertice(4).z = -0.8122285
            '14
            .cara(14).numero_de_vertices = 4
            ' Faces 14, 16, 17 and 19 are the top, bottom, x = -0.097 side and x = 0.1062 side of
            ' the +z extension, and face 15 is its cap.
            .cara(14).vertice(1).x = -0.0970001982800597
            .cara(14).vertice(1).y = 0.117305729788027
            .cara(14).vertice(1).z = 0.3127375

            .cara(14).vertice(2).x = 0.10619980171994
            .cara(14).vertice(2).y = 0.117305729788027
            .cara(14).vertice(2).z = 0.3127375

            .cara(14).vertice(3).x = 0.10619980171994
            .cara(14).vertice(3).y = 0.117305729788027
            .cara(14).vertice(3).z = 0.7265035

            .cara(14).vertice(4).x = -0.0970001982800597
            .cara(14).vertice(4).y = 0.117305729788027
            .cara(14).vertice(4).z = 0.7265035
            '15
            .cara(15).numero_de_vertices = 4
            ' Face 15 caps the +z end at z = 0.7265035, which is 0.413766 past the end plane of
            ' the main body.
            .cara(15).vertice(1).x = 0.10619980171994
            .cara(15).vertice(1).y = -0.136694270211973
            .cara(15).vertice(1).z = 0.7265035

            .cara(15).vertice(2).x = -0.0970001982800597
            .cara(15).vertice(2).y = -0.136694270211973
            .cara(15).vertice(2).z = 0.7265035

            .cara(15).vertice(3).x = -0.0970001982800597
            .cara(15).vertice(3).y = 0.117305729788027
            .cara(15).vertice(3).z = 0.7265035

            .cara(15).vertice(4).x = 0.10619980171994
            .cara(15).vertice(4).y = 0.117305729788027
            .cara(15).vertice(4).z = 0.7265035
            '16
            .cara(16).numero_de_vertices = 4
            ' Face 16 continues the bottom at y = -0.1367 out to the +z cap.
            .cara(16).vertice(1).x = 0.10619980171994
            .cara(16).vertice(1).y = -0.136694270211973
            .cara(16).vertice(1).z = 0.3127375

            .cara(16).vertice(2).x = -0.0970001982800597
            .cara(16).vertice(2).y = -0.136694270211973
            .cara(16).vertice(2).z = 0.3127375

            .cara(16).vertice(3).x = -0.0970001982800597
            .cara(16).vertice(3).y = -0.136694270211973
            .cara(16).vertice(3).z = 0.7265035

            .cara(16).vertice(4).x = 0.10619980171994
            .cara(16).vertice(4).y = -0.136694270211973
            .cara(16).vertice(4).z = 0.7265035
            '17
            .cara(17).numero_de_vertices = 4
            ' Face 17 is the flat x = -0.097 side of the +z extension, matching face 13 at the
            ' other end.
            .cara(17).vertice(1).x = -0.0970001982800597
            .cara(17).vertice(1).y = -0.136694270211973
            .cara(17).vertice(1).z = 0.3127375

            .cara(17).vertice(2).x = -0.0970001982800597
            .cara(17).vertice(2).y = 0.117305729788027
            .cara(17).vertice(2).z = 0.3127375

            .cara(17).vertice(3).x = -0.0970001982800597
            .cara(17).vertice(3).y = 0.117305729788027
            .cara(17).vertice(3).z = 0.7265035

            .cara(17).vertice(4).x = -0.0970001982800597
            .cara(17).vertice(4).y = -0.136694270211973
            .cara(17).vertice(4).z = 0.7265035
            '18
            .cara(18).numero_de_vertices = 3
            ' Face 18 is the triangle that face 5 leaves out in the plane z = 0.3127375, in the
            ' same way that face 8 completes face 1.
            .cara(18).vertice(1).x = -0.0970001982800597
            .cara(18).vertice(1).y = 0.117305729788027
            .cara(18).vertice(1).z = 0.3127375

            .cara(18).vertice(2).x = -0.0970001982800597
            .cara(18).vertice(2).y = -0.136694270211973
            .cara(18).vertice(2).z = 0.3127375

            .cara(18).vertice(3).x = 0.00518935552437337
            .cara(18).vertice(3).y = -0.00418030888823734
            .cara(18).vertice(3).z = 0.3127375
            '19
            .cara(19).numero_de_vertices = 4
            ' Face 19 continues the x = 0.1062 side of face 2 out to the +z cap.
            .cara(19).vertice(1).x = 0.10619980171994
            .cara(19).vertice(1).y = 0.117305729788027
            .cara(19).vertice(1).z = 0.3127375

            .cara(19).vertice(2).x = 0.10619980171994
            .cara(19).vertice(2).y = -0.136694270211973
            .cara(19).vertice(2).z = 0.3127375

            .cara(19).vertice(3).x = 0.10619980171994
            .cara(19).vertice(3).y = -0.136694270211973
            .cara(19).vertice(3).z = 0.7265035

            .cara(19).vertice(4).x = 0.10619980171994
            .cara(19).vertice(4).y = 0.117305729788027
            .cara(19).vertice(4).z = 0.7265035
            'SIMETRIZAR
            For j As Integer = 1 To .numero_de_caras Step 1
                ' The inner bound comes from each face's own numero_de_vertices, so the triangles,
                ' quadrilaterals and pentagons are all covered. Vertex slots beyond that count are
                ' not touched.
                For k As Integer = 1 To .cara(j).numero_de_vertices
                    ' A reflection reverses the turning direction of every face's vertex list.
                    ' Running this loop a second time would restore the original x values.
                    .cara(j).vertice(k).x = .cara(j).vertice(k).x * -1
                Next
            Next
        End With

    End Sub

    ''' <summary>
    ''' Adds OS80 in the next free slot. Unlike SBH20LF, it records its slot in
    ''' numeroDeListaEnDirect and places the radiating vertex. Its faces describe one profile that
    ''' is moved and mirrored at the end.
    ''' </summary>
    Private Shared Sub os80()

        ' Slots are assigned in the same way as in sbh20lf: increment first, then use.
        ' speakerModel must already be large enough for the new index.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        Dim s As Integer
        s = numero_de_modelos_speaker
        ' The new Model replaces whatever was in slot s. The weight, power, list number and max
        ' SPL lines below all read it back through speakerModel(s).
        speakerModel(s) = New Model("OS80")
        ' 51.0 is multiplied by Constantes.factorLibrasKg before being stored.
        speakerModel(s).setPesoKg(Constantes.factorLibrasKg * 51.0)
        speakerModel(s).setPowerRating(400.0)
        ' The slot index itself is stored on the model, so the model can be found again at the
        ' position it was loaded into.
        speakerModel(s).numeroDeListaEnDirect = s
        ' The max SPL of 138.0 survives the load below, because the V1 reader writes only the
        ' reductions and the pattern.
        speakerModel(s).setMaxSpl(138.0)
        ' The V1 reader called next fills reduccion_frecuencia(1..31) and the whole patron of slot
        ' s from this text, reading any missing value as 0.
        Dim sr_dir As New StringReader(My.Resources.os80)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr_dir, s)
        ' The reader does not close the TextReader, so this sub closes it after the load.
        sr_dir.Close()

        ' The geometry is written straight through speakerModel(s).forma, with no local copy as in
        ' sbh20lf.
        With speakerModel(s).forma
            ' This point stays at the origin. The loop at the end of this sub moves only face
            ' vertices, so it does not follow the 0.3302 and 0.05 shifts.
            .vertice_radiante.y = 0.0
            ' All three coordinates of the radiating vertex are set explicitly. The order of the
            ' y, x and z assignments makes no difference.
            .vertice_radiante.x = 0.0
            .vertice_radiante.z = 0.0

            ' Must equal the highest face index filled below, since the move-and-mirror loop walks
            ' faces 1 to numero_de_caras.
            .numero_de_caras = 10

            '1
            .cara(1).numero_de_vertices = 4
            ' Before the final shift, y runs from 0 to 0.6604 and x from about 0.0335 to 0.3683.
            ' The 9.02e-17 values in y are effectively zero. After the shift, face 4 sits at x =
            ' -0.3183 and face 9 at about x = 0.0165.
            .cara(1).vertice(1).x = 0.0669702240317768
            ' Face 1 is the bottom strip at y = 0, between x = 0.0335 and 0.067. It runs the full
            ' z span from -0.369 to 0.450, which is 0.81915.
            .cara(1).vertice(1).y = 0.0
            .cara(1).vertice(1).z = -0.368993321021364

            ' The tiny y value here is paired with x = 0.0334851120158883. Faces 8, 9 and 10 reuse
            ' exactly these digits for the same corner.
            .cara(1).vertice(2).x = 0.0334851120158883
            .cara(1).vertice(2).y = 0.0000000000000000902389274415327
            .cara(1).vertice(2).z = -0.368993321021364

            .cara(1).vertice(3).x = 0.0334851120158883
            .cara(1).vertice(3).y = 0.0000000000000000902389274415327
            .cara(1).vertice(3).z = 0.450156678978637

            .cara(1).vertice(4).x = 0.0669702240317768
            .cara(1).vertice(4).y = 0.0
            .cara(1).vertice(4).z = 0.450156678978637
            '2
            .cara(2).numero_de_vertices = 4
            ' Face 2 is the same strip as face 1 but at the top, y = 0.6604.
            .cara(2).vertice(1).x = 0.0334851120158885
            .cara(2).vertice(1).y = 0.6604
            .cara(2).vertice(1).z = 0.450156678978637

            .cara(2).vertice(2).x = 0.0334851120158885
            .cara(2).vertice(2).y = 0.6604
            .cara(2).vertice(2).z = -0.368993321021364

            .cara(2).vertice(3).x = 0.0669702240317768
            .cara(2).vertice(3).y = 0.6604
            .cara(2).vertice(3).z = -0.368993321021364

            .cara(2).vertice(4).x = 0.0669702240317768
            .cara(2).vertice(4).y = 0.6604
            .cara(2).vertice(4).z = 0.450156678978637
            '3
            .cara(3).numero_de_vertices = 4
            ' Faces 3 and 5 slope from the full-height edges at x = 0.067 to the shorter face 4 at
            ' x = 0.3683, whose y runs from 0.178 to 0.484. Faces 6 and 7 taper z the same way,
            ' narrowing from -0.369 and 0.450 to -0.193 and 0.286.
            .cara(3).vertice(1).x = 0.3683
            ' Face 3 is the lower slope. It rises from y = 0 at x = 0.067 to y = 0.1785 at x =
            ' 0.3683, while also narrowing in z.
            .cara(3).vertice(1).y = 0.178473614710852
            .cara(3).vertice(1).z = 0.286314543882854

            .cara(3).vertice(2).x = 0.3683
            .cara(3).vertice(2).y = 0.178473614710852
            .cara(3).vertice(2).z = -0.192780821021363

            .cara(3).vertice(3).x = 0.0669702240317768
            .cara(3).vertice(3).y = 0.0
            .cara(3).vertice(3).z = -0.368993321021364

            .cara(3).vertice(4).x = 0.0669702240317768
            .cara(3).vertice(4).y = 0.0
            .cara(3).vertice(4).z = 0.450156678978637
            '4
            .cara(4).numero_de_vertices = 4
            ' Face 4 is the front panel in the plane x = 0.3683. It is 0.484434 - 0.178474 =
            ' 0.30596 high and 0.286315 + 0.192781 = 0.4791 wide in z.
            .cara(4).vertice(1).x = 0.3683
            .cara(4).vertice(1).y = 0.484434259426158
            .cara(4).vertice(1).z = 0.286314543882854

            .cara(4).vertice(2).x = 0.3683
            .cara(4).vertice(2).y = 0.484434259426158
            .cara(4).vertice(2).z = -0.192780821021363

            .cara(4).vertice(3).x = 0.3683
            .cara(4).vertice(3).y = 0.178473614710852
            .cara(4).vertice(3).z = -0.192780821021363

            .cara(4).vertice(4).x = 0.3683
            .cara(4).vertice(4).y = 0.178473614710852
            .cara(4).vertice(4).z = 0.286314543882854
            '5
            .cara(5).numero_de_vertices = 4
            ' Face 5 is the upper slope. It drops from the top edge at y = 0.6604 down to the top
            ' of face 4 at y = 0.4844.
            .cara(5).vertice(1).x = 0.0669702240317768
            .cara(5).vertice(1).y = 0.6604
            .cara(5).vertice(1).z = 0.450156678978637

            .cara(5).vertice(2).x = 0.0669702240317768
            .cara(5).vertice(2).y = 0.6604
            .cara(5).vertice(2).z = -0.368993321021364

            .cara(5).vertice(3).x = 0.3683
            .cara(5).vertice(3).y = 0.484434259426158
            .cara(5).vertice(3).z = -0.192780821021363

            .cara(5).vertice(4).x = 0.3683
            .cara(5).vertice(4).y = 0.484434259426158
            .cara(5).vertice(4).z = 0.286314543882854
            '6
            .cara(6).numero_de_vertices = 4
            ' Face 6 closes the sloping section on the -z side. It joins the full-height edge at z
            ' = -0.369 to the front panel edge at z = -0.1928.
            .cara(6).vertice(1).x = 0.0669702240317768
            .cara(6).vertice(1).y = 0.6604
            .cara(6).vertice(1).z = -0.368993321021364

            .cara(6).vertice(2).x = 0.0669702240317768
            .cara(6).vertice(2).y = 0.0
            .cara(6).vertice(2).z = -0.368993321021364

            .cara(6).vertice(3).x = 0.3683
            .cara(6).vertice(3).y = 0.178473614710852
            .cara(6).vertice(3).z = -0.192780821021363

            .cara(6).vertice(4).x = 0.3683
            .cara(6).vertice(4).y = 0.484434259426158
            .cara(6).vertice(4).z = -0.192780821021363

            '7
            .cara(7).numero_de_vertices = 4
            ' Face 7 does the same on the +z side, running from z = 0.450 to z = 0.2863.
            .cara(7).vertice(1).x = 0.0669702240317768
            .cara(7).vertice(1).y = 0.0
            .cara(7).vertice(1).z = 0.450156678978637

            .cara(7).vertice(2).x = 0.0669702240317768
            .cara(7).vertice(2).y = 0.6604
            .cara(7).vertice(2).z = 0.450156678978637

            .cara(7).vertice(3).x = 0.3683
            .cara(7).vertice(3).y = 0.484434259426158
            .cara(7).vertice(3).z = 0.286314543882854

            .cara(7).vertice(4).x = 0.3683
            .cara(7).vertice(4).y = 0.178473614710852
            .cara(7).vertice(4).z = 0.286314543882854
            '8
            .cara(8).numero_de_vertices = 4
            ' Face 8 closes the back strip between x = 0.0335 and 0.067 at z = -0.369 over the
            ' full 0.6604 height.
            .cara(8).vertice(1).x = 0.0334851120158885
            .cara(8).vertice(1).y = 0.6604
            .cara(8).vertice(1).z = -0.368993321021364

            .cara(8).vertice(2).x = 0.0334851120158883
            .cara(8).vertice(2).y = 0.0000000000000000902389274415327
            .cara(8).vertice(2).z = -0.368993321021364

            .cara(8).vertice(3).x = 0.0669702240317768
            .cara(8).vertice(3).y = 0.0
            .cara(8).vertice(3).z = -0.368993321021364

            .cara(8).vertice(4).x = 0.0669702240317768
            .cara(8).vertice(4).y = 0.6604
            .cara(8).vertice(4).z = -0.368993321021364
            '9
            .cara(9).numero_de_vertices = 4
            ' Face 9 is the rear wall in the plane x = 0.0335, covering the full height and the
            ' full z span.
            .cara(9).vertice(1).x = 0.0334851120158885
            .cara(9).vertice(1).y = 0.6604
            .cara(9).vertice(1).z = 0.450156678978637

            .cara(9).vertice(2).x = 0.0334851120158883
            .cara(9).vertice(2).y = 0.0000000000000000902389274415327
            .cara(9).vertice(2).z = 0.450156678978637

            .cara(9).vertice(3).x = 0.0334851120158883
            .cara(9).vertice(3).y = 0.0000000000000000902389274415327
            .cara(9).vertice(3).z = -0.368993321021364

            .cara(9).vertice(4).x = 0.0334851120158885
            .cara(9).vertice(4).y = 0.6604
            .cara(9).vertice(4).z = -0.368993321021364
            '10
            .cara(10).numero_de_vertices = 4
            ' Face 10 closes the back strip at z = 0.450, matching face 8 at the other end.
            .cara(10).vertice(1).x = 0.0334851120158883
            .cara(10).vertice(1).y = 0.0000000000000000902389274415327
            .cara(10).vertice(1).z = 0.450156678978637

            .cara(10).vertice(2).x = 0.0334851120158885
            .cara(10).vertice(2).y = 0.6604
            .cara(10).vertice(2).z = 0.450156678978637

            .cara(10).vertice(3).x = 0.0669702240317768
            .cara(10).vertice(3).y = 0.6604
            .cara(10).vertice(3).z = 0.450156678978637

            .cara(10).vertice(4).x = 0.0669702240317768
            .cara(10).vertice(4).y = 0.0
            .cara(10).vertice(4).z = 0.450156678978637
            'SIMETRIZAR
            Dim j As Integer
            ' Each vertex is first lowered by 0.3302, half of the 0.6604 height, so y runs from
            ' -0.3302 to 0.3302. Then x is negated and shifted by 0.05, in that order. For
            ' example, the corner (0.3683, 0.178474) becomes (-0.3183, -0.151726). Swapping the
            ' two x steps would give -x - 0.05 instead of -x + 0.05.
            For j = 1 To .numero_de_caras
                ' k is declared inside the face loop, and the For statement resets it for every
                ' face.
                Dim k As Integer
                ' Each vertex is moved once. Vertices that several faces share are stored
                ' separately in each face, so every face receives the same shift.
                For k = 1 To .cara(j).numero_de_vertices
                    'Mover
                    .cara(j).vertice(k).y = .cara(j).vertice(k).y - 0.3302
                    'Simetrizar
                    .cara(j).vertice(k).x = .cara(j).vertice(k).x * -1
                    ' For example, face 1 vertex 1 at (0.06697, 0) ends at (-0.06697 + 0.05,
                    ' -0.3302) = (-0.01697, -0.3302). The z values keep their range of -0.369 to
                    ' 0.450.
                    .cara(j).vertice(k).x = .cara(j).vertice(k).x + 0.05
                Next
            Next
        End With

    End Sub


End Class
