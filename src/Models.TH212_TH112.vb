' Builds three speaker models and registers each in the shared speakerModel array. Each routine
' increments numero_de_modelos_speaker to claim the next slot and constructs a Model there. It
' then sets the weight (a figure multiplied by factorLibrasKg), the power rating and
' TIPO_RADIADOR_SUBBAJO, loads acoustic data, and fills .forma with hand-entered quadrilateral
' faces that a final loop transforms in place. The two TH212 routines read their data from text
' resources through lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL. TH112 instead takes its
' pattern from zzz_crear_patron_th112, derives per-band reductions from it, and doubles its
' angular resolution. In every routine the data load precedes the geometry, and the coordinate
' transform runs only after all faces are set.
Option Strict Off
Option Explicit On

Imports System.IO
Imports OpenTK.Graphics.OpenGL
Imports OpenTK

Partial Public Class Models

    ''' <summary>
    ''' Registers the "TH212 End" model: loads its data from the th212end resource, then builds a
    ''' box with one inset face, mirrored in x and shifted so it sits nearly centred on y = 0.
    ''' </summary>
    Private Shared Sub th212end()
        Dim numero As Integer
        ' The counter is incremented before use, so the new model takes the next index and numero
        ' stays valid for the loader call below; the shown code does not check that speakerModel
        ' has room for it.
        numero_de_modelos_speaker += 1
        numero = numero_de_modelos_speaker
        speakerModel(numero) = New Model("TH212 End")
        ' Weight is 142 scaled by factorLibrasKg, the same figure as the TH212 Side model, so the
        ' two variants report equal weight.
        speakerModel(numero).setPesoKg(Constantes.factorLibrasKg * 142.0)
        speakerModel(numero).setPowerRating(1400.0)
        With speakerModel(numero)
            .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
            ' The loader receives numero so it fills the model just created; it must run after New
            ' Model and before the shape is built, and Close releases the reader afterwards.
            Dim s As New System.IO.StringReader(My.Resources.th212end)
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(s, numero)
            s.Close()
            ' Faces 1 to 6 are the six sides of an axis-aligned box spanning x
            ' -0.452562..0.461838, y 0.000565..0.381565 and z 0..0.9144; the four vertices of each
            ' face share one coordinate.
            With .forma
                ' This count must equal the number of faces filled below, because the transform
                ' loop walks faces 1 to numero_de_caras and would skip or touch faces accordingly.
                .numero_de_caras = 7
                .cara(1).numero_de_vertices = 4
                .cara(1).vertice(1).x = 0.461837572975994
                .cara(1).vertice(1).y = 0.000565479466643998
                .cara(1).vertice(1).z = 0.9144
                .cara(1).vertice(2).x = -0.452562427024006
                .cara(1).vertice(2).y = 0.000565479466643998
                .cara(1).vertice(2).z = 0.9144
                .cara(1).vertice(3).x = -0.452562427024006
                .cara(1).vertice(3).y = 0.381565479466644
                .cara(1).vertice(3).z = 0.9144
                .cara(1).vertice(4).x = 0.461837572975994
                .cara(1).vertice(4).y = 0.381565479466644
                .cara(1).vertice(4).z = 0.9144
                .cara(2).numero_de_vertices = 4
                .cara(2).vertice(1).x = 0.461837572975994
                .cara(2).vertice(1).y = 0.000565479466643998
                .cara(2).vertice(1).z = 0
                .cara(2).vertice(2).x = -0.452562427024006
                .cara(2).vertice(2).y = 0.000565479466643998
                .cara(2).vertice(2).z = 0
                .cara(2).vertice(3).x = -0.452562427024006
                .cara(2).vertice(3).y = 0.000565479466643998
                .cara(2).vertice(3).z = 0.9144
                .cara(2).vertice(4).x = 0.461837572975994
                .cara(2).vertice(4).y = 0.000565479466643998
                .cara(2).vertice(4).z = 0.9144
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = 0.461837572975994
                .cara(3).vertice(1).y = 0.381565479466644
                .cara(3).vertice(1).z = 0
                .cara(3).vertice(2).x = 0.461837572975994
                .cara(3).vertice(2).y = 0.000565479466643998
                .cara(3).vertice(2).z = 0
                .cara(3).vertice(3).x = 0.461837572975994
                .cara(3).vertice(3).y = 0.000565479466643998
                .cara(3).vertice(3).z = 0.9144
                .cara(3).vertice(4).x = 0.461837572975994
                .cara(3).vertice(4).y = 0.381565479466644
                .cara(3).vertice(4).z = 0.9144
                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = -0.452562427024006
                .cara(4).vertice(1).y = 0.381565479466644
                .cara(4).vertice(1).z = 0
                .cara(4).vertice(2).x = -0.452562427024006
                .cara(4).vertice(2).y = 0.000565479466643998
                .cara(4).vertice(2).z = 0
                .cara(4).vertice(3).x = 0.461837572975994
                .cara(4).vertice(3).y = 0.000565479466643998
                .cara(4).vertice(3).z = 0
                .cara(4).vertice(4).x = 0.461837572975994
                .cara(4).vertice(4).y = 0.381565479466644
                .cara(4).vertice(4).z = 0
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = -0.452562427024006
                .cara(5).vertice(1).y = 0.000565479466643998
                .cara(5).vertice(1).z = 0
                .cara(5).vertice(2).x = -0.452562427024006
                .cara(5).vertice(2).y = 0.381565479466644
                .cara(5).vertice(2).z = 0
                .cara(5).vertice(3).x = -0.452562427024006
                .cara(5).vertice(3).y = 0.381565479466644
                .cara(5).vertice(3).z = 0.9144
                .cara(5).vertice(4).x = -0.452562427024006
                .cara(5).vertice(4).y = 0.000565479466643998
                .cara(5).vertice(4).z = 0.9144
                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = 0.461837572975994
                .cara(6).vertice(1).y = 0.381565479466644
                .cara(6).vertice(1).z = 0.9144
                .cara(6).vertice(2).x = -0.452562427024006
                .cara(6).vertice(2).y = 0.381565479466644
                .cara(6).vertice(2).z = 0.9144
                .cara(6).vertice(3).x = -0.452562427024006
                .cara(6).vertice(3).y = 0.381565479466644
                .cara(6).vertice(3).z = 0
                .cara(6).vertice(4).x = 0.461837572975994
                .cara(6).vertice(4).y = 0.381565479466644
                .cara(6).vertice(4).z = 0
                ' Face 7 lies on the x = -0.452562 side of the box as an inset rectangle covering
                ' y 0.0400..0.3273 and z 0.0572..0.2889.
                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.452562427024006
                .cara(7).vertice(1).y = 0.0400087615911113
                .cara(7).vertice(1).z = 0.0571738152327662
                .cara(7).vertice(2).x = -0.452562427024006
                .cara(7).vertice(2).y = 0.327346261591111
                .cara(7).vertice(2).z = 0.0571738152327662
                .cara(7).vertice(3).x = -0.452562427024006
                .cara(7).vertice(3).y = 0.327346261591111
                .cara(7).vertice(3).z = 0.288948815232766
                .cara(7).vertice(4).x = -0.452562427024006
                .cara(7).vertice(4).y = 0.0400087615911113
                .cara(7).vertice(4).z = 0.288948815232766

                Dim i As Integer
                Dim j As Integer
                ' Runs after every vertex is set so all faces receive the same mirror in x and
                ' shift in y; z is left unchanged.
                For i = 1 To .numero_de_caras
                    For j = 1 To .cara(i).numero_de_vertices
                        .cara(i).vertice(j).x = -.cara(i).vertice(j).x
                        ' The subtracted value is half the top y of 0.381565479466644, so the top
                        ' moves to 0.190782739733322 and the bottom (0.000565479466644) moves to
                        ' -0.190217260266678. Together with the x negation, the box spans x
                        ' -0.461838..0.452562, and face 7 moves to x = +0.452562.
                        .cara(i).vertice(j).y = .cara(i).vertice(j).y - 0.190782739733322
                    Next j
                Next i

            End With
        End With
    End Sub
    ''' <summary>
    ''' Registers the "TH212 Side" model with the same weight, power and radiator type as TH212 End,
    ''' but from the th212side resource and with an eight-face shape that is reflected instead of
    ''' shifted.
    ''' </summary>
    Private Shared Sub th212side()
        ' Holds the original x while it is swapped with y in the transform loop.
        Dim temp As Double
        Dim numero As Integer
        numero_de_modelos_speaker += 1
        numero = numero_de_modelos_speaker
        speakerModel(numero) = New Model("TH212 Side")
        speakerModel(numero).setPesoKg(Constantes.factorLibrasKg * 142.0)
        speakerModel(numero).setPowerRating(1400.0)
        With speakerModel(numero)
            .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
            Dim s As New System.IO.StringReader(My.Resources.th212side)
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(s, numero)
            s.Close()
            With .forma
                .numero_de_caras = 8
                .cara(1).numero_de_vertices = 4
                ' Face 1 is a small quadrilateral on z = 0, roughly 0.0026 by 0.0016 and not
                ' aligned with the axes, with vertices near x 0.197..0.200 and y -0.038..-0.035.
                .cara(1).vertice(1).x = 0.197722278612184
                .cara(1).vertice(1).y = -0.0379972843307525
                .cara(1).vertice(1).z = 0
                .cara(1).vertice(2).x = 0.199855752146684
                .cara(1).vertice(2).y = -0.0365668489435193
                .cara(1).vertice(2).z = 0
                .cara(1).vertice(3).x = 0.198971694458663
                .cara(1).vertice(3).y = -0.0352482897851
                .cara(1).vertice(3).z = 0
                .cara(1).vertice(4).x = 0.196838220924163
                .cara(1).vertice(4).y = -0.0366787251723332
                .cara(1).vertice(4).z = 0
                .cara(2).numero_de_vertices = 4
                ' Faces 2 to 7 repeat the same box extents as TH212 End: x -0.452562..0.461838, y
                ' 0.000565..0.381565, z 0..0.9144.
                .cara(2).vertice(1).x = 0.461837572975994
                .cara(2).vertice(1).y = 0.381565479466644
                .cara(2).vertice(1).z = 0.9144
                .cara(2).vertice(2).x = 0.461837572975994
                .cara(2).vertice(2).y = 0.381565479466644
                .cara(2).vertice(2).z = 0
                .cara(2).vertice(3).x = 0.461837572975994
                .cara(2).vertice(3).y = 0.000565479466643998
                .cara(2).vertice(3).z = 0
                .cara(2).vertice(4).x = 0.461837572975994
                .cara(2).vertice(4).y = 0.000565479466643998
                .cara(2).vertice(4).z = 0.9144
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = -0.452562427024006
                .cara(3).vertice(1).y = 0.381565479466644
                .cara(3).vertice(1).z = 0.9144
                .cara(3).vertice(2).x = -0.452562427024005
                .cara(3).vertice(2).y = 0.381565479466644
                .cara(3).vertice(2).z = 0
                .cara(3).vertice(3).x = 0.461837572975994
                .cara(3).vertice(3).y = 0.381565479466644
                .cara(3).vertice(3).z = 0
                .cara(3).vertice(4).x = 0.461837572975994
                .cara(3).vertice(4).y = 0.381565479466644
                .cara(3).vertice(4).z = 0.9144
                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = -0.452562427024005
                .cara(4).vertice(1).y = 0.000565479466643998
                .cara(4).vertice(1).z = 0
                .cara(4).vertice(2).x = -0.452562427024006
                .cara(4).vertice(2).y = 0.000565479466643998
                .cara(4).vertice(2).z = 0.9144
                .cara(4).vertice(3).x = 0.461837572975994
                .cara(4).vertice(3).y = 0.000565479466643998
                .cara(4).vertice(3).z = 0.9144
                .cara(4).vertice(4).x = 0.461837572975994
                .cara(4).vertice(4).y = 0.000565479466643998
                .cara(4).vertice(4).z = 0
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = -0.452562427024006
                .cara(5).vertice(1).y = 0.000565479466643998
                .cara(5).vertice(1).z = 0.9144
                .cara(5).vertice(2).x = -0.452562427024005
                .cara(5).vertice(2).y = 0.000565479466643998
                .cara(5).vertice(2).z = 0
                .cara(5).vertice(3).x = -0.452562427024005
                .cara(5).vertice(3).y = 0.381565479466644
                .cara(5).vertice(3).z = 0
                .cara(5).vertice(4).x = -0.452562427024006
                .cara(5).vertice(4).y = 0.381565479466644
                .cara(5).vertice(4).z = 0.9144
                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = 0.461837572975994
                .cara(6).vertice(1).y = 0.381565479466644
                .cara(6).vertice(1).z = 0.9144
                .cara(6).vertice(2).x = 0.461837572975994
                .cara(6).vertice(2).y = 0.000565479466643998
                .cara(6).vertice(2).z = 0.9144
                .cara(6).vertice(3).x = -0.452562427024006
                .cara(6).vertice(3).y = 0.000565479466643998
                .cara(6).vertice(3).z = 0.9144
                .cara(6).vertice(4).x = -0.452562427024006
                .cara(6).vertice(4).y = 0.381565479466644
                .cara(6).vertice(4).z = 0.9144
                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.452562427024005
                .cara(7).vertice(1).y = 0.381565479466644
                .cara(7).vertice(1).z = 0
                .cara(7).vertice(2).x = -0.452562427024005
                .cara(7).vertice(2).y = 0.000565479466643998
                .cara(7).vertice(2).z = 0
                .cara(7).vertice(3).x = 0.461837572975994
                .cara(7).vertice(3).y = 0.000565479466643998
                .cara(7).vertice(3).z = 0
                .cara(7).vertice(4).x = 0.461837572975994
                .cara(7).vertice(4).y = 0.381565479466644
                .cara(7).vertice(4).z = 0
                .cara(8).numero_de_vertices = 4
                ' Face 8 lies on the bottom plane y = 0.000565, covering x -0.4129..-0.0478 and z
                ' 0.0358..0.3104.
                .cara(8).vertice(1).x = -0.412901810889368
                .cara(8).vertice(1).y = 0.000565479466643998
                .cara(8).vertice(1).z = 0.310405505605293
                .cara(8).vertice(2).x = -0.0477768108893684
                .cara(8).vertice(2).y = 0.000565479466643998
                .cara(8).vertice(2).z = 0.310405505605293
                .cara(8).vertice(3).x = -0.0477768108893684
                .cara(8).vertice(3).y = 0.000565479466643998
                .cara(8).vertice(3).z = 0.0357680056052931
                .cara(8).vertice(4).x = -0.412901810889368
                .cara(8).vertice(4).y = 0.000565479466643998
                .cara(8).vertice(4).z = 0.0357680056052931

                Dim i As Integer
                Dim j As Integer
                ' Swapping x and y and then negating both maps (x, y) to (-y, -x), a reflection
                ' across the line y = -x. For example, (0.461838, 0.381565) becomes (-0.381565,
                ' -0.461838), so the box spans x -0.381565..-0.000565 and y -0.461838..0.452562,
                ' and face 8 ends on the plane x = -0.000565.
                For i = 1 To .numero_de_caras
                    For j = 1 To .cara(i).numero_de_vertices
                        'swap X Y
                        temp = .cara(i).vertice(j).x
                        .cara(i).vertice(j).x = .cara(i).vertice(j).y
                        .cara(i).vertice(j).y = temp
                        .cara(i).vertice(j).x = -.cara(i).vertice(j).x
                        .cara(i).vertice(j).y = -.cara(i).vertice(j).y
                    Next j
                Next i

            End With
        End With
    End Sub
    ''' <summary>
    ''' Registers the "TH112" model: generates its directivity pattern, derives per-band level
    ''' reductions from the on-axis values, normalises and upsamples the pattern, then builds a
    ''' mirrored box.
    ''' </summary>
    Private Shared Sub th112()
        Dim numero As Integer
        numero_de_modelos_speaker += 1
        numero = numero_de_modelos_speaker
        speakerModel(numero) = New Model("TH112")
        With speakerModel(numero)
            speakerModel(numero).setPesoKg(Constantes.factorLibrasKg * 137.0)
            speakerModel(numero).setPowerRating(400.0)
            .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
            ' Of the three routines, only this one sets a maximum SPL.
            .setMaxSpl(129.0)
            ' Fills .patron, which every step below reads, so it must run first. The steps below
            ' use band indices 1..31 and a second index 0..36, and treat only third-index values
            ' 0..36 as input.
            zzz_crear_patron_th112(speakerModel(numero))

            Dim temp As Double
            Dim i3 As Double
            ' Starts at -1000 so that any on-axis level above it becomes the maximum; the variable
            ' is a Double despite its name, so fractional levels are kept.
            i3 = -1000.0
            Dim j3 As Integer
            For j3 = 1 To 31
                If .patron(j3, 0, 0) > i3 Then i3 = .patron(j3, 0, 0)
            Next j3
            Dim i1 As Integer
            ' Each band's reduction is its on-axis level minus the maximum, so the loudest band
            ' gets 0 and the others are negative; for example, 120 with a maximum of 126 gives -6.
            For i1 = 1 To 31
                .reduccion_frecuencia(i1) = .patron(i1, 0, 0) - i3
            Next i1
            ' Replaces the reduction for the band returned for 20 with the band returned for 25
            ' minus 6; for example, -4 becomes -10.
            .reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(20)) = .reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(25)) - 6
            Dim i2 As Integer
            ' Overwrites every band from the one returned for 200 up to 31 with a cumulative 12
            ' drop per band. The loop must ascend because each step reads the value written for i2
            ' - 1; a previous band at -3 gives -15, -27, -39 and so on. The start index must be at
            ' least 2 so that i2 - 1 stays in range.
            For i2 = Constantes.get_numero_de_frecuencia_iso(200) To 31
                .reduccion_frecuencia(i2) = .reduccion_frecuencia(i2 - 1) - 12
            Next i2

            Dim i4 As Integer
            Dim j4 As Integer
            ' Only the row with middle index 0 is normalised to its on-axis value. temp is
            ' captured first because j4 = 0 sets patron(i4,0,0) to 0 on the first pass, and later
            ' angles would otherwise subtract 0.
            For i4 = 1 To 31
                temp = .patron(i4, 0, 0)
                For j4 = 0 To 36
                    .patron(i4, 0, j4) = .patron(i4, 0, j4) - temp
                Next j4
            Next i4
            Dim c As Integer
            Dim SG3 As Integer
            ' Spreads the 37 samples at third index 0..36 onto the even indices 0..72. Descending
            ' order reads each source before it is overwritten: c = 36 writes 72, down to c = 1
            ' writing 2. Ascending order would let c = 1 overwrite index 2 before c = 2 reads it.
            ' The array must hold third index 72.
            For SG3 = 1 To 31
                Dim Ig2 As Integer
                For Ig2 = 0 To 36
                    For c = 36 To 0 Step -1
                        .patron(SG3, Ig2, c * 2) = .patron(SG3, Ig2, c)
                    Next c
                Next Ig2
            Next SG3
            Dim k1 As Integer
            ' Fills each odd index 1..71 with the mean of its even neighbours, so values 0 and -3
            ' at indices 0 and 2 give -1.5 at index 1, halving the angular step.
            For k1 = 1 To 31
                Dim n2 As Integer
                For n2 = 0 To 36
                    For c = 1 To 71 Step 2
                        .patron(k1, n2, c) = (.patron(k1, n2, c - 1) + .patron(k1, n2, c + 1)) / 2.0
                    Next c
                Next n2
            Next k1
            Dim k2 As Integer
            ' Copies row 0 into every row 0..36 for third index 0..72, so the final pattern varies
            ' only with band and third index, and each row ends up with row 0's normalised,
            ' interpolated values.
            For k2 = 1 To 31
                Dim SG2 As Integer
                For SG2 = 0 To 36
                    For c = 0 To 72
                        .patron(k2, SG2, c) = .patron(k2, 0, c)
                    Next c
                Next SG2
            Next k2

            ' Faces 1 to 6 form a box spanning x 0..0.76708, y -0.2270125..0.2301875 and z
            ' 0..0.9652; x values of order 1e-16 lie effectively on the x = 0 plane.
            With .forma
                .numero_de_caras = 7
                .cara(1).numero_de_vertices = 4
                .cara(1).vertice(1).x = 0.76708
                .cara(1).vertice(1).y = 0.2301875
                .cara(1).vertice(1).z = 0.9652
                .cara(1).vertice(2).x = 0
                .cara(1).vertice(2).y = 0.2301875
                .cara(1).vertice(2).z = 0.9652
                .cara(1).vertice(3).x = 0
                .cara(1).vertice(3).y = -0.2270125
                .cara(1).vertice(3).z = 0.9652
                .cara(1).vertice(4).x = 0.76708
                .cara(1).vertice(4).y = -0.2270125
                .cara(1).vertice(4).z = 0.9652
                .cara(2).numero_de_vertices = 4
                .cara(2).vertice(1).x = 0.76708
                .cara(2).vertice(1).y = 0.2301875
                .cara(2).vertice(1).z = 0
                .cara(2).vertice(2).x = 0
                .cara(2).vertice(2).y = 0.2301875
                .cara(2).vertice(2).z = 0
                .cara(2).vertice(3).x = 0
                .cara(2).vertice(3).y = 0.2301875
                .cara(2).vertice(3).z = 0.9652
                .cara(2).vertice(4).x = 0.76708
                .cara(2).vertice(4).y = 0.2301875
                .cara(2).vertice(4).z = 0.9652
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = 0
                .cara(3).vertice(1).y = 0.2301875
                .cara(3).vertice(1).z = 0
                .cara(3).vertice(2).x = 1.80477854883065E-16
                .cara(3).vertice(2).y = -0.2270125
                .cara(3).vertice(2).z = 0
                .cara(3).vertice(3).x = 0
                .cara(3).vertice(3).y = -0.2270125
                .cara(3).vertice(3).z = 0.9652
                .cara(3).vertice(4).x = 0
                .cara(3).vertice(4).y = 0.2301875
                .cara(3).vertice(4).z = 0.9652
                .cara(4).numero_de_vertices = 4
                .cara(4).vertice(1).x = 1.80477854883065E-16
                .cara(4).vertice(1).y = -0.2270125
                .cara(4).vertice(1).z = 0
                .cara(4).vertice(2).x = 0.76708
                .cara(4).vertice(2).y = -0.2270125
                .cara(4).vertice(2).z = 0
                .cara(4).vertice(3).x = 0.76708
                .cara(4).vertice(3).y = -0.2270125
                .cara(4).vertice(3).z = 0.9652
                .cara(4).vertice(4).x = 0
                .cara(4).vertice(4).y = -0.2270125
                .cara(4).vertice(4).z = 0.9652
                .cara(5).numero_de_vertices = 4
                .cara(5).vertice(1).x = 0.76708
                .cara(5).vertice(1).y = -0.2270125
                .cara(5).vertice(1).z = 0
                .cara(5).vertice(2).x = 1.80477854883065E-16
                .cara(5).vertice(2).y = -0.2270125
                .cara(5).vertice(2).z = 0
                .cara(5).vertice(3).x = 0
                .cara(5).vertice(3).y = 0.2301875
                .cara(5).vertice(3).z = 0
                .cara(5).vertice(4).x = 0.76708
                .cara(5).vertice(4).y = 0.2301875
                .cara(5).vertice(4).z = 0
                .cara(6).numero_de_vertices = 4
                .cara(6).vertice(1).x = 0.76708
                .cara(6).vertice(1).y = 0.2301875
                .cara(6).vertice(1).z = 0.9652
                .cara(6).vertice(2).x = 0.76708
                .cara(6).vertice(2).y = -0.2270125
                .cara(6).vertice(2).z = 0.9652
                .cara(6).vertice(3).x = 0.76708
                .cara(6).vertice(3).y = -0.2270125
                .cara(6).vertice(3).z = 0
                .cara(6).vertice(4).x = 0.76708
                .cara(6).vertice(4).y = 0.2301875
                .cara(6).vertice(4).z = 0
                .cara(7).numero_de_vertices = 4
                ' Face 7 lies on the x = 0 side, covering y -0.189063..0.195112 and z
                ' 0.044685..0.444735.
                .cara(7).vertice(1).x = -7.58257654196212E-17
                .cara(7).vertice(1).y = 0.195112345057091
                .cara(7).vertice(1).z = 0.444735323612894
                .cara(7).vertice(2).x = -7.58257654196212E-17
                .cara(7).vertice(2).y = 0.195112345057091
                .cara(7).vertice(2).z = 0.0446853236128937
                .cara(7).vertice(3).x = 0
                .cara(7).vertice(3).y = -0.189062654942909
                .cara(7).vertice(3).z = 0.0446853236128937
                .cara(7).vertice(4).x = 0
                .cara(7).vertice(4).y = -0.189062654942909
                .cara(7).vertice(4).z = 0.444735323612894
                Dim i As Integer
                Dim j As Integer
                ' Only x is negated, so the box ends on x -0.76708..0 while face 7 stays on x = 0;
                ' y and z are unchanged, with no recentring as in TH212 End.
                For i = 1 To .numero_de_caras
                    For j = 1 To .cara(i).numero_de_vertices
                        .cara(i).vertice(j).x = -.cara(i).vertice(j).x
                    Next j
                Next i
            End With
        End With
    End Sub
End Class
