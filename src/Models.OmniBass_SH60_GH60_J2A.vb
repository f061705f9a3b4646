' Builds four speaker models into the shared speakerModel array. Each routine creates a Model at a
' slot, writes the slot number into numeroDeListaEnDirect and sets some of maximum SPL, weight and
' power rating. Three of them also load data from an embedded resource text and hand-build an
' outline, while sh60 only places a radiating vertex. omni_bass writes to the index it is given
' and leaves numero_de_modelos_speaker alone. sh60, gh60 and j2a first increment that counter and
' use the new value as their slot, so after each of them the counter names the slot just filled.
' Outlines are numbered faces (cara) of numbered vertices in forma, indexed from 1.
Option Explicit On
Imports System.IO
Partial Public Class Models


    ''' <summary>
    ''' Fills slot i with a model that has a fixed maximum SPL and a hand-built outline but loads
    ''' nothing from a resource. The counter numero_de_modelos_speaker is not touched, so the caller
    ''' must choose an i that a later sh60, gh60 or j2a call will not also take, or this model is
    ''' replaced. The outline is a closed box spanning x from -0.5 to 0, y from -0.25 to 0.25 and z
    ''' from -0.3 to 0.3, that is 0.5 deep, 0.5 high and 0.6 wide.
    ''' </summary>
    Private Shared Sub omni_bass(ByVal i As Integer)

        speakerModel(i) = New Model("Omnibass")
        ' Set right after construction so the model records the same index it is stored under;
        ' every routine here keeps the two equal.
        speakerModel(i).numeroDeListaEnDirect = i

        speakerModel(i).setMaxSpl(130)
        With speakerModel(i)

            With .forma
                ' Faces 1 to 13 are filled below: four triangles for the x = 0 front, two strips
                ' on each of the four side walls split at x = -0.1, and one rear panel.
                .numero_de_caras = 13

                ' Faces 1 to 4 tile the x = 0 rectangle as triangles that all meet at the origin:
                ' face 1 takes the y = 0.25 edge, face 2 the z = 0.3 edge, face 3 the z = -0.3
                ' edge and face 4 the y = -0.25 edge. Each face sets numero_de_vertices before its
                ' vertices, so only vertice(1) up to that count are filled.
                .cara(1).numero_de_vertices = 3
                .cara(1).vertice(1).x = 0
                .cara(1).vertice(1).y = 0.25
                .cara(1).vertice(1).z = 0.3F
                .cara(1).vertice(2).x = 0
                .cara(1).vertice(2).y = 0
                .cara(1).vertice(2).z = 0
                .cara(1).vertice(3).x = 0
                .cara(1).vertice(3).y = 0.25
                .cara(1).vertice(3).z = -0.3F

                .cara(2).numero_de_vertices = 3
                .cara(2).vertice(1).x = 0
                .cara(2).vertice(1).y = 0
                .cara(2).vertice(1).z = 0
                .cara(2).vertice(2).x = 0
                .cara(2).vertice(2).y = 0.25
                .cara(2).vertice(2).z = 0.3F
                .cara(2).vertice(3).x = 0
                .cara(2).vertice(3).y = -0.25
                .cara(2).vertice(3).z = 0.3F

                .cara(3).numero_de_vertices = 3
                .cara(3).vertice(1).x = 0
                .cara(3).vertice(1).y = 0
                .cara(3).vertice(1).z = 0
                .cara(3).vertice(2).x = 0
                .cara(3).vertice(2).y = -0.25
                .cara(3).vertice(2).z = -0.3F
                .cara(3).vertice(3).x = 0
                .cara(3).vertice(3).y = 0.25
                .cara(3).vertice(3).z = -0.3F

                .cara(4).numero_de_vertices = 3
                .cara(4).vertice(1).x = 0
                .cara(4).vertice(1).y = -0.25
                .cara(4).vertice(1).z = -0.3F
                .cara(4).vertice(2).x = 0
                .cara(4).vertice(2).y = 0
                .cara(4).vertice(2).z = 0
                .cara(4).vertice(3).x = 0
                .cara(4).vertice(3).y = -0.25
                .cara(4).vertice(3).z = 0.3F

                ' Faces 5, 6, 9 and 10 are the 0.1-deep strips next to the front, on the y = 0.25,
                ' z = 0.3, z = -0.3 and y = -0.25 walls respectively; their x = -0.1 edge is
                ' shared with the outer strips that follow.
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = -0.1F
                .cara(5).vertice(1).y = 0.25
                .cara(5).vertice(1).z = 0.3F
                .cara(5).vertice(2).x = 0
                .cara(5).vertice(2).y = 0.25
                .cara(5).vertice(2).z = 0.3F
                .cara(5).vertice(3).x = 0
                .cara(5).vertice(3).y = 0.25
                .cara(5).vertice(3).z = -0.3F
                .cara(5).vertice(4).x = -0.1F
                .cara(5).vertice(4).y = 0.25
                .cara(5).vertice(4).z = -0.3F

                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = 0
                .cara(6).vertice(1).y = 0.25
                .cara(6).vertice(1).z = 0.3F
                .cara(6).vertice(2).x = -0.1F
                .cara(6).vertice(2).y = 0.25
                .cara(6).vertice(2).z = 0.3F
                .cara(6).vertice(3).x = -0.1F
                .cara(6).vertice(3).y = -0.25
                .cara(6).vertice(3).z = 0.3F
                .cara(6).vertice(4).x = 0
                .cara(6).vertice(4).y = -0.25
                .cara(6).vertice(4).z = 0.3F

                ' Faces 7, 8, 11 and 12 continue those same four walls from x = -0.1 back to x =
                ' -0.5, so each wall is a 0.1 strip plus a 0.4 strip. A vertex moved on one strip
                ' must be moved on its neighbour too, or the walls stop meeting.
                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.5
                .cara(7).vertice(1).y = 0.25
                .cara(7).vertice(1).z = 0.3F
                .cara(7).vertice(2).x = -0.1F
                .cara(7).vertice(2).y = 0.25
                .cara(7).vertice(2).z = 0.3F
                .cara(7).vertice(3).x = -0.1F
                .cara(7).vertice(3).y = 0.25
                .cara(7).vertice(3).z = -0.3F
                .cara(7).vertice(4).x = -0.5
                .cara(7).vertice(4).y = 0.25
                .cara(7).vertice(4).z = -0.3F

                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.1F
                .cara(8).vertice(1).y = 0.25
                .cara(8).vertice(1).z = 0.3F
                .cara(8).vertice(2).x = -0.5
                .cara(8).vertice(2).y = 0.25
                .cara(8).vertice(2).z = 0.3F
                .cara(8).vertice(3).x = -0.5
                .cara(8).vertice(3).y = -0.25
                .cara(8).vertice(3).z = 0.3F
                .cara(8).vertice(4).x = -0.1F
                .cara(8).vertice(4).y = -0.25
                .cara(8).vertice(4).z = 0.3F

                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = 0
                .cara(9).vertice(1).y = -0.25
                .cara(9).vertice(1).z = -0.3F
                .cara(9).vertice(2).x = -0.1F
                .cara(9).vertice(2).y = -0.25
                .cara(9).vertice(2).z = -0.3F
                .cara(9).vertice(3).x = -0.1F
                .cara(9).vertice(3).y = 0.25
                .cara(9).vertice(3).z = -0.3F
                .cara(9).vertice(4).x = 0
                .cara(9).vertice(4).y = 0.25
                .cara(9).vertice(4).z = -0.3F

                .cara(10).numero_de_vertices = 4
                .cara(10).vertice(1).x = -0.1F
                .cara(10).vertice(1).y = -0.25
                .cara(10).vertice(1).z = -0.3F
                .cara(10).vertice(2).x = 0
                .cara(10).vertice(2).y = -0.25
                .cara(10).vertice(2).z = -0.3F
                .cara(10).vertice(3).x = 0
                .cara(10).vertice(3).y = -0.25
                .cara(10).vertice(3).z = 0.3F
                .cara(10).vertice(4).x = -0.1F
                .cara(10).vertice(4).y = -0.25
                .cara(10).vertice(4).z = 0.3F

                .cara(11).numero_de_vertices = 4
                .cara(11).vertice(1).x = -0.1F
                .cara(11).vertice(1).y = -0.25
                .cara(11).vertice(1).z = -0.3F
                .cara(11).vertice(2).x = -0.5
                .cara(11).vertice(2).y = -0.25
                .cara(11).vertice(2).z = -0.3F
                .cara(11).vertice(3).x = -0.5
                .cara(11).vertice(3).y = 0.25
                .cara(11).vertice(3).z = -0.3F
                .cara(11).vertice(4).x = -0.1F
                .cara(11).vertice(4).y = 0.25
                .cara(11).vertice(4).z = -0.3F

                .cara(12).numero_de_vertices = 4
                .cara(12).vertice(1).x = -0.5
                .cara(12).vertice(1).y = -0.25
                .cara(12).vertice(1).z = -0.3F
                .cara(12).vertice(2).x = -0.1F
                .cara(12).vertice(2).y = -0.25
                .cara(12).vertice(2).z = -0.3F
                .cara(12).vertice(3).x = -0.1F
                .cara(12).vertice(3).y = -0.25
                .cara(12).vertice(3).z = 0.3F
                .cara(12).vertice(4).x = -0.5
                .cara(12).vertice(4).y = -0.25
                .cara(12).vertice(4).z = 0.3F

                ' Rear panel at x = -0.5 closing the box; its four corners are the back ends of
                ' the outer strips.
                .cara(13).numero_de_vertices = 4
                .cara(13).vertice(1).x = -0.5
                .cara(13).vertice(1).y = 0.25
                .cara(13).vertice(1).z = -0.3F
                .cara(13).vertice(2).x = -0.5
                .cara(13).vertice(2).y = -0.25
                .cara(13).vertice(2).z = -0.3F
                .cara(13).vertice(3).x = -0.5
                .cara(13).vertice(3).y = -0.25
                .cara(13).vertice(3).z = 0.3F
                .cara(13).vertice(4).x = -0.5
                .cara(13).vertice(4).y = 0.25
                .cara(13).vertice(4).z = 0.3F


            End With
        End With
    End Sub
    ''' <summary>
    ''' Appends an SH60 model at the next free slot, loads its data from the sh60 resource text,
    ''' then makes slice 72 of patron along its third index a copy of slice 0 and places the
    ''' radiating vertex. No faces are defined in this routine.
    ''' </summary>
    Private Shared Sub sh60()
        ' Pre-increment: with the counter at 4 on entry, the model goes into slot 5 and the
        ' counter is left at 5.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        Dim i As Integer = numero_de_modelos_speaker

        speakerModel(i) = New Model("SH60")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(138)
        ' The weight is 127 scaled by Constantes.factorLibrasKg before setPesoKg stores it; gh60
        ' and j2a use 199 and 600 with the same factor.
        speakerModel(i).setPesoKg(Constantes.factorLibrasKg * 127)
        speakerModel(i).setPowerRating(1000)

        ' The resource string is read from memory through a StringReader rather than from a file.
        Dim tmp As New StringReader(My.Resources.sh60)

        ' Runs before the patron copy below, so the copy sees the values present after loading
        ' rather than those left by the constructor.
        lee_txt_y_cargalo_a_modelo_caja_numero(tmp, i)
        ' Closed as soon as the loader returns, so the loader has to finish with the reader within
        ' that call.
        tmp.Close()
        With speakerModel(i)

            Dim fila, col As Integer
            ' Copies patron(fila, col, 0) into patron(fila, col, 72) for all 32 rows (0 to 31) and
            ' 37 columns (0 to 36), so both ends of the third index hold the same values; for
            ' example patron(5, 10, 72) receives patron(5, 10, 0). Rows and columns outside these
            ' ranges are not touched.
            For fila = 0 To 31
                For col = 0 To 36
                    speakerModel(i).patron(fila, col, 72) = speakerModel(i).patron(fila, col, 0)
                Next
            Next


            With .forma
                ' The radiating vertex lies on the x axis at about -0.684, with y and z at zero.
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.683640012741089
                .vertice_radiante.z = 0
            End With
        End With
    End Sub
    ''' <summary>
    ''' Appends a GH60 model at the next free slot, loads its data from the gh60 resource with the
    ''' same loader as sh60, and builds a 14-face outline around a recess whose tip is the radiating
    ''' vertex. Unlike sh60, no patron slice is copied.
    ''' </summary>
    Private Shared Sub gh60()
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        Dim i As Integer = numero_de_modelos_speaker
        speakerModel(i) = New Model("GH60")

        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(145)
        speakerModel(i).setPesoKg(Constantes.factorLibrasKg * 199)
        speakerModel(i).setPowerRating(1400)
        Dim tmp As New StringReader(My.Resources.gh60)

        lee_txt_y_cargalo_a_modelo_caja_numero(tmp, i)
        tmp.Close()
        With speakerModel(i)

            With .forma
                ' The radiating vertex (-0.419999986886978, 0, 0) is the same point as the shared
                ' tip of faces 6, 7, 8, 10, 11 and 12, so the radiating point sits at the apex of
                ' that fan; change both together.
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.419999986886978
                .vertice_radiante.z = 0


                ' In the faces below, x values near 1.3E-08 lie on the front plane at x of about
                ' 0. The y values written as 0.35 + 0.03 or -(0.35 + 0.03) evaluate to ±0.38,
                ' equal to the plain 0.38 literals, so those vertices coincide with neighbouring
                ' faces.
                .numero_de_caras = 14

                ' Face 1 is the narrow rear panel at x of about -0.61, 0.17 wide in y (±0.085) and
                ' running in z from -0.67 to 0.55.
                .cara(1).numero_de_vertices = 4
                .cara(1).vertice(1).x = -0.609999986886978
                .cara(1).vertice(1).y = -0.085
                .cara(1).vertice(1).z = 0.55
                .cara(1).vertice(2).x = -0.609999986886978
                .cara(1).vertice(2).y = 0.085
                .cara(1).vertice(2).z = 0.55
                .cara(1).vertice(3).x = -0.609999986886978
                .cara(1).vertice(3).y = 0.085
                .cara(1).vertice(3).z = -0.67
                .cara(1).vertice(4).x = -0.609999986886978
                .cara(1).vertice(4).y = -0.085
                .cara(1).vertice(4).z = -0.67

                ' Face 2 is the hexagonal cap in the z = 0.55 plane: it widens from ±0.085 at the
                ' rear to ±0.38 at x of about -0.11 and stays at ±0.38 out to the front plane.
                .cara(2).numero_de_vertices = 6
                .cara(2).vertice(1).x = -0.609999986886978
                .cara(2).vertice(1).y = 0.085
                .cara(2).vertice(1).z = 0.55
                .cara(2).vertice(2).x = -0.609999986886978
                .cara(2).vertice(2).y = -0.085
                .cara(2).vertice(2).z = 0.55
                .cara(2).vertice(3).x = -0.109999986886978
                .cara(2).vertice(3).y = -0.38
                .cara(2).vertice(3).z = 0.55
                .cara(2).vertice(4).x = 1.31130218350428E-08
                .cara(2).vertice(4).y = -0.38
                .cara(2).vertice(4).z = 0.55
                .cara(2).vertice(5).x = 1.31130218350428E-08
                .cara(2).vertice(5).y = 0.38
                .cara(2).vertice(5).z = 0.55
                .cara(2).vertice(6).x = -0.109999986886978
                .cara(2).vertice(6).y = 0.38
                .cara(2).vertice(6).z = 0.55

                ' Face 3 is the flat side at y = 0.38, bounded by the front edge from z = 0.55
                ' down to 0.05, a sloped edge back to (-0.11, 0.38, -0.23) and a top edge at z =
                ' 0.55; face 9 mirrors it at y = -0.38.
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = 1.31130218350428E-08
                .cara(3).vertice(1).y = 0.35 + 0.03
                .cara(3).vertice(1).z = 0.55
                .cara(3).vertice(2).x = 1.31130218350428E-08
                .cara(3).vertice(2).y = 0.38
                .cara(3).vertice(2).z = 0.05
                .cara(3).vertice(3).x = -0.109999986886978
                .cara(3).vertice(3).y = 0.35 + 0.03
                .cara(3).vertice(3).z = -0.23
                .cara(3).vertice(4).x = -0.109999986886978
                .cara(3).vertice(4).y = 0.38
                .cara(3).vertice(4).z = 0.55

                ' Face 4 is the flat front, 0.76 wide in y and covering z from 0.05 to 0.55; below
                ' z = 0.05 the front gives way to the triangular recess.
                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = 1.31130218350428E-08
                .cara(4).vertice(1).y = 0.38
                .cara(4).vertice(1).z = 0.05
                .cara(4).vertice(2).x = 1.31130218350428E-08
                .cara(4).vertice(2).y = 0.35 + 0.03
                .cara(4).vertice(2).z = 0.55
                .cara(4).vertice(3).x = 1.31130218350428E-08
                .cara(4).vertice(3).y = -0.35 - 0.03
                .cara(4).vertice(3).z = 0.55
                .cara(4).vertice(4).x = 1.31130218350428E-08
                .cara(4).vertice(4).y = -(0.35 + 0.03)
                .cara(4).vertice(4).z = 0.05

                ' Face 5 is the slanted pentagon joining the rear panel edge at y = 0.085 to the y
                ' = 0.38 side, narrowing to (-0.25, 0.2974, -0.67) at the z = -0.67 end; face 14
                ' is its mirror on the negative y side.
                .cara(5).numero_de_vertices = 5
                .cara(5).vertice(1).x = -0.609999986886978
                .cara(5).vertice(1).y = 0.085
                .cara(5).vertice(1).z = 0.55
                .cara(5).vertice(2).x = -0.109999986886978
                .cara(5).vertice(2).y = 0.35 + 0.03
                .cara(5).vertice(2).z = 0.55
                .cara(5).vertice(3).x = -0.109999986886978
                .cara(5).vertice(3).y = 0.38
                .cara(5).vertice(3).z = -0.23
                .cara(5).vertice(4).x = -0.249999986886978
                .cara(5).vertice(4).y = 0.2974
                .cara(5).vertice(4).z = -0.67
                .cara(5).vertice(5).x = -0.609999986886978
                .cara(5).vertice(5).y = 0.085
                .cara(5).vertice(5).z = -0.67


                ' Faces 6, 7, 8, 10, 11 and 12 are triangles sharing the vertex (-0.42, 0, 0).
                ' Taken in the order 12, 10, 6, 7, 8, 11, each shares an edge with the next, and
                ' 11 closes back on 12. Together they form a closed fan from the lower edge of the
                ' front face and the side edges down to the z = -0.67 end.
                .cara(6).numero_de_vertices = 3
                .cara(6).vertice(1).x = -0.109999986886978
                .cara(6).vertice(1).y = 0.38
                .cara(6).vertice(1).z = -0.23
                .cara(6).vertice(2).x = -0.419999986886978
                .cara(6).vertice(2).y = 0
                .cara(6).vertice(2).z = 0
                .cara(6).vertice(3).x = -0.249999986886978
                .cara(6).vertice(3).y = 0.2974
                .cara(6).vertice(3).z = -0.67


                .cara(7).numero_de_vertices = 3
                .cara(7).vertice(1).x = -0.419999986886978
                .cara(7).vertice(1).y = 0
                .cara(7).vertice(1).z = 0
                .cara(7).vertice(2).x = -0.249999986886978
                .cara(7).vertice(2).y = -0.2974
                .cara(7).vertice(2).z = -0.67
                .cara(7).vertice(3).x = -0.249999986886978
                .cara(7).vertice(3).y = 0.2974
                .cara(7).vertice(3).z = -0.67

                .cara(8).numero_de_vertices = 3
                .cara(8).vertice(1).x = -0.249999986886978
                .cara(8).vertice(1).y = -0.2974
                .cara(8).vertice(1).z = -0.67
                .cara(8).vertice(2).x = -0.419999986886978
                .cara(8).vertice(2).y = 0
                .cara(8).vertice(2).z = 0
                .cara(8).vertice(3).x = -0.109999986886978
                .cara(8).vertice(3).y = -0.38
                .cara(8).vertice(3).z = -0.23

                ' Face 9 mirrors face 3 on the y = -0.38 side, with its vertices listed in a
                ' different order.
                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = -0.109999986886978
                .cara(9).vertice(1).y = -0.38
                .cara(9).vertice(1).z = -0.23
                .cara(9).vertice(2).x = 1.31130218350428E-08
                .cara(9).vertice(2).y = -(0.35 + 0.03)
                .cara(9).vertice(2).z = 0.05
                .cara(9).vertice(3).x = 1.31130218350428E-08
                .cara(9).vertice(3).y = -0.38
                .cara(9).vertice(3).z = 0.55
                .cara(9).vertice(4).x = -0.109999986886978
                .cara(9).vertice(4).y = -0.38
                .cara(9).vertice(4).z = 0.55

                .cara(10).numero_de_vertices = 3
                .cara(10).vertice(1).x = 1.31130218350428E-08
                .cara(10).vertice(1).y = 0.38
                .cara(10).vertice(1).z = 0.05
                .cara(10).vertice(2).x = -0.419999986886978
                .cara(10).vertice(2).y = 0
                .cara(10).vertice(2).z = 0
                .cara(10).vertice(3).x = -0.109999986886978
                .cara(10).vertice(3).y = 0.35 + 0.03
                .cara(10).vertice(3).z = -0.23

                .cara(11).numero_de_vertices = 3
                .cara(11).vertice(1).x = -0.419999986886978
                .cara(11).vertice(1).y = 0
                .cara(11).vertice(1).z = 0
                .cara(11).vertice(2).x = 1.31130218350428E-08
                .cara(11).vertice(2).y = -0.38
                .cara(11).vertice(2).z = 0.05
                .cara(11).vertice(3).x = -0.109999986886978
                .cara(11).vertice(3).y = -0.38
                .cara(11).vertice(3).z = -0.23

                .cara(12).numero_de_vertices = 3
                .cara(12).vertice(1).x = 1.31130218350428E-08
                .cara(12).vertice(1).y = -0.38
                .cara(12).vertice(1).z = 0.05
                .cara(12).vertice(2).x = -0.419999986886978
                .cara(12).vertice(2).y = 0
                .cara(12).vertice(2).z = 0
                .cara(12).vertice(3).x = 1.31130218350428E-08
                .cara(12).vertice(3).y = 0.38
                .cara(12).vertice(3).z = 0.05


                ' Face 13 is the end cap in the z = -0.67 plane, running from ±0.085 at x of about
                ' -0.61 to ±0.2974 at x of about -0.25; the edge between its two x of about -0.25
                ' corners is also the outer edge of fan face 7.
                .cara(13).numero_de_vertices = 4
                .cara(13).vertice(1).x = -0.249999986886978
                .cara(13).vertice(1).y = -0.2974
                .cara(13).vertice(1).z = -0.67
                .cara(13).vertice(2).x = -0.609999986886978
                .cara(13).vertice(2).y = -0.085
                .cara(13).vertice(2).z = -0.67
                .cara(13).vertice(3).x = -0.609999986886978
                .cara(13).vertice(3).y = 0.085
                .cara(13).vertice(3).z = -0.67
                .cara(13).vertice(4).x = -0.249999986886978
                .cara(13).vertice(4).y = 0.2974
                .cara(13).vertice(4).z = -0.67

                ' Face 14 mirrors face 5 on the negative y side, so the outline is symmetric in y
                ' apart from vertex order.
                .cara(14).numero_de_vertices = 5
                .cara(14).vertice(1).x = -0.609999986886978
                .cara(14).vertice(1).y = -0.085
                .cara(14).vertice(1).z = -0.67
                .cara(14).vertice(2).x = -0.249999986886978
                .cara(14).vertice(2).y = -0.2974
                .cara(14).vertice(2).z = -0.67
                .cara(14).vertice(3).x = -0.109999986886978
                .cara(14).vertice(3).y = -0.38
                .cara(14).vertice(3).z = -0.23
                .cara(14).vertice(4).x = -0.109999986886978
                .cara(14).vertice(4).y = -0.38
                .cara(14).vertice(4).z = 0.55
                .cara(14).vertice(5).x = -0.609999986886978
                .cara(14).vertice(5).y = -0.085
                .cara(14).vertice(5).z = 0.55

            End With

        End With
    End Sub
    
    ''' <summary>
    ''' Appends a J2a model at the next free slot and builds an 8-face prism outline; no radiating
    ''' vertex is set. Its data comes through lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL, a
    ''' different loader from the one sh60 and gh60 use, so the J2a resource text must be in the
    ''' form that routine reads.
    ''' </summary>
    Private Shared Sub j2a()
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        Dim i As Integer = numero_de_modelos_speaker
        speakerModel(i) = New Model("J2a")
        speakerModel(i).setPesoKg(Constantes.factorLibrasKg * 600)
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i
        Dim tmp As New StringReader(My.Resources.J2a)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(tmp, i)
        tmp.Close()
        With speakerModel(i)

            With .forma
                ' The eight faces describe a prism whose cross-section in x and y has corners
                ' (0.48, ±0.57), (0.19, ±0.57) and (-0.23, ±0.165), extended along z from -0.765
                ' to 0.765, a length of 1.53.
                .numero_de_caras = 8
                ' Face 1 is the wide x = 0.48 panel, 1.14 across in y and the full 1.53 long in z.
                .cara(1).numero_de_vertices = 4
                .cara(1).vertice(1).x = 0.48
                .cara(1).vertice(1).y = -0.57
                .cara(1).vertice(1).z = 0.765
                .cara(1).vertice(2).x = 0.48
                .cara(1).vertice(2).y = 0.57
                .cara(1).vertice(2).z = 0.765
                .cara(1).vertice(3).x = 0.48
                .cara(1).vertice(3).y = 0.57
                .cara(1).vertice(3).z = -0.765
                .cara(1).vertice(4).x = 0.48
                .cara(1).vertice(4).y = -0.57
                .cara(1).vertice(4).z = -0.765

                ' Face 2 is the hexagonal cap at z = 0.765; face 6 is the matching cap at z =
                ' -0.765, built on the same six cross-section corners.
                .cara(2).numero_de_vertices = 6
                .cara(2).vertice(1).x = 0.48
                .cara(2).vertice(1).y = 0.57
                .cara(2).vertice(1).z = 0.765
                .cara(2).vertice(2).x = 0.48
                .cara(2).vertice(2).y = -0.57
                .cara(2).vertice(2).z = 0.765
                .cara(2).vertice(3).x = 0.19
                .cara(2).vertice(3).y = -0.57
                .cara(2).vertice(3).z = 0.765
                .cara(2).vertice(4).x = -0.23
                .cara(2).vertice(4).y = -0.165
                .cara(2).vertice(4).z = 0.765
                .cara(2).vertice(5).x = -0.23
                .cara(2).vertice(5).y = 0.165
                .cara(2).vertice(5).z = 0.765
                .cara(2).vertice(6).x = 0.19
                .cara(2).vertice(6).y = 0.57
                .cara(2).vertice(6).z = 0.765

                ' Faces 3 and 5 are the short y = ±0.57 strips between x = 0.19 and x = 0.48.
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = 0.19
                .cara(3).vertice(1).y = 0.57
                .cara(3).vertice(1).z = 0.765
                .cara(3).vertice(2).x = 0.19
                .cara(3).vertice(2).y = 0.57
                .cara(3).vertice(2).z = -0.765
                .cara(3).vertice(3).x = 0.48
                .cara(3).vertice(3).y = 0.57
                .cara(3).vertice(3).z = -0.765
                .cara(3).vertice(4).x = 0.48
                .cara(3).vertice(4).y = 0.57
                .cara(3).vertice(4).z = 0.765

                ' Faces 4 and 7 are the slanted walls running from (0.19, ±0.57) in to (-0.23,
                ' ±0.165), closing the narrowing part of the cross-section.
                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = 0.19
                .cara(4).vertice(1).y = 0.57
                .cara(4).vertice(1).z = -0.765
                .cara(4).vertice(2).x = 0.19
                .cara(4).vertice(2).y = 0.57
                .cara(4).vertice(2).z = 0.765
                .cara(4).vertice(3).x = -0.23
                .cara(4).vertice(3).y = 0.165
                .cara(4).vertice(3).z = 0.765
                .cara(4).vertice(4).x = -0.23
                .cara(4).vertice(4).y = 0.165
                .cara(4).vertice(4).z = -0.765

                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = 0.48
                .cara(5).vertice(1).y = -0.57
                .cara(5).vertice(1).z = -0.765
                .cara(5).vertice(2).x = 0.19
                .cara(5).vertice(2).y = -0.57
                .cara(5).vertice(2).z = -0.765
                .cara(5).vertice(3).x = 0.19
                .cara(5).vertice(3).y = -0.57
                .cara(5).vertice(3).z = 0.765
                .cara(5).vertice(4).x = 0.48
                .cara(5).vertice(4).y = -0.57
                .cara(5).vertice(4).z = 0.765

                .cara(6).numero_de_vertices = 6
                .cara(6).vertice(1).x = 0.19
                .cara(6).vertice(1).y = -0.57
                .cara(6).vertice(1).z = -0.765
                .cara(6).vertice(2).x = 0.48
                .cara(6).vertice(2).y = -0.57
                .cara(6).vertice(2).z = -0.765
                .cara(6).vertice(3).x = 0.48
                .cara(6).vertice(3).y = 0.57
                .cara(6).vertice(3).z = -0.765
                .cara(6).vertice(4).x = 0.19
                .cara(6).vertice(4).y = 0.57
                .cara(6).vertice(4).z = -0.765
                .cara(6).vertice(5).x = -0.23
                .cara(6).vertice(5).y = 0.165
                .cara(6).vertice(5).z = -0.765
                .cara(6).vertice(6).x = -0.23
                .cara(6).vertice(6).y = -0.165
                .cara(6).vertice(6).z = -0.765

                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.23
                .cara(7).vertice(1).y = -0.165
                .cara(7).vertice(1).z = -0.765
                .cara(7).vertice(2).x = -0.23
                .cara(7).vertice(2).y = -0.165
                .cara(7).vertice(2).z = 0.765
                .cara(7).vertice(3).x = 0.19
                .cara(7).vertice(3).y = -0.57
                .cara(7).vertice(3).z = 0.765
                .cara(7).vertice(4).x = 0.19
                .cara(7).vertice(4).y = -0.57
                .cara(7).vertice(4).z = -0.765

                ' Face 8 is the narrow x = -0.23 panel, 0.33 across in y; its long edges are
                ' shared with faces 4 and 7.
                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.23
                .cara(8).vertice(1).y = -0.165
                .cara(8).vertice(1).z = 0.765
                .cara(8).vertice(2).x = -0.23
                .cara(8).vertice(2).y = -0.165
                .cara(8).vertice(2).z = -0.765
                .cara(8).vertice(3).x = -0.23
                .cara(8).vertice(3).y = 0.165
                .cara(8).vertice(3).z = -0.765
                .cara(8).vertice(4).x = -0.23
                .cara(8).vertice(4).y = 0.165
                .cara(8).vertice(4).z = 0.765
            End With
        End With
    End Sub


End Class
