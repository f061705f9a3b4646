' Registers three speaker models in the shared speakerModel table, each sub appending one entry at
' the next value of numero_de_modelos_speaker. Every sub follows the same sequence: bump the
' counter, construct the Model under its name, set a few properties, parse an embedded text
' resource into that slot through a loader that is handed only the index, then fill the model's
' forma wireframe face by face with fixed vertex coordinates. th118 and th115 also extend the
' loaded frequency-reduction and pattern tables with 6-per-step decreases, and they add 0.508 to
' every z so their lowest z lands near 0. The index each model gets depends on how many models
' were registered before it, so the calling order fixes the slots.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports OpenTK
Partial Public Class Models

    ''' <summary>
    ''' Builds the J1 entry: loads its data with the VERSION2_SPL loader and defines a 12-face
    ''' wireframe spanning x from -0.765 to about 0, y from -0.5725 to 0.5725 and z from -0.96 to
    ''' 0.58. Faces 8 to 12 form a recess that runs back from the x ≈ 0 front plane into the box.
    ''' Unlike th118 and th115, no z shift is applied afterwards.
    ''' </summary>
    Private Shared Sub j1()

        Dim s1 As Model
        Dim c1 As Wireframe
        Dim i As Integer

        ' Claims the next slot by incrementing first and using the new value as the index. If the
        ' counter is 4 before the call, this model lands at index 5, and the counter stays at 5
        ' for the next registration.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        i = numero_de_modelos_speaker

        speakerModel(i) = New Model("J1")

        'UN dic99
        speakerModel(i).setPesoKg(Constantes.factorLibrasKg * 720)

        speakerModel(i).setPowerRating(0)

        ' Records the slot index on the model itself; it matches the slot it is stored in because
        ' both come from the same i.
        speakerModel(i).numeroDeListaEnDirect = i

        speakerModel(i).setMaxSpl(158)

        ' The model data comes from an embedded text resource wrapped in a StringReader. The
        ' reader is closed as soon as the loader returns, so all reading has to happen inside that
        ' call.
        Dim reader9 As New System.IO.StringReader(My.Resources.j1)

        ' The loader gets only the reader and the index, so speakerModel(i) must already be
        ' created by this point. J1 and TH115 use this VERSION2_SPL variant, while TH118 uses the
        ' plain loader.
        Call lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(reader9, i)
        reader9.Close()

        s1 = speakerModel(i)
        ' c1 is read from the model after the loader has run, and every face and vertex assignment
        ' below goes through it.
        c1 = speakerModel(i).forma

        'lado 1
        c1.numero_de_caras = 12

        ' Face 1 is the rectangle in the plane x = -0.765, covering the full y span and z from
        ' -0.96 to 0.58. In every face the vertices are listed in order around its edge, so
        ' consecutive vertices share an edge.
        c1.cara(1).numero_de_vertices = 4

        c1.cara(1).vertice(1).x = -0.765000007152557
        c1.cara(1).vertice(1).y = 0.5725
        c1.cara(1).vertice(1).z = 0.58

        c1.cara(1).vertice(2).x = -0.765000007152557
        c1.cara(1).vertice(2).y = -0.5725
        c1.cara(1).vertice(2).z = 0.58

        c1.cara(1).vertice(3).x = -0.765000007152557
        c1.cara(1).vertice(3).y = -0.5725
        c1.cara(1).vertice(3).z = -0.96

        c1.cara(1).vertice(4).x = -0.765000007152557
        c1.cara(1).vertice(4).y = 0.5725
        c1.cara(1).vertice(4).z = -0.96

        'lado 2
        c1.cara(2).numero_de_vertices = 4

        ' Face 2 lies in the plane z = 0.58 and runs from x = -0.765 to the front. The front x
        ' value -7.15255737970821E-09 is within about 7e-9 of zero, and it is repeated exactly
        ' wherever the front plane is used, so faces that meet there share identical coordinates.
        c1.cara(2).vertice(1).x = -0.765000007152557
        c1.cara(2).vertice(1).y = -0.5725
        c1.cara(2).vertice(1).z = 0.58

        c1.cara(2).vertice(2).x = -0.765000007152557
        c1.cara(2).vertice(2).y = 0.5725
        c1.cara(2).vertice(2).z = 0.58

        c1.cara(2).vertice(3).x = -7.15255737970821E-09
        c1.cara(2).vertice(3).y = 0.5725
        c1.cara(2).vertice(3).z = 0.58

        c1.cara(2).vertice(4).x = -7.15255737970821E-09
        c1.cara(2).vertice(4).y = -0.5725
        c1.cara(2).vertice(4).z = 0.58

        'lado 3
        c1.cara(3).numero_de_vertices = 4

        ' Face 3 closes only the upper band of the front plane, z 0.05 to 0.58. The band from 0.05
        ' down to -0.37 is bounded by the recess faces 9 to 12, and face 6 covers -0.37 to -0.96.
        c1.cara(3).vertice(1).x = -7.15255737970821E-09
        c1.cara(3).vertice(1).y = -0.5725
        c1.cara(3).vertice(1).z = 0.58

        c1.cara(3).vertice(2).x = -7.15255737970821E-09
        c1.cara(3).vertice(2).y = 0.5725
        c1.cara(3).vertice(2).z = 0.58

        c1.cara(3).vertice(3).x = -7.15255737970821E-09
        c1.cara(3).vertice(3).y = 0.5725
        c1.cara(3).vertice(3).z = 0.05

        c1.cara(3).vertice(4).x = -7.15255737970821E-09
        c1.cara(3).vertice(4).y = -0.5725
        c1.cara(3).vertice(4).z = 0.05

        'lado 4
        c1.cara(4).numero_de_vertices = 6

        ' Face 4 is the y = 0.5725 side. It has six vertices rather than four because its front
        ' edge is split at z = -0.37 and z = 0.05, the heights where faces 3, 6 and the recess
        ' faces meet it, so edges line up vertex to vertex.
        c1.cara(4).vertice(1).x = -0.765000007152557
        c1.cara(4).vertice(1).y = 0.5725
        c1.cara(4).vertice(1).z = -0.96

        c1.cara(4).vertice(2).x = -7.15255737970821E-09
        c1.cara(4).vertice(2).y = 0.5725
        c1.cara(4).vertice(2).z = -0.96

        c1.cara(4).vertice(3).x = -7.15255737970821E-09
        c1.cara(4).vertice(3).y = 0.5725
        c1.cara(4).vertice(3).z = -0.37

        c1.cara(4).vertice(4).x = -7.15255737970821E-09
        c1.cara(4).vertice(4).y = 0.5725
        c1.cara(4).vertice(4).z = 0.05

        c1.cara(4).vertice(5).x = -7.15255737970821E-09
        c1.cara(4).vertice(5).y = 0.5725
        c1.cara(4).vertice(5).z = 0.58

        c1.cara(4).vertice(6).x = -0.765000007152557
        c1.cara(4).vertice(6).y = 0.5725
        c1.cara(4).vertice(6).z = 0.58

        'lado 5
        c1.cara(5).numero_de_vertices = 4

        ' Face 5 lies in z = -0.96, the lowest z of this shape, over the full x and y span.
        c1.cara(5).vertice(1).x = -7.15255737970821E-09
        c1.cara(5).vertice(1).y = 0.5725
        c1.cara(5).vertice(1).z = -0.96

        c1.cara(5).vertice(2).x = -0.765000007152557
        c1.cara(5).vertice(2).y = 0.5725
        c1.cara(5).vertice(2).z = -0.96

        c1.cara(5).vertice(3).x = -0.765000007152557
        c1.cara(5).vertice(3).y = -0.5725
        c1.cara(5).vertice(3).z = -0.96

        c1.cara(5).vertice(4).x = -7.15255737970821E-09
        c1.cara(5).vertice(4).y = -0.5725
        c1.cara(5).vertice(4).z = -0.96

        'lado 6
        c1.cara(6).numero_de_vertices = 4

        ' Face 6 is the lower front band at x ≈ 0, from z -0.96 up to -0.37. It is the counterpart
        ' of face 3 on the other side of the recess.
        c1.cara(6).vertice(1).x = -7.15255737970821E-09
        c1.cara(6).vertice(1).y = 0.5725
        c1.cara(6).vertice(1).z = -0.37

        c1.cara(6).vertice(2).x = -7.15255737970821E-09
        c1.cara(6).vertice(2).y = 0.5725
        c1.cara(6).vertice(2).z = -0.96

        c1.cara(6).vertice(3).x = -7.15255737970821E-09
        c1.cara(6).vertice(3).y = -0.5725
        c1.cara(6).vertice(3).z = -0.96

        c1.cara(6).vertice(4).x = -7.15255737970821E-09
        c1.cara(6).vertice(4).y = -0.5725
        c1.cara(6).vertice(4).z = -0.37

        'lado 7 - inf + base
        c1.cara(7).numero_de_vertices = 6

        ' Face 7 mirrors face 4 on the y = -0.5725 side, with the same extra front vertices at z
        ' 0.05 and -0.37.
        c1.cara(7).vertice(1).x = -0.765000007152557
        c1.cara(7).vertice(1).y = -0.5725
        c1.cara(7).vertice(1).z = 0.58

        c1.cara(7).vertice(2).x = -7.15255737970821E-09
        c1.cara(7).vertice(2).y = -0.5725
        c1.cara(7).vertice(2).z = 0.58

        c1.cara(7).vertice(3).x = -7.15255737970821E-09
        c1.cara(7).vertice(3).y = -0.5725
        c1.cara(7).vertice(3).z = 0.05

        c1.cara(7).vertice(4).x = -7.15255737970821E-09
        c1.cara(7).vertice(4).y = -0.5725
        c1.cara(7).vertice(4).z = -0.37

        c1.cara(7).vertice(5).x = -7.15255737970821E-09
        c1.cara(7).vertice(5).y = -0.5725
        c1.cara(7).vertice(5).z = -0.96

        c1.cara(7).vertice(6).x = -0.765000007152557
        c1.cara(7).vertice(6).y = -0.5725
        c1.cara(7).vertice(6).z = -0.96

        '-------------------------------------------------------------------------------------

        'salientes
        'izquierdo
        c1.cara(8).numero_de_vertices = 4

        ' Face 8 is the small back rectangle of the recess at x = -0.43. It is 0.1 wide in y
        ' (±0.05) and 0.05 tall in z (0 to 0.05).
        c1.cara(8).vertice(1).x = -0.430000007152557
        c1.cara(8).vertice(1).y = 0.05
        c1.cara(8).vertice(1).z = 0.05

        c1.cara(8).vertice(2).x = -0.430000007152557
        c1.cara(8).vertice(2).y = -0.05
        c1.cara(8).vertice(2).z = 0.05

        c1.cara(8).vertice(3).x = -0.430000007152557
        c1.cara(8).vertice(3).y = -0.05
        c1.cara(8).vertice(3).z = 0

        c1.cara(8).vertice(4).x = -0.430000007152557
        c1.cara(8).vertice(4).y = 0.05
        c1.cara(8).vertice(4).z = 0

        'derecho
        c1.cara(9).numero_de_vertices = 4

        ' Face 9 lies entirely in z = 0.05. It joins the back rectangle's top edge to the
        ' full-width front edge, fanning out from 0.1 wide in y to 1.145 wide.
        c1.cara(9).vertice(1).x = -0.430000007152557
        c1.cara(9).vertice(1).y = -0.05
        c1.cara(9).vertice(1).z = 0.05

        c1.cara(9).vertice(2).x = -0.430000007152557
        c1.cara(9).vertice(2).y = 0.05
        c1.cara(9).vertice(2).z = 0.05

        c1.cara(9).vertice(3).x = -7.15255737970821E-09
        c1.cara(9).vertice(3).y = 0.5725
        c1.cara(9).vertice(3).z = 0.05

        c1.cara(9).vertice(4).x = -7.15255737970821E-09
        c1.cara(9).vertice(4).y = -0.5725
        c1.cara(9).vertice(4).z = 0.05

        'inferior
        c1.cara(10).numero_de_vertices = 4

        ' Face 10 runs from the back rectangle's y = -0.05 edge to the front at y = -0.5725, where
        ' it spans z from 0.05 down to -0.37.
        c1.cara(10).vertice(1).x = -0.430000007152557
        c1.cara(10).vertice(1).y = -0.05
        c1.cara(10).vertice(1).z = 0

        c1.cara(10).vertice(2).x = -0.430000007152557
        c1.cara(10).vertice(2).y = -0.05
        c1.cara(10).vertice(2).z = 0.05

        c1.cara(10).vertice(3).x = -7.15255737970821E-09
        c1.cara(10).vertice(3).y = -0.5725
        c1.cara(10).vertice(3).z = 0.05

        c1.cara(10).vertice(4).x = -7.15255737970821E-09
        c1.cara(10).vertice(4).y = -0.5725
        c1.cara(10).vertice(4).z = -0.37

        'superior
        c1.cara(11).numero_de_vertices = 4

        ' Face 11 slopes from the back rectangle's z = 0 edge to the front edge at z = -0.37,
        ' across the full y width.
        c1.cara(11).vertice(1).x = -0.430000007152557
        c1.cara(11).vertice(1).y = 0.05
        c1.cara(11).vertice(1).z = 0

        c1.cara(11).vertice(2).x = -0.430000007152557
        c1.cara(11).vertice(2).y = -0.05
        c1.cara(11).vertice(2).z = 0

        c1.cara(11).vertice(3).x = -7.15255737970821E-09
        c1.cara(11).vertice(3).y = -0.5725
        c1.cara(11).vertice(3).z = -0.37

        c1.cara(11).vertice(4).x = -7.15255737970821E-09
        c1.cara(11).vertice(4).y = 0.5725
        c1.cara(11).vertice(4).z = -0.37

        'hipotenusa
        c1.cara(12).numero_de_vertices = 4

        ' Face 12 is the y-positive counterpart of face 10, running from y = 0.05 at the back to y
        ' = 0.5725 at the front between z 0.05 and -0.37. Faces 9 to 12 meet the front at exactly
        ' the split heights carried by faces 4 and 7.
        c1.cara(12).vertice(1).x = -0.430000007152557
        c1.cara(12).vertice(1).y = 0.05
        c1.cara(12).vertice(1).z = 0.05

        c1.cara(12).vertice(2).x = -0.430000007152557
        c1.cara(12).vertice(2).y = 0.05
        c1.cara(12).vertice(2).z = 0

        c1.cara(12).vertice(3).x = -7.15255737970821E-09
        c1.cara(12).vertice(3).y = 0.5725
        c1.cara(12).vertice(3).z = -0.37

        c1.cara(12).vertice(4).x = -7.15255737970821E-09
        c1.cara(12).vertice(4).y = 0.5725
        c1.cara(12).vertice(4).z = 0.05

    End Sub

    ''' <summary>
    ''' Builds the TH118 entry: it is tagged with Model.TIPO_RADIADOR_SUBBAJO, loaded with the plain
    ''' loader, has its reduction and pattern tables extended past the loaded range, and gets a
    ''' seven-face wireframe. Before the final shift the box spans x from -0.7239 to 0, y ±0.28575
    ''' and z ±0.508, with one cut corner between (x -0.7239, z -0.254) and (x -0.4699, z -0.508).
    ''' </summary>
    Private Shared Sub th118()

        Dim s1 As Model
        Dim c1 As Wireframe
        Dim i As Integer

        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        i = numero_de_modelos_speaker

        speakerModel(i) = New Model("TH118")

        speakerModel(i).numeroDeListaEnDirect = i

        speakerModel(i).setMaxSpl(143)


        ' The radiator type is set before the loader runs.
        speakerModel(i).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        Dim reader9 As New System.IO.StringReader(My.Resources.th118)

        Call lee_txt_y_cargalo_a_modelo_caja_numero(reader9, i)
        reader9.Close()

        ' Weight is 160 scaled by Constantes.factorLibrasKg, and power is 1700, both set after the
        ' loader has filled the slot.
        speakerModel(i).setPesoKg(Constantes.factorLibrasKg * 160)
        speakerModel(i).setPowerRating(1700)

        s1 = speakerModel(i)
        c1 = speakerModel(i).forma

        speakerModel(i).setMaxSpl(142)

        ' Extends the reduction table past index 13 by stepping down 6 per index. Each step reads
        ' the entry written just before it, so index 14 is index 13 minus 6, and index 31 ends 18
        ' × 6 = 108 below index 13. The loop must stay after the load call, because it reads the
        ' values that call produced.
        For a As Integer = 14 To 31

            s1.reduccion_frecuencia(a) = s1.reduccion_frecuencia(a - 1) - 6

        Next

        ' Extends pattern slices 25 to 31 over every c in 0..36 and d in 0..72, which is 37 × 73 =
        ' 2701 cells per slice. Each slice becomes the slice below minus 6, so slice 31 ends 42
        ' below slice 24 in every cell.
        For b As Integer = 25 To 31

            For c As Integer = 0 To 36

                For d As Integer = 0 To 72

                    ' b must run upward. Counting down would read slices that have not yet been
                    ' lowered, so each slice would get only a single drop of 6.
                    s1.patron(b, c, d) = s1.patron(b - 1, c, d) - 6
                Next

            Next

        Next

        '-----------------------------------------------------------------------------

        c1.numero_de_caras = 7

        ' Face 1 is the upper half of the front plane x = 0, from z 0 to 0.508. The lower half, z
        ' 0 to -0.508, has no face in this list.
        c1.cara(1).numero_de_vertices = 4

        c1.cara(1).vertice(1).x = 0
        c1.cara(1).vertice(1).y = -0.28575000166893
        c1.cara(1).vertice(1).z = 0.508000016212463

        c1.cara(1).vertice(2).x = 0
        c1.cara(1).vertice(2).y = 0.28575000166893
        c1.cara(1).vertice(2).z = 0.508000016212463


        c1.cara(1).vertice(3).x = 0
        c1.cara(1).vertice(3).y = 0.28575000166893
        c1.cara(1).vertice(3).z = 0


        c1.cara(1).vertice(4).x = 0
        c1.cara(1).vertice(4).y = -0.28575000166893
        c1.cara(1).vertice(4).z = 0

        ' Face 2 is the plane z = 0.508, the highest z before the shift, spanning the full depth
        ' to x = -0.7239.
        c1.cara(2).numero_de_vertices = 4

        c1.cara(2).vertice(1).x = 0
        c1.cara(2).vertice(1).y = 0.28575000166893
        c1.cara(2).vertice(1).z = 0.508000016212463


        c1.cara(2).vertice(2).x = 0
        c1.cara(2).vertice(2).y = -0.28575000166893
        c1.cara(2).vertice(2).z = 0.508000016212463


        c1.cara(2).vertice(3).x = -0.723900020122528
        c1.cara(2).vertice(3).y = -0.28575000166893
        c1.cara(2).vertice(3).z = 0.508000016212463


        c1.cara(2).vertice(4).x = -0.723900020122528
        c1.cara(2).vertice(4).y = 0.28575000166893
        c1.cara(2).vertice(4).z = 0.508000016212463

        ' Face 3 is the y = 0.28575 side profile. Its six vertices trace the back edge, the cut
        ' corner from (-0.7239, -0.254) to (-0.4699, -0.508), the lowest edge and the front, with
        ' a front vertex at z = 0 that matches the lower edge of face 1.
        c1.cara(3).numero_de_vertices = 6

        c1.cara(3).vertice(1).x = -0.723900020122528
        c1.cara(3).vertice(1).y = 0.28575000166893
        c1.cara(3).vertice(1).z = 0.508000016212463


        c1.cara(3).vertice(2).x = -0.723900020122528
        c1.cara(3).vertice(2).y = 0.28575000166893
        c1.cara(3).vertice(2).z = -0.254000008106232

        c1.cara(3).vertice(3).x = -0.469900012016296
        c1.cara(3).vertice(3).y = 0.28575000166893
        c1.cara(3).vertice(3).z = -0.508000016212463

        c1.cara(3).vertice(4).x = 0
        c1.cara(3).vertice(4).y = 0.28575000166893
        c1.cara(3).vertice(4).z = -0.508000016212463


        c1.cara(3).vertice(5).x = 0
        c1.cara(3).vertice(5).y = 0.28575000166893
        c1.cara(3).vertice(5).z = 0


        c1.cara(3).vertice(6).x = 0
        c1.cara(3).vertice(6).y = 0.28575000166893
        c1.cara(3).vertice(6).z = 0.508000016212463

        ' Face 4 is the back plane x = -0.7239. It runs only from z -0.254 up to 0.508 because the
        ' cut corner takes over below that.
        c1.cara(4).numero_de_vertices = 4

        c1.cara(4).vertice(1).x = -0.723900020122528
        c1.cara(4).vertice(1).y = 0.28575000166893
        c1.cara(4).vertice(1).z = -0.254000008106232


        c1.cara(4).vertice(2).x = -0.723900020122528
        c1.cara(4).vertice(2).y = 0.28575000166893
        c1.cara(4).vertice(2).z = 0.508000016212463


        c1.cara(4).vertice(3).x = -0.723900020122528
        c1.cara(4).vertice(3).y = -0.28575000166893
        c1.cara(4).vertice(3).z = 0.508000016212463


        c1.cara(4).vertice(4).x = -0.723900020122528
        c1.cara(4).vertice(4).y = -0.28575000166893
        c1.cara(4).vertice(4).z = -0.254000008106232

        ' Face 5 is the slanted cut-corner face. It drops 0.254 in z over 0.254 in x, a 45 degree
        ' slope in the x–z plane.
        c1.cara(5).numero_de_vertices = 4

        c1.cara(5).vertice(1).x = -0.723900020122528
        c1.cara(5).vertice(1).y = 0.28575000166893
        c1.cara(5).vertice(1).z = -0.254000008106232


        c1.cara(5).vertice(2).x = -0.723900020122528
        c1.cara(5).vertice(2).y = -0.28575000166893
        c1.cara(5).vertice(2).z = -0.254000008106232


        c1.cara(5).vertice(3).x = -0.469900012016296
        c1.cara(5).vertice(3).y = -0.28575000166893
        c1.cara(5).vertice(3).z = -0.508000016212463


        c1.cara(5).vertice(4).x = -0.469900012016296
        c1.cara(5).vertice(4).y = 0.28575000166893
        c1.cara(5).vertice(4).z = -0.508000016212463

        ' Face 6 is the y = -0.28575 side, with the same six-point outline as face 3 listed in the
        ' opposite direction.
        c1.cara(6).numero_de_vertices = 6

        c1.cara(6).vertice(1).x = -0.723900020122528
        c1.cara(6).vertice(1).y = -0.28575000166893
        c1.cara(6).vertice(1).z = 0.508000016212463


        c1.cara(6).vertice(2).x = 0
        c1.cara(6).vertice(2).y = -0.28575000166893
        c1.cara(6).vertice(2).z = 0.508000016212463


        c1.cara(6).vertice(3).x = 0
        c1.cara(6).vertice(3).y = -0.28575000166893
        c1.cara(6).vertice(3).z = 0


        c1.cara(6).vertice(4).x = 0
        c1.cara(6).vertice(4).y = -0.28575000166893
        c1.cara(6).vertice(4).z = -0.508000016212463


        c1.cara(6).vertice(5).x = -0.469900012016296
        c1.cara(6).vertice(5).y = -0.28575000166893
        c1.cara(6).vertice(5).z = -0.508000016212463


        c1.cara(6).vertice(6).x = -0.723900020122528
        c1.cara(6).vertice(6).y = -0.28575000166893
        c1.cara(6).vertice(6).z = -0.254000008106232

        'bocina
        c1.cara(7).numero_de_vertices = 4

        ' Face 7 lies in z = -0.508 from x -0.4699 to 0, the flat part of the lowest plane in
        ' front of the cut corner.
        c1.cara(7).vertice(1).x = -0.469900012016296
        c1.cara(7).vertice(1).y = -0.28575000166893
        c1.cara(7).vertice(1).z = -0.508000016212463


        c1.cara(7).vertice(2).x = 0
        c1.cara(7).vertice(2).y = -0.28575000166893
        c1.cara(7).vertice(2).z = -0.508000016212463


        c1.cara(7).vertice(3).x = 0
        c1.cara(7).vertice(3).y = 0.28575000166893
        c1.cara(7).vertice(3).z = -0.508000016212463


        c1.cara(7).vertice(4).x = -0.469900012016296
        c1.cara(7).vertice(4).y = 0.28575000166893
        c1.cara(7).vertice(4).z = -0.508000016212463

        ' Adds 0.508 to z for every vertex of every face, bounded by each face's
        ' numero_de_vertices, so it must run after all faces are defined. For example,
        ' -0.508000016212463 becomes about -1.6e-8 and 0.508000016212463 becomes about 1.016, so
        ' the shape spans roughly 0 to 1.016 in z.
        For a As Integer = 1 To c1.numero_de_caras

            For b As Integer = 1 To c1.cara(a).numero_de_vertices
                c1.cara(a).vertice(b).z = c1.cara(a).vertice(b).z + 0.508
            Next

        Next

    End Sub

    ''' <summary>
    ''' Builds the TH115 entry with the same seven-face geometry and z shift as th118. It differs in
    ''' using the VERSION2_SPL loader and a weight of 152 scaled by Constantes.factorLibrasKg, and
    ''' it sets no maximum SPL here.
    ''' </summary>
    Private Shared Sub th115()

        Dim s1 As Model
        Dim c1 As Wireframe
        Dim i As Integer

        ' Claims a slot the same way as j1 and th118, so this model's index is one past whichever
        ' model registered last.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        i = numero_de_modelos_speaker

        speakerModel(i) = New Model("TH115")

        speakerModel(i).numeroDeListaEnDirect = i

        speakerModel(i).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        Dim reader9 As New System.IO.StringReader(My.Resources.th115)

        Call lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(reader9, i)
        reader9.Close()

        speakerModel(i).setPesoKg(Constantes.factorLibrasKg * 152)
        speakerModel(i).setPowerRating(1700)

        s1 = speakerModel(i)
        c1 = speakerModel(i).forma

        ' Uses the same 6-per-index extension as th118: index 31 ends 108 below the loaded index
        ' 13. The loop must follow the load call whose values it reads.
        For a As Integer = 14 To 31

            s1.reduccion_frecuencia(a) = s1.reduccion_frecuencia(a - 1) - 6

        Next

        ' Extends the pattern slices the same way: slices 25 to 31 each drop 6 from the slice
        ' below in all 2701 (c, d) cells, 42 in total by slice 31. The loop must keep b ascending
        ' for the drops to accumulate.
        For b As Integer = 25 To 31

            For c As Integer = 0 To 36

                For d As Integer = 0 To 72

                    s1.patron(b, c, d) = s1.patron(b - 1, c, d) - 6
                Next

            Next

        Next

        '-----------------------------------------------------------------------------

        c1.numero_de_caras = 7

        ' Faces 1 to 7 repeat th118's coordinates exactly, so a change to one of the two shapes is
        ' not picked up by the other.
        c1.cara(1).numero_de_vertices = 4

        c1.cara(1).vertice(1).x = 0
        c1.cara(1).vertice(1).y = -0.28575000166893
        c1.cara(1).vertice(1).z = 0.508000016212463

        c1.cara(1).vertice(2).x = 0
        c1.cara(1).vertice(2).y = 0.28575000166893
        c1.cara(1).vertice(2).z = 0.508000016212463


        c1.cara(1).vertice(3).x = 0
        c1.cara(1).vertice(3).y = 0.28575000166893
        c1.cara(1).vertice(3).z = 0


        c1.cara(1).vertice(4).x = 0
        c1.cara(1).vertice(4).y = -0.28575000166893
        c1.cara(1).vertice(4).z = 0

        c1.cara(2).numero_de_vertices = 4

        c1.cara(2).vertice(1).x = 0
        c1.cara(2).vertice(1).y = 0.28575000166893
        c1.cara(2).vertice(1).z = 0.508000016212463


        c1.cara(2).vertice(2).x = 0
        c1.cara(2).vertice(2).y = -0.28575000166893
        c1.cara(2).vertice(2).z = 0.508000016212463


        c1.cara(2).vertice(3).x = -0.723900020122528
        c1.cara(2).vertice(3).y = -0.28575000166893
        c1.cara(2).vertice(3).z = 0.508000016212463


        c1.cara(2).vertice(4).x = -0.723900020122528
        c1.cara(2).vertice(4).y = 0.28575000166893
        c1.cara(2).vertice(4).z = 0.508000016212463


        c1.cara(3).numero_de_vertices = 6

        c1.cara(3).vertice(1).x = -0.723900020122528
        c1.cara(3).vertice(1).y = 0.28575000166893
        c1.cara(3).vertice(1).z = 0.508000016212463


        c1.cara(3).vertice(2).x = -0.723900020122528
        c1.cara(3).vertice(2).y = 0.28575000166893
        c1.cara(3).vertice(2).z = -0.254000008106232


        c1.cara(3).vertice(3).x = -0.469900012016296
        c1.cara(3).vertice(3).y = 0.28575000166893
        c1.cara(3).vertice(3).z = -0.508000016212463


        c1.cara(3).vertice(4).x = 0
        c1.cara(3).vertice(4).y = 0.28575000166893
        c1.cara(3).vertice(4).z = -0.508000016212463


        c1.cara(3).vertice(5).x = 0
        c1.cara(3).vertice(5).y = 0.28575000166893
        c1.cara(3).vertice(5).z = 0


        c1.cara(3).vertice(6).x = 0
        c1.cara(3).vertice(6).y = 0.28575000166893
        c1.cara(3).vertice(6).z = 0.508000016212463


        c1.cara(4).numero_de_vertices = 4

        c1.cara(4).vertice(1).x = -0.723900020122528
        c1.cara(4).vertice(1).y = 0.28575000166893
        c1.cara(4).vertice(1).z = -0.254000008106232


        c1.cara(4).vertice(2).x = -0.723900020122528
        c1.cara(4).vertice(2).y = 0.28575000166893
        c1.cara(4).vertice(2).z = 0.508000016212463


        c1.cara(4).vertice(3).x = -0.723900020122528
        c1.cara(4).vertice(3).y = -0.28575000166893
        c1.cara(4).vertice(3).z = 0.508000016212463


        c1.cara(4).vertice(4).x = -0.723900020122528
        c1.cara(4).vertice(4).y = -0.28575000166893
        c1.cara(4).vertice(4).z = -0.254000008106232


        c1.cara(5).numero_de_vertices = 4

        c1.cara(5).vertice(1).x = -0.723900020122528
        c1.cara(5).vertice(1).y = 0.28575000166893
        c1.cara(5).vertice(1).z = -0.254000008106232

        c1.cara(5).vertice(2).x = -0.723900020122528
        c1.cara(5).vertice(2).y = -0.28575000166893
        c1.cara(5).vertice(2).z = -0.254000008106232


        c1.cara(5).vertice(3).x = -0.469900012016296
        c1.cara(5).vertice(3).y = -0.28575000166893
        c1.cara(5).vertice(3).z = -0.508000016212463


        c1.cara(5).vertice(4).x = -0.469900012016296
        c1.cara(5).vertice(4).y = 0.28575000166893
        c1.cara(5).vertice(4).z = -0.508000016212463


        c1.cara(6).numero_de_vertices = 6

        c1.cara(6).vertice(1).x = -0.723900020122528
        c1.cara(6).vertice(1).y = -0.28575000166893
        c1.cara(6).vertice(1).z = 0.508000016212463


        c1.cara(6).vertice(2).x = 0
        c1.cara(6).vertice(2).y = -0.28575000166893
        c1.cara(6).vertice(2).z = 0.508000016212463


        c1.cara(6).vertice(3).x = 0
        c1.cara(6).vertice(3).y = -0.28575000166893
        c1.cara(6).vertice(3).z = 0


        c1.cara(6).vertice(4).x = 0
        c1.cara(6).vertice(4).y = -0.28575000166893
        c1.cara(6).vertice(4).z = -0.508000016212463


        c1.cara(6).vertice(5).x = -0.469900012016296
        c1.cara(6).vertice(5).y = -0.28575000166893
        c1.cara(6).vertice(5).z = -0.508000016212463


        c1.cara(6).vertice(6).x = -0.723900020122528
        c1.cara(6).vertice(6).y = -0.28575000166893
        c1.cara(6).vertice(6).z = -0.254000008106232


        'bocina
        c1.cara(7).numero_de_vertices = 4

        c1.cara(7).vertice(1).x = -0.469900012016296
        c1.cara(7).vertice(1).y = -0.28575000166893
        c1.cara(7).vertice(1).z = -0.508000016212463


        c1.cara(7).vertice(2).x = 0
        c1.cara(7).vertice(2).y = -0.28575000166893
        c1.cara(7).vertice(2).z = -0.508000016212463


        c1.cara(7).vertice(3).x = 0
        c1.cara(7).vertice(3).y = 0.28575000166893
        c1.cara(7).vertice(3).z = -0.508000016212463


        c1.cara(7).vertice(4).x = -0.469900012016296
        c1.cara(7).vertice(4).y = 0.28575000166893
        c1.cara(7).vertice(4).z = -0.508000016212463

        ' After all seven faces are set, adds 0.508 to every z, moving the z range from about
        ' -0.508..0.508 to about 0..1.016, the same as th118.
        For a As Integer = 1 To c1.numero_de_caras

            For b As Integer = 1 To c1.cara(a).numero_de_vertices
                c1.cara(a).vertice(b).z = c1.cara(a).vertice(b).z + 0.508
            Next

        Next

    End Sub


End Class
