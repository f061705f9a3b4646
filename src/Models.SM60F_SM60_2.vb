' Registers two loudspeaker entries in the shared speakerModel table: a single cabinet (SM60F) and
' a two-cabinet cluster (SM60_2). Each routine claims the next slot by bumping the shared counter
' numero_de_modelos_speaker and builds a Model there. It sets the model's ratings, then feeds a
' text resource through lee_txt_y_cargalo_a_modelo_caja_numero for that slot. Only after that load
' does it replace the slot's forma with hand-entered polygon faces. In those faces x runs back
' from a front near 0, y runs across and z spans -0.265 to 0.265. The cluster's faces are the
' single cabinet's outline turned 30 degrees and mirrored across y = 0.
Imports System.Math
Imports OpenTK

Partial Public Class Models


    ''' <summary>
    ''' Appends the SM60F entry. Each call takes a fresh slot, so calling it twice leaves two SM60F
    ''' entries at different indices. The index it gets depends on how many models were registered
    ''' before it.
    ''' </summary>
    Private Shared Sub sm60f()
        ' The shared counter is both the running count and the index of the newest entry.
        ' Incrementing first means slot 1 is the first used, and speakerModel must already be
        ' large enough for the new value.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        ' The index is captured locally so every later step of this routine addresses the same
        ' slot, even though the counter is shared.
        Dim DelModelo As Integer = numero_de_modelos_speaker

        speakerModel(DelModelo) = New Model("SM60F")
        With speakerModel(DelModelo)
            ' The model keeps its own table index, so code holding only the Model can find its
            ' slot again.
            .numeroDeListaEnDirect = DelModelo
            .setMaxSpl(137)
            ' The weight is 50 times Constantes.factorLibrasKg, not a literal kilogram figure, so
            ' changing that constant changes this model's stored weight.
            .setPesoKg(Constantes.factorLibrasKg * 50)
            .setPowerRating(800)

            ' The SM60F reads the sm60 resource, the same name whose shape the SM60_2 entry refers
            ' to through its base-model name.
            Dim reader As New System.IO.StringReader(My.Resources.sm60)

            ' The loader fills slot DelModelo from the resource text. The forma assignments below
            ' come after this call so they win if the loader also writes forma; moving them above
            ' it could let the load overwrite them.
            lee_txt_y_cargalo_a_modelo_caja_numero(reader, DelModelo)
            ' The reader is closed once the load returns; the text is not read again.
            reader.Close()

            'necesitamos redefinir la profundidad de la caja
            With .forma
                ' The radiating point sits on the centre line (y = 0, z = 0) behind the rear
                ' panel. The sloped top and bottom panels run from y = ±0.265 at x = -0.05 to y =
                ' ±0.075 at x = -0.39, a slope of 0.19 / 0.34 ≈ 0.559. Carried on to y = 0 they
                ' meet about 0.075 / 0.559 ≈ 0.134 further back, at x ≈ -0.524, close to the -0.52
                ' used here.
                .vertice_radiante.y = 0.0#
                ' Every x value in this shape carries the same tiny offset of about 6.6e-9 from a
                ' round figure (0, -0.05, -0.39, -0.52), so depth differences between points are
                ' the round differences.
                .vertice_radiante.x = -0.519999993443489#
                .vertice_radiante.z = 0.0#
                ' The face count is set explicitly so the shape ends at the ten faces written
                ' here, whatever count the loaded data held.
                .numero_de_caras = 10
                ' Face 1 is the side at z = +0.265, traced as the cabinet profile. It runs from
                ' the 0.05-deep front strip, down the sloped top to the rear face at x ≈ -0.39,
                ' and back along the lower slope.
                .cara(1).numero_de_vertices = 7
                .cara(1).vertice(1).x = -0.0499999934434891#
                .cara(1).vertice(1).y = -0.265#
                .cara(1).vertice(1).z = 0.265#
                .cara(1).vertice(2).x = 6.55651091752141E-09#
                .cara(1).vertice(2).y = -0.265#
                .cara(1).vertice(2).z = 0.265#
                .cara(1).vertice(3).x = 6.55651091752141E-09#
                .cara(1).vertice(3).y = 0.265#
                .cara(1).vertice(3).z = 0.265#
                .cara(1).vertice(4).x = -0.0499999934434891#
                .cara(1).vertice(4).y = 0.265#
                .cara(1).vertice(4).z = 0.265#
                ' Vertices 5 and 6 are two points 0.0007 apart in x near the top rear corner (y
                ' 0.07378 and 0.0742). Face 4 and face 7 reuse them, so edits here must be copied
                ' there to keep the edges shared.
                .cara(1).vertice(5).x = -0.389299993443489#
                .cara(1).vertice(5).y = 0.07378#
                .cara(1).vertice(5).z = 0.265#
                .cara(1).vertice(6).x = -0.389999993443489#
                .cara(1).vertice(6).y = 0.0742#
                .cara(1).vertice(6).z = 0.265#
                .cara(1).vertice(7).x = -0.389999993443489#
                .cara(1).vertice(7).y = -0.075#
                .cara(1).vertice(7).z = 0.265#
                ' Face 2 is the bottom strip of the front section: y = -0.265, x from about 0 to
                ' -0.05, across the full z width.
                .cara(2).numero_de_vertices = 4
                .cara(2).vertice(1).x = 6.55651091752141E-09#
                .cara(2).vertice(1).y = -0.265#
                .cara(2).vertice(1).z = 0.265#
                .cara(2).vertice(2).x = -0.0499999934434891#
                .cara(2).vertice(2).y = -0.265#
                .cara(2).vertice(2).z = 0.265#
                .cara(2).vertice(3).x = -0.0499999934434891#
                .cara(2).vertice(3).y = -0.265#
                .cara(2).vertice(3).z = -0.265#
                .cara(2).vertice(4).x = 6.55651091752141E-09#
                .cara(2).vertice(4).y = -0.265#
                .cara(2).vertice(4).z = -0.265#
                ' Face 3 is the lower sloped panel from (x -0.05, y -0.265) to (x -0.39, y
                ' -0.075). It narrows the cabinet from 0.53 high at the front to 0.15 at the rear.
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = -0.389999993443489#
                .cara(3).vertice(1).y = -0.075#
                .cara(3).vertice(1).z = -0.265#
                .cara(3).vertice(2).x = -0.0499999934434891#
                .cara(3).vertice(2).y = -0.265#
                .cara(3).vertice(2).z = -0.265#
                .cara(3).vertice(3).x = -0.0499999934434891#
                .cara(3).vertice(3).y = -0.265#
                .cara(3).vertice(3).z = 0.265#
                .cara(3).vertice(4).x = -0.389999993443489#
                .cara(3).vertice(4).y = -0.075#
                .cara(3).vertice(4).z = 0.265#
                ' Face 4 is a thin triangle on the z = -0.265 side built from the same
                ' near-coincident corner points as face 1's vertices 5 and 6.
                .cara(4).numero_de_vertices = 3
                .cara(4).vertice(1).x = -0.389999993443489#
                .cara(4).vertice(1).y = 0.0742#
                .cara(4).vertice(1).z = -0.265#
                .cara(4).vertice(2).x = -0.389299993443489#
                .cara(4).vertice(2).y = 0.07378#
                .cara(4).vertice(2).z = -0.265#
                .cara(4).vertice(3).x = -0.389999993443489#
                .cara(4).vertice(3).y = -0.075#
                .cara(4).vertice(3).z = -0.265#
                ' Face 5 is the opposite side at z = -0.265 with six vertices, tracing the same
                ' profile as face 1 in the reverse direction.
                .cara(5).numero_de_vertices = 6
                .cara(5).vertice(1).x = -0.0499999934434891#
                .cara(5).vertice(1).y = -0.265#
                .cara(5).vertice(1).z = -0.265#
                .cara(5).vertice(2).x = -0.389999993443489#
                .cara(5).vertice(2).y = -0.075#
                .cara(5).vertice(2).z = -0.265#
                .cara(5).vertice(3).x = -0.389299993443489#
                .cara(5).vertice(3).y = 0.07378#
                .cara(5).vertice(3).z = -0.265#
                .cara(5).vertice(4).x = -0.0499999934434891#
                .cara(5).vertice(4).y = 0.265#
                .cara(5).vertice(4).z = -0.265#
                .cara(5).vertice(5).x = 6.55651091752141E-09#
                .cara(5).vertice(5).y = 0.265#
                .cara(5).vertice(5).z = -0.265#
                .cara(5).vertice(6).x = 6.55651091752141E-09#
                .cara(5).vertice(6).y = -0.265#
                .cara(5).vertice(6).z = -0.265#
                ' Face 6 is the rear panel at x ≈ -0.39, 0.15 tall (y -0.075 to 0.075). It carries
                ' the extra point at y = 0.0742 on the +z edge so its outline meets the side
                ' faces' corner points.
                .cara(6).numero_de_vertices = 6
                .cara(6).vertice(1).x = -0.389999993443489#
                .cara(6).vertice(1).y = 0.0742#
                .cara(6).vertice(1).z = -0.265#
                .cara(6).vertice(2).x = -0.389999993443489#
                .cara(6).vertice(2).y = -0.075#
                .cara(6).vertice(2).z = -0.265#
                .cara(6).vertice(3).x = -0.389999993443489#
                .cara(6).vertice(3).y = -0.075#
                .cara(6).vertice(3).z = 0.265#
                .cara(6).vertice(4).x = -0.389999993443489#
                .cara(6).vertice(4).y = 0.0742#
                .cara(6).vertice(4).z = 0.265#
                .cara(6).vertice(5).x = -0.389999993443489#
                .cara(6).vertice(5).y = 0.075#
                .cara(6).vertice(5).z = 0.265#
                .cara(6).vertice(6).x = -0.389999993443489#
                .cara(6).vertice(6).y = 0.075#
                .cara(6).vertice(6).z = -0.265#
                ' Face 7 is a small quad on the z = +0.265 side, closing the region between the
                ' upper slope's rear end and the near-coincident corner points.
                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.0499999934434891#
                .cara(7).vertice(1).y = 0.265#
                .cara(7).vertice(1).z = 0.265#
                .cara(7).vertice(2).x = -0.389999993443489#
                .cara(7).vertice(2).y = 0.075#
                .cara(7).vertice(2).z = 0.265#
                .cara(7).vertice(3).x = -0.389999993443489#
                .cara(7).vertice(3).y = 0.0742#
                .cara(7).vertice(3).z = 0.265#
                .cara(7).vertice(4).x = -0.389299993443489#
                .cara(7).vertice(4).y = 0.07378#
                .cara(7).vertice(4).z = 0.265#
                ' Face 8 is the upper sloped panel, the mirror in y of face 3.
                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.389999993443489#
                .cara(8).vertice(1).y = 0.075#
                .cara(8).vertice(1).z = 0.265#
                .cara(8).vertice(2).x = -0.0499999934434891#
                .cara(8).vertice(2).y = 0.265#
                .cara(8).vertice(2).z = 0.265#
                .cara(8).vertice(3).x = -0.0499999934434891#
                .cara(8).vertice(3).y = 0.265#
                .cara(8).vertice(3).z = -0.265#
                .cara(8).vertice(4).x = -0.389999993443489#
                .cara(8).vertice(4).y = 0.075#
                .cara(8).vertice(4).z = -0.265#
                ' Face 9 is the top strip of the front section, the mirror in y of face 2.
                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = 6.55651091752141E-09#
                .cara(9).vertice(1).y = 0.265#
                .cara(9).vertice(1).z = -0.265#
                .cara(9).vertice(2).x = -0.0499999934434891#
                .cara(9).vertice(2).y = 0.265#
                .cara(9).vertice(2).z = -0.265#
                .cara(9).vertice(3).x = -0.0499999934434891#
                .cara(9).vertice(3).y = 0.265#
                .cara(9).vertice(3).z = 0.265#
                .cara(9).vertice(4).x = 6.55651091752141E-09#
                .cara(9).vertice(4).y = 0.265#
                .cara(9).vertice(4).z = 0.265#
                ' Face 10 is the front baffle at x ≈ 0, a square 0.53 by 0.53 (y and z each from
                ' -0.265 to 0.265).
                .cara(10).numero_de_vertices = 4
                .cara(10).vertice(1).x = 6.55651091752141E-09#
                .cara(10).vertice(1).y = -0.265#
                .cara(10).vertice(1).z = -0.265#
                .cara(10).vertice(2).x = 6.55651091752141E-09#
                .cara(10).vertice(2).y = 0.265#
                .cara(10).vertice(2).z = -0.265#
                .cara(10).vertice(3).x = 6.55651091752141E-09#
                .cara(10).vertice(3).y = 0.265#
                .cara(10).vertice(3).z = 0.265#
                .cara(10).vertice(4).x = 6.55651091752141E-09#
                .cara(10).vertice(4).y = -0.265#
                .cara(10).vertice(4).z = 0.265#
            End With
        End With
    End Sub

    ''' <summary>
    ''' Appends the SM60_2 entry, a cluster of two cabinets, to the same table. It follows the same
    ''' claim-slot, set-ratings, load, then overwrite-shape order as sm60f.
    ''' </summary>
    Private Shared Sub sm60_2()
        ' The same shared counter is used, so the SM60F and SM60_2 entries get consecutive indices
        ' in whatever order the two routines are called.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1
        Dim DelModelo As Integer = numero_de_modelos_speaker

        speakerModel(DelModelo) = New Model("SM60_2")
        With speakerModel(DelModelo)
            .numeroDeListaEnDirect = DelModelo
            ' The cluster is rated 16 above the single cabinet (153 against 137). Its weight and
            ' power figures are the same values the single cabinet uses.
            .setMaxSpl(153)
            .setPesoKg(Constantes.factorLibrasKg * 50)
            .setPowerRating(800)
            ' Marking the entry as CLUSTER_2 and naming "SM60" as its base ties this entry to the
            ' single-cabinet model by name. The base name must match the name used elsewhere for
            ' that link to hold.
            .setTipoCluster(Model.CLUSTER_2)
            .nombreModeloBaseDeCluster = "SM60"

            ' The cluster loads its own resource, sm60_2, rather than the single cabinet's.
            Dim reader As New System.IO.StringReader(My.Resources.sm60_2)

            lee_txt_y_cargalo_a_modelo_caja_numero(reader, DelModelo)
            reader.Close()
            ' This addresses the same object as the enclosing With, written out in full. Unlike
            ' sm60f, no radiating point is assigned here.
            With speakerModel(DelModelo).forma
                ' The sixteen faces are the SM60F outline turned by 30 degrees about z, centred at
                ' (x -0.1325, y 0.255), plus its mirror below y = 0. For example, the single
                ' cabinet's rear corner (-0.39, 0.075) becomes -0.39·cos30 - 0.075·sin30 - 0.1325
                ' ≈ -0.5077 and -0.39·sin30 + 0.075·cos30 + 0.255 ≈ 0.125. That matches vertex 4
                ' and 5 values below.
                .numero_de_caras = 16
                .cara(1).numero_de_vertices = 7
                ' Face 1 is the upper cabinet's rear panel, a vertical face spanning both z
                ' planes. Its first point sits on y = 0 (the -5.9e-17 is zero up to rounding),
                ' where the rear panel line crosses the mirror plane.
                .cara(1).vertice(1).x = -0.435608910249114#
                .cara(1).vertice(1).y = -5.88668003231874E-17#
                .cara(1).vertice(1).z = 0.265#
                ' The upper cabinet's lower rear corner, (-0.39, -0.075) after the turn, lands at
                ' y ≈ -0.005, just past y = 0. The two cabinets therefore overlap slightly, and
                ' the faces are cut at the crossing point x ≈ -0.4356.
                .cara(1).vertice(2).x = -0.432749929841767#
                .cara(1).vertice(2).y = -0.00495189932336843#
                .cara(1).vertice(2).z = 0.265#
                .cara(1).vertice(3).x = -0.432749929841767#
                .cara(1).vertice(3).y = -0.00495189932336843#
                .cara(1).vertice(3).z = -0.265#
                .cara(1).vertice(4).x = -0.507349929841767#
                .cara(1).vertice(4).y = 0.12425909092127#
                .cara(1).vertice(4).z = -0.265#
                .cara(1).vertice(5).x = -0.507749929841767#
                .cara(1).vertice(5).y = 0.124951911244297#
                .cara(1).vertice(5).z = -0.265#
                .cara(1).vertice(6).x = -0.507749929841767#
                .cara(1).vertice(6).y = 0.124951911244297#
                .cara(1).vertice(6).z = 0.265#
                .cara(1).vertice(7).x = -0.507349929841767#
                .cara(1).vertice(7).y = 0.12425909092127#
                .cara(1).vertice(7).z = 0.265#
                ' Face 2 is the upper cabinet's side at z = +0.265, with eight points following
                ' its turned profile plus the y = 0 cut point.
                .cara(2).numero_de_vertices = 8
                .cara(2).vertice(1).x = -0.432749929841767#
                .cara(2).vertice(1).y = -0.00495189932336843#
                .cara(2).vertice(1).z = 0.265#
                .cara(2).vertice(2).x = -0.435608910249114#
                .cara(2).vertice(2).y = -5.88668003231874E-17#
                .cara(2).vertice(2).z = 0.265#
                .cara(2).vertice(3).x = -0.507349929841767#
                .cara(2).vertice(3).y = 0.12425909092127#
                .cara(2).vertice(3).z = 0.265#
                .cara(2).vertice(4).x = -0.506533712059118#
                .cara(2).vertice(4).y = 0.12424536025168#
                .cara(2).vertice(4).z = 0.265#
                .cara(2).vertice(5).x = -0.308301292555058#
                .cara(2).vertice(5).y = 0.459496737963341#
                .cara(2).vertice(5).z = 0.265#
                .cara(2).vertice(6).x = -0.265000022365836#
                .cara(2).vertice(6).y = 0.484496737963341#
                .cara(2).vertice(6).z = 0.265#
                ' The front edge runs from (0, 0.0255) to (-0.265, 0.4845): 0.265 across and 0.459
                ' up, a length of √(0.265² + 0.459²) ≈ 0.53. That is the same 0.53 front width as
                ' the single cabinet, tilted 30 degrees.
                .cara(2).vertice(7).x = -2.23658362941137E-08#
                .cara(2).vertice(7).y = 0.0255032739575882#
                .cara(2).vertice(7).z = 0.265#
                ' This point is the single cabinet's 0.05-deep front strip turned 30 degrees:
                ' 0.05·cos30 ≈ 0.0433 back and 0.05·sin30 = 0.025 down from the baffle corner.
                .cara(2).vertice(8).x = -0.0433012925550583#
                .cara(2).vertice(8).y = 0.000503273957588285#
                .cara(2).vertice(8).z = 0.265#
                ' Face 3 is a thin sliver at z = +0.265 lying within about 0.005 of y = 0. It runs
                ' along the lower cabinet's inner sloped panel, which ends up almost level after
                ' the 30 degree turn.
                .cara(3).numero_de_vertices = 4
                .cara(3).vertice(1).x = -0.432749929841767#
                .cara(3).vertice(1).y = 0.00495189932336845#
                .cara(3).vertice(1).z = 0.265#
                .cara(3).vertice(2).x = -0.433149929841767#
                .cara(3).vertice(2).y = 0.00425907900034089#
                .cara(3).vertice(2).z = 0.265#
                .cara(3).vertice(3).x = -0.432753712059118#
                .cara(3).vertice(3).y = 0.00354534833075143#
                .cara(3).vertice(3).z = 0.265#
                .cara(3).vertice(4).x = -0.0433012925550583#
                .cara(3).vertice(4).y = -0.000503273957588229#
                .cara(3).vertice(4).z = 0.265#
                ' Face 4 is the lower cabinet's rear panel, the mirror of face 1, again cut at the
                ' shared y = 0 point.
                .cara(4).numero_de_vertices = 7
                .cara(4).vertice(1).x = -0.433149929841767#
                .cara(4).vertice(1).y = 0.00425907900034089#
                .cara(4).vertice(1).z = 0.265#
                .cara(4).vertice(2).x = -0.432749929841767#
                .cara(4).vertice(2).y = 0.00495189932336845#
                .cara(4).vertice(2).z = 0.265#
                .cara(4).vertice(3).x = -0.432749929841767#
                .cara(4).vertice(3).y = 0.00495189932336845#
                .cara(4).vertice(3).z = -0.265#
                .cara(4).vertice(4).x = -0.433149929841767#
                .cara(4).vertice(4).y = 0.00425907900034089#
                .cara(4).vertice(4).z = -0.265#
                .cara(4).vertice(5).x = -0.507749929841767#
                .cara(4).vertice(5).y = -0.124951911244297#
                .cara(4).vertice(5).z = -0.265#
                .cara(4).vertice(6).x = -0.507749929841767#
                .cara(4).vertice(6).y = -0.124951911244297#
                .cara(4).vertice(6).z = 0.265#
                .cara(4).vertice(7).x = -0.435608910249114#
                .cara(4).vertice(7).y = -5.88668003231874E-17#
                .cara(4).vertice(7).z = 0.265#
                ' Face 5 is the lower cabinet's side at z = +0.265, the mirror of face 2 with its
                ' points in the same winding order.
                .cara(5).numero_de_vertices = 8
                .cara(5).vertice(1).x = -0.433149929841767#
                .cara(5).vertice(1).y = 0.00425907900034089#
                .cara(5).vertice(1).z = 0.265#
                .cara(5).vertice(2).x = -0.435608910249114#
                .cara(5).vertice(2).y = -5.88668003231874E-17#
                .cara(5).vertice(2).z = 0.265#
                .cara(5).vertice(3).x = -0.507749929841767#
                .cara(5).vertice(3).y = -0.124951911244297#
                .cara(5).vertice(3).z = 0.265#
                .cara(5).vertice(4).x = -0.308301292555058#
                .cara(5).vertice(4).y = -0.459496737963341#
                .cara(5).vertice(4).z = 0.265#
                .cara(5).vertice(5).x = -0.265000022365836#
                .cara(5).vertice(5).y = -0.484496737963341#
                .cara(5).vertice(5).z = 0.265#
                .cara(5).vertice(6).x = -2.23658362941137E-08#
                .cara(5).vertice(6).y = -0.0255032739575882#
                .cara(5).vertice(6).z = 0.265#
                .cara(5).vertice(7).x = -0.0433012925550583#
                .cara(5).vertice(7).y = -0.000503273957588229#
                .cara(5).vertice(7).z = 0.265#
                .cara(5).vertice(8).x = -0.432753712059118#
                .cara(5).vertice(8).y = 0.00354534833075143#
                .cara(5).vertice(8).z = 0.265#
                ' Face 6 is the lower cabinet's side at z = -0.265.
                .cara(6).numero_de_vertices = 7
                .cara(6).vertice(1).x = -0.265000022365836#
                .cara(6).vertice(1).y = -0.484496737963341#
                .cara(6).vertice(1).z = -0.265#
                .cara(6).vertice(2).x = -0.308301292555058#
                .cara(6).vertice(2).y = -0.459496737963341#
                .cara(6).vertice(2).z = -0.265#
                .cara(6).vertice(3).x = -0.507749929841767#
                .cara(6).vertice(3).y = -0.124951911244297#
                .cara(6).vertice(3).z = -0.265#
                .cara(6).vertice(4).x = -0.433149929841767#
                .cara(6).vertice(4).y = 0.00425907900034089#
                .cara(6).vertice(4).z = -0.265#
                .cara(6).vertice(5).x = -0.432753712059118#
                .cara(6).vertice(5).y = 0.00354534833075143#
                .cara(6).vertice(5).z = -0.265#
                .cara(6).vertice(6).x = -0.0433012925550583#
                .cara(6).vertice(6).y = -0.000503273957588229#
                .cara(6).vertice(6).z = -0.265#
                .cara(6).vertice(7).x = -2.23658362941137E-08#
                .cara(6).vertice(7).y = -0.0255032739575882#
                .cara(6).vertice(7).z = -0.265#
                ' Face 7 is the lower cabinet's outer front strip, 0.05 long: (0.0433, 0.025)
                ' between its ends.
                .cara(7).numero_de_vertices = 4
                .cara(7).vertice(1).x = -0.308301292555058#
                .cara(7).vertice(1).y = -0.459496737963341#
                .cara(7).vertice(1).z = -0.265#
                .cara(7).vertice(2).x = -0.265000022365836#
                .cara(7).vertice(2).y = -0.484496737963341#
                .cara(7).vertice(2).z = -0.265#
                .cara(7).vertice(3).x = -0.265000022365836#
                .cara(7).vertice(3).y = -0.484496737963341#
                .cara(7).vertice(3).z = 0.265#
                .cara(7).vertice(4).x = -0.308301292555058#
                .cara(7).vertice(4).y = -0.459496737963341#
                .cara(7).vertice(4).z = 0.265#
                ' Face 8 is the lower cabinet's outer sloped panel, running from its rear corner
                ' to the end of that strip.
                .cara(8).numero_de_vertices = 4
                .cara(8).vertice(1).x = -0.507749929841767#
                .cara(8).vertice(1).y = -0.124951911244297#
                .cara(8).vertice(1).z = -0.265#
                .cara(8).vertice(2).x = -0.308301292555058#
                .cara(8).vertice(2).y = -0.459496737963341#
                .cara(8).vertice(2).z = -0.265#
                .cara(8).vertice(3).x = -0.308301292555058#
                .cara(8).vertice(3).y = -0.459496737963341#
                .cara(8).vertice(3).z = 0.265#
                .cara(8).vertice(4).x = -0.507749929841767#
                .cara(8).vertice(4).y = -0.124951911244297#
                .cara(8).vertice(4).z = 0.265#
                ' Face 9 is a small quad on the upper cabinet's z = +0.265 side, closing the gap
                ' at the rear corner left by the near-coincident points at y ≈ 0.1242 and 0.1250.
                .cara(9).numero_de_vertices = 4
                .cara(9).vertice(1).x = -0.507749929841767#
                .cara(9).vertice(1).y = 0.124951911244297#
                .cara(9).vertice(1).z = 0.265#
                .cara(9).vertice(2).x = -0.308301292555058#
                .cara(9).vertice(2).y = 0.459496737963341#
                .cara(9).vertice(2).z = 0.265#
                .cara(9).vertice(3).x = -0.506533712059118#
                .cara(9).vertice(3).y = 0.12424536025168#
                .cara(9).vertice(3).z = 0.265#
                .cara(9).vertice(4).x = -0.507349929841767#
                .cara(9).vertice(4).y = 0.12425909092127#
                .cara(9).vertice(4).z = 0.265#
                ' Face 10 is the upper cabinet's outer sloped panel, the mirror of face 8.
                .cara(10).numero_de_vertices = 4
                .cara(10).vertice(1).x = -0.308301292555058#
                .cara(10).vertice(1).y = 0.459496737963341#
                .cara(10).vertice(1).z = 0.265#
                .cara(10).vertice(2).x = -0.507749929841767#
                .cara(10).vertice(2).y = 0.124951911244297#
                .cara(10).vertice(2).z = 0.265#
                .cara(10).vertice(3).x = -0.507749929841767#
                .cara(10).vertice(3).y = 0.124951911244297#
                .cara(10).vertice(3).z = -0.265#
                .cara(10).vertice(4).x = -0.308301292555058#
                .cara(10).vertice(4).y = 0.459496737963341#
                .cara(10).vertice(4).z = -0.265#
                ' Face 11 is the upper cabinet's outer front strip, the mirror of face 7.
                .cara(11).numero_de_vertices = 4
                .cara(11).vertice(1).x = -0.265000022365836#
                .cara(11).vertice(1).y = 0.484496737963341#
                .cara(11).vertice(1).z = 0.265#
                .cara(11).vertice(2).x = -0.308301292555058#
                .cara(11).vertice(2).y = 0.459496737963341#
                .cara(11).vertice(2).z = 0.265#
                .cara(11).vertice(3).x = -0.308301292555058#
                .cara(11).vertice(3).y = 0.459496737963341#
                .cara(11).vertice(3).z = -0.265#
                .cara(11).vertice(4).x = -0.265000022365836#
                .cara(11).vertice(4).y = 0.484496737963341#
                .cara(11).vertice(4).z = -0.265#
                ' Face 12 is the upper cabinet's side at z = -0.265, matching face 2 on the other
                ' z plane.
                .cara(12).numero_de_vertices = 7
                .cara(12).vertice(1).x = -0.265000022365836#
                .cara(12).vertice(1).y = 0.484496737963341#
                .cara(12).vertice(1).z = -0.265#
                .cara(12).vertice(2).x = -0.308301292555058#
                .cara(12).vertice(2).y = 0.459496737963341#
                .cara(12).vertice(2).z = -0.265#
                .cara(12).vertice(3).x = -0.506533712059118#
                .cara(12).vertice(3).y = 0.12424536025168#
                .cara(12).vertice(3).z = -0.265#
                .cara(12).vertice(4).x = -0.507349929841767#
                .cara(12).vertice(4).y = 0.12425909092127#
                .cara(12).vertice(4).z = -0.265#
                .cara(12).vertice(5).x = -0.432749929841767#
                .cara(12).vertice(5).y = -0.00495189932336843#
                .cara(12).vertice(5).z = -0.265#
                .cara(12).vertice(6).x = -0.0433012925550583#
                .cara(12).vertice(6).y = 0.000503273957588285#
                .cara(12).vertice(6).z = -0.265#
                .cara(12).vertice(7).x = -2.23658362941137E-08#
                .cara(12).vertice(7).y = 0.0255032739575882#
                .cara(12).vertice(7).z = -0.265#
                ' Face 13 is the lower cabinet's inner front strip, from (0, -0.0255) back to
                ' (-0.0433, -0.0005).
                .cara(13).numero_de_vertices = 4
                .cara(13).vertice(1).x = -0.0433012925550583#
                .cara(13).vertice(1).y = -0.000503273957588229#
                .cara(13).vertice(1).z = 0.265#
                .cara(13).vertice(2).x = -2.23658362941137E-08#
                .cara(13).vertice(2).y = -0.0255032739575882#
                .cara(13).vertice(2).z = 0.265#
                .cara(13).vertice(3).x = -2.23658362941137E-08#
                .cara(13).vertice(3).y = -0.0255032739575882#
                .cara(13).vertice(3).z = -0.265#
                .cara(13).vertice(4).x = -0.0433012925550583#
                .cara(13).vertice(4).y = -0.000503273957588229#
                .cara(13).vertice(4).z = -0.265#
                ' Face 14 is the upper cabinet's front baffle, the 0.53-wide edge turned 30
                ' degrees, spanning the full z height.
                .cara(14).numero_de_vertices = 4
                .cara(14).vertice(1).x = -0.265000022365836#
                .cara(14).vertice(1).y = 0.484496737963341#
                .cara(14).vertice(1).z = -0.265#
                .cara(14).vertice(2).x = -2.23658362941137E-08#
                .cara(14).vertice(2).y = 0.0255032739575882#
                .cara(14).vertice(2).z = -0.265#
                .cara(14).vertice(3).x = -2.23658362941137E-08#
                .cara(14).vertice(3).y = 0.0255032739575882#
                .cara(14).vertice(3).z = 0.265#
                .cara(14).vertice(4).x = -0.265000022365836#
                .cara(14).vertice(4).y = 0.484496737963341#
                .cara(14).vertice(4).z = 0.265#
                ' Face 15 is the lower cabinet's front baffle, the mirror of face 14.
                .cara(15).numero_de_vertices = 4
                .cara(15).vertice(1).x = -0.265000022365836#
                .cara(15).vertice(1).y = -0.484496737963341#
                .cara(15).vertice(1).z = -0.265#
                .cara(15).vertice(2).x = -2.23658362941137E-08#
                .cara(15).vertice(2).y = -0.0255032739575882#
                .cara(15).vertice(2).z = -0.265#
                .cara(15).vertice(3).x = -2.23658362941137E-08#
                .cara(15).vertice(3).y = -0.0255032739575882#
                .cara(15).vertice(3).z = 0.265#
                .cara(15).vertice(4).x = -0.265000022365836#
                .cara(15).vertice(4).y = -0.484496737963341#
                .cara(15).vertice(4).z = 0.265#
                ' Face 16 is the upper cabinet's inner front strip, the mirror of face 13. Its
                ' points must stay equal to the baffle and side faces' corner values so the edges
                ' meet.
                .cara(16).numero_de_vertices = 4
                .cara(16).vertice(1).x = -2.23658362941137E-08#
                .cara(16).vertice(1).y = 0.0255032739575882#
                .cara(16).vertice(1).z = -0.265#
                .cara(16).vertice(2).x = -0.0433012925550583#
                .cara(16).vertice(2).y = 0.000503273957588285#
                .cara(16).vertice(2).z = -0.265#
                .cara(16).vertice(3).x = -0.0433012925550583#
                .cara(16).vertice(3).y = 0.000503273957588285#
                .cara(16).vertice(3).z = 0.265#
                .cara(16).vertice(4).x = -2.23658362941137E-08#
                .cara(16).vertice(4).y = 0.0255032739575882#
                .cara(16).vertice(4).z = 0.265#
            End With
        End With
    End Sub

End Class
