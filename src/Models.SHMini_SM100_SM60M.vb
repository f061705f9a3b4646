' Registers three speaker models, each in the next free slot of the shared speakerModel table, and
' builds each one's enclosure as a hand-written wireframe of flat faces. Every routine follows the
' same order: raise the shared counter numero_de_modelos_speaker, create the Model at that index
' with its fixed ratings, feed an embedded text resource to a loader that receives the same index,
' then read the model's forma and overwrite its face count and vertex coordinates. The index comes
' from the shared counter, so the slot a model gets depends on the order in which these private
' routines are called. Calling a routine twice adds a second entry instead of replacing the first.
' sm60m uses a different loader from the other two and also sets vertice_radiante.
Partial Public Class Models
    Private Shared Sub shmini()
        ' The counter is raised before it is read, so afterwards it holds the index of the model
        ' just added. speakerModel must already accept this new index.
        numero_de_modelos_speaker += 1
        Dim caja As Model
        Dim forma As Wireframe
        Dim numero As Integer = numero_de_modelos_speaker
        speakerModel(numero) = New Model("SH MINI")
        ' The model stores its own slot number, so code holding only the Model can still find its
        ' position in speakerModel.
        speakerModel(numero).numeroDeListaEnDirect = numero
        speakerModel(numero).setMaxSpl(129)
        ' Weight is given as 23 times Constantes.factorLibrasKg rather than as a literal, so
        ' changing that constant changes the weight of every model built this way.
        speakerModel(numero).setPesoKg(Constantes.factorLibrasKg * 23)
        speakerModel(numero).setPowerRating(200)

        ' The enclosure's text data comes from the embedded resource shmini. Wrapping it in a
        ' StringReader lets the loader consume it as an ordinary TextReader.
        Dim txr As New System.IO.StringReader(My.Resources.shmini)
        ' The loader receives the slot index, not the Model, so it must run after
        ' speakerModel(numero) has been created above.
        lee_txt_y_cargalo_a_modelo_caja_numero(txr, numero)
        txr.Close()

        caja = speakerModel(numero)
        ' forma is fetched only after the loader has run. The faces below are therefore written
        ' onto whatever wireframe the model holds at that point, and they replace any earlier
        ' values in faces 1 to 7.
        forma = speakerModel(numero).forma
        ' Each coordinate is written as a value divided by 100 and narrowed with CSng. The
        ' resulting shape spans x from -0.27178 to 0, and y and z from -0.127 to 0.127.
        forma.numero_de_caras = 7
        ' Face 1 is the pentagon on the plane y = -0.127. Vertex 3 at z = 0 and vertex 4 at x =
        ' -0.13589 (half of 0.27178) mark where one back corner is cut off.
        forma.cara(1).numero_de_vertices = 5
        forma.cara(1).vertice(1).x = 0
        forma.cara(1).vertice(1).y = CSng(-12.7 / 100)
        forma.cara(1).vertice(1).z = CSng(-12.7 / 100)
        forma.cara(1).vertice(2).x = CSng(-27.178 / 100)
        forma.cara(1).vertice(2).y = CSng(-12.7 / 100)
        forma.cara(1).vertice(2).z = CSng(-12.7 / 100)
        forma.cara(1).vertice(3).x = CSng(-27.178 / 100)
        forma.cara(1).vertice(3).y = CSng(-12.7 / 100)
        forma.cara(1).vertice(3).z = 0
        forma.cara(1).vertice(4).x = CSng(-13.589 / 100)
        forma.cara(1).vertice(4).y = CSng(-12.7 / 100)
        forma.cara(1).vertice(4).z = CSng(12.7 / 100)
        forma.cara(1).vertice(5).x = 0
        forma.cara(1).vertice(5).y = CSng(-12.7 / 100)
        forma.cara(1).vertice(5).z = CSng(12.7 / 100)

        ' Face 2 is the full rectangle on the plane z = -0.127, spanning the whole depth and
        ' height.
        forma.cara(2).numero_de_vertices = 4
        forma.cara(2).vertice(1).x = CSng(-27.178 / 100)
        forma.cara(2).vertice(1).y = CSng(-12.7 / 100)
        forma.cara(2).vertice(1).z = CSng(-12.7 / 100)
        forma.cara(2).vertice(2).x = 0
        forma.cara(2).vertice(2).y = CSng(-12.7 / 100)
        forma.cara(2).vertice(2).z = CSng(-12.7 / 100)
        forma.cara(2).vertice(3).x = 0
        forma.cara(2).vertice(3).y = CSng(12.7 / 100)
        forma.cara(2).vertice(3).z = CSng(-12.7 / 100)
        forma.cara(2).vertice(4).x = CSng(-27.178 / 100)
        forma.cara(2).vertice(4).y = CSng(12.7 / 100)
        forma.cara(2).vertice(4).z = CSng(-12.7 / 100)

        ' Face 3 is the square on the plane x = 0, 0.254 on each side.
        forma.cara(3).numero_de_vertices = 4
        forma.cara(3).vertice(1).x = 0
        forma.cara(3).vertice(1).y = CSng(-12.7 / 100)
        forma.cara(3).vertice(1).z = CSng(12.7 / 100)
        forma.cara(3).vertice(2).x = 0
        forma.cara(3).vertice(2).y = CSng(12.7 / 100)
        forma.cara(3).vertice(2).z = CSng(12.7 / 100)
        forma.cara(3).vertice(3).x = 0
        forma.cara(3).vertice(3).y = CSng(12.7 / 100)
        forma.cara(3).vertice(3).z = CSng(-12.7 / 100)
        forma.cara(3).vertice(4).x = 0
        forma.cara(3).vertice(4).y = CSng(-12.7 / 100)
        forma.cara(3).vertice(4).z = CSng(-12.7 / 100)

        ' Face 4, on z = +0.127, reaches back only to x = -0.13589, where the slanted face begins.
        forma.cara(4).numero_de_vertices = 4
        forma.cara(4).vertice(1).x = 0
        forma.cara(4).vertice(1).y = CSng(12.7 / 100)
        forma.cara(4).vertice(1).z = CSng(12.7 / 100)
        forma.cara(4).vertice(2).x = 0
        forma.cara(4).vertice(2).y = CSng(-12.7 / 100)
        forma.cara(4).vertice(2).z = CSng(12.7 / 100)
        forma.cara(4).vertice(3).x = CSng(-13.589 / 100)
        forma.cara(4).vertice(3).y = CSng(-12.7 / 100)
        forma.cara(4).vertice(3).z = CSng(12.7 / 100)
        forma.cara(4).vertice(4).x = CSng(-13.589 / 100)
        forma.cara(4).vertice(4).y = CSng(12.7 / 100)
        forma.cara(4).vertice(4).z = CSng(12.7 / 100)

        ' Face 5 mirrors face 1 on the plane y = +0.127 and uses the same five x,z points.
        forma.cara(5).numero_de_vertices = 5
        forma.cara(5).vertice(1).x = CSng(-13.589 / 100)
        forma.cara(5).vertice(1).y = CSng(12.7 / 100)
        forma.cara(5).vertice(1).z = CSng(12.7 / 100)
        forma.cara(5).vertice(2).x = CSng(-27.178 / 100)
        forma.cara(5).vertice(2).y = CSng(12.7 / 100)
        forma.cara(5).vertice(2).z = 0
        forma.cara(5).vertice(3).x = CSng(-27.178 / 100)
        forma.cara(5).vertice(3).y = CSng(12.7 / 100)
        forma.cara(5).vertice(3).z = CSng(-12.7 / 100)
        forma.cara(5).vertice(4).x = 0
        forma.cara(5).vertice(4).y = CSng(12.7 / 100)
        forma.cara(5).vertice(4).z = CSng(-12.7 / 100)
        forma.cara(5).vertice(5).x = 0
        forma.cara(5).vertice(5).y = CSng(12.7 / 100)
        forma.cara(5).vertice(5).z = CSng(12.7 / 100)

        ' Face 6 is the slanted face joining the edge at (x = -0.27178, z = 0) to the edge at (x =
        ' -0.13589, z = 0.127). A run of 0.13589 against a rise of 0.127 gives an angle of about
        ' 43 degrees from the x axis.
        forma.cara(6).numero_de_vertices = 4
        forma.cara(6).vertice(1).x = CSng(-27.178 / 100)
        forma.cara(6).vertice(1).y = CSng(12.7 / 100)
        forma.cara(6).vertice(1).z = 0
        forma.cara(6).vertice(2).x = CSng(-13.589 / 100)
        forma.cara(6).vertice(2).y = CSng(12.7 / 100)
        forma.cara(6).vertice(2).z = CSng(12.7 / 100)
        forma.cara(6).vertice(3).x = CSng(-13.589 / 100)
        forma.cara(6).vertice(3).y = CSng(-12.7 / 100)
        forma.cara(6).vertice(3).z = CSng(12.7 / 100)
        forma.cara(6).vertice(4).x = CSng(-27.178 / 100)
        forma.cara(6).vertice(4).y = CSng(-12.7 / 100)
        forma.cara(6).vertice(4).z = 0

        ' Face 7 is the half-height rectangle on x = -0.27178, covering z from -0.127 up to 0
        ' below the slanted face.
        forma.cara(7).numero_de_vertices = 4
        forma.cara(7).vertice(1).x = CSng(-27.178 / 100)
        forma.cara(7).vertice(1).y = CSng(-12.7 / 100)
        forma.cara(7).vertice(1).z = 0
        forma.cara(7).vertice(2).x = CSng(-27.178 / 100)
        forma.cara(7).vertice(2).y = CSng(-12.7 / 100)
        forma.cara(7).vertice(2).z = CSng(-12.7 / 100)
        forma.cara(7).vertice(3).x = CSng(-27.178 / 100)
        forma.cara(7).vertice(3).y = CSng(12.7 / 100)
        forma.cara(7).vertice(3).z = CSng(-12.7 / 100)
        forma.cara(7).vertice(4).x = CSng(-27.178 / 100)
        forma.cara(7).vertice(4).y = CSng(12.7 / 100)
        forma.cara(7).vertice(4).z = 0
    End Sub
    ''' <summary>
    ''' Builds SM100 in the same order as shmini. Here face 1 is a 16-sided outline standing just in
    ''' front of a plain rectangular box.
    ''' </summary>
    Private Shared Sub sm100()
        numero_de_modelos_speaker += 1
        Dim caja As Model
        Dim forma As Wireframe
        Dim numero As Integer = numero_de_modelos_speaker
        speakerModel(numero) = New Model("SM100")
        speakerModel(numero).numeroDeListaEnDirect = numero
        speakerModel(numero).setMaxSpl(130)
        ' The weight uses the same 45 times Constantes.factorLibrasKg as sm60m.
        speakerModel(numero).setPesoKg(Constantes.factorLibrasKg * 45)
        speakerModel(numero).setPowerRating(300)

        Dim txr As New System.IO.StringReader(My.Resources.sm100)
        ' Same loader as shmini, fed from the sm100 resource.
        lee_txt_y_cargalo_a_modelo_caja_numero(txr, numero)
        txr.Close()
        caja = speakerModel(numero)
        forma = speakerModel(numero).forma
        forma.numero_de_caras = 7
        ' Face 1 is a regular 16-gon of radius 0.2436 in the y-z plane, stepping 22.5 degrees per
        ' vertex. For example, vertex 1 has y = 0.2436 × sin 22.5° ≈ 0.09322 and z = 0.2436 × cos
        ' 22.5° ≈ 0.2251. It sits at x ≈ 0.01, just ahead of the box front at x ≈ 0, and fits
        ' inside the box half-width of 0.265. The vertex list of this face must accept index 16.
        forma.cara(1).numero_de_vertices = 16
        forma.cara(1).vertice(1).x = 0.0100000017881393
        forma.cara(1).vertice(1).y = 9.322E-02
        forma.cara(1).vertice(1).z = 0.2251
        forma.cara(1).vertice(2).x = 0.0100000017881393
        forma.cara(1).vertice(2).y = 0.1723
        forma.cara(1).vertice(2).z = 0.1723
        forma.cara(1).vertice(3).x = 0.0100000017881393
        forma.cara(1).vertice(3).y = 0.2251
        forma.cara(1).vertice(3).z = 9.322E-02
        forma.cara(1).vertice(4).x = 0.0100000017881393
        forma.cara(1).vertice(4).y = 0.2436
        forma.cara(1).vertice(4).z = 0
        forma.cara(1).vertice(5).x = 0.0100000017881393
        forma.cara(1).vertice(5).y = 0.2251
        forma.cara(1).vertice(5).z = -9.322E-02
        forma.cara(1).vertice(6).x = 0.0100000017881393
        forma.cara(1).vertice(6).y = 0.1723
        forma.cara(1).vertice(6).z = -0.1723
        forma.cara(1).vertice(7).x = 0.0100000017881393
        forma.cara(1).vertice(7).y = 9.322E-02
        forma.cara(1).vertice(7).z = -0.2251
        forma.cara(1).vertice(8).x = 0.0100000017881393
        forma.cara(1).vertice(8).y = 0
        forma.cara(1).vertice(8).z = -0.2436
        forma.cara(1).vertice(9).x = 0.0100000017881393
        forma.cara(1).vertice(9).y = -9.322E-02
        forma.cara(1).vertice(9).z = -0.2251
        forma.cara(1).vertice(10).x = 0.0100000017881393
        forma.cara(1).vertice(10).y = -0.1723
        forma.cara(1).vertice(10).z = -0.1723
        forma.cara(1).vertice(11).x = 0.0100000017881393
        forma.cara(1).vertice(11).y = -0.2251
        forma.cara(1).vertice(11).z = -9.322E-02
        forma.cara(1).vertice(12).x = 0.0100000017881393
        forma.cara(1).vertice(12).y = -0.2436
        forma.cara(1).vertice(12).z = 0
        forma.cara(1).vertice(13).x = 0.0100000017881393
        forma.cara(1).vertice(13).y = -0.2251
        forma.cara(1).vertice(13).z = 9.322E-02
        forma.cara(1).vertice(14).x = 0.0100000017881393
        forma.cara(1).vertice(14).y = -0.1723
        forma.cara(1).vertice(14).z = 0.1723
        forma.cara(1).vertice(15).x = 0.0100000017881393
        forma.cara(1).vertice(15).y = -9.322E-02
        forma.cara(1).vertice(15).z = 0.2251
        forma.cara(1).vertice(16).x = 0.0100000017881393
        forma.cara(1).vertice(16).y = 0
        forma.cara(1).vertice(16).z = 0.2436
        ' Face 2 is the back square at x ≈ -0.23, 0.53 on each side.
        forma.cara(2).numero_de_vertices = 4
        forma.cara(2).vertice(1).x = -0.229999998211861
        forma.cara(2).vertice(1).y = 0.265
        forma.cara(2).vertice(1).z = -0.265
        forma.cara(2).vertice(2).x = -0.229999998211861
        forma.cara(2).vertice(2).y = 0.265
        forma.cara(2).vertice(2).z = 0.265
        forma.cara(2).vertice(3).x = -0.229999998211861
        forma.cara(2).vertice(3).y = -0.265
        forma.cara(2).vertice(3).z = 0.265
        forma.cara(2).vertice(4).x = -0.229999998211861
        forma.cara(2).vertice(4).y = -0.265
        forma.cara(2).vertice(4).z = -0.265
        ' Faces 3 to 6 are the four sides, lying on y = -0.265, z = +0.265, y = +0.265 and z =
        ' -0.265 in that order. Each runs from x ≈ 0 back to x ≈ -0.23.
        forma.cara(3).numero_de_vertices = 4
        ' x values of about 1.788e-9 are effectively zero and stand for the front plane. The two
        ' spellings used differ only far past the ninth significant digit.
        forma.cara(3).vertice(1).x = 1.78813934492705E-09
        forma.cara(3).vertice(1).y = -0.265
        forma.cara(3).vertice(1).z = 0.265
        forma.cara(3).vertice(2).x = 1.78813934788025E-09
        forma.cara(3).vertice(2).y = -0.265
        forma.cara(3).vertice(2).z = -0.265
        forma.cara(3).vertice(3).x = -0.229999998211861
        forma.cara(3).vertice(3).y = -0.265
        forma.cara(3).vertice(3).z = -0.265
        forma.cara(3).vertice(4).x = -0.229999998211861
        forma.cara(3).vertice(4).y = -0.265
        forma.cara(3).vertice(4).z = 0.265
        forma.cara(4).numero_de_vertices = 4
        forma.cara(4).vertice(1).x = 1.78813934788025E-09
        forma.cara(4).vertice(1).y = 0.265
        forma.cara(4).vertice(1).z = 0.265
        forma.cara(4).vertice(2).x = 1.78813934492705E-09
        forma.cara(4).vertice(2).y = -0.265
        forma.cara(4).vertice(2).z = 0.265
        forma.cara(4).vertice(3).x = -0.229999998211861
        forma.cara(4).vertice(3).y = -0.265
        forma.cara(4).vertice(3).z = 0.265
        forma.cara(4).vertice(4).x = -0.229999998211861
        forma.cara(4).vertice(4).y = 0.265
        forma.cara(4).vertice(4).z = 0.265
        forma.cara(5).numero_de_vertices = 4
        forma.cara(5).vertice(1).x = 1.78813934788025E-09
        forma.cara(5).vertice(1).y = 0.265
        forma.cara(5).vertice(1).z = -0.265
        forma.cara(5).vertice(2).x = 1.78813934788025E-09
        forma.cara(5).vertice(2).y = 0.265
        forma.cara(5).vertice(2).z = 0.265
        forma.cara(5).vertice(3).x = -0.229999998211861
        forma.cara(5).vertice(3).y = 0.265
        forma.cara(5).vertice(3).z = 0.265
        forma.cara(5).vertice(4).x = -0.229999998211861
        forma.cara(5).vertice(4).y = 0.265
        forma.cara(5).vertice(4).z = -0.265
        forma.cara(6).numero_de_vertices = 4
        forma.cara(6).vertice(1).x = 1.78813934788025E-09
        forma.cara(6).vertice(1).y = -0.265
        forma.cara(6).vertice(1).z = -0.265
        forma.cara(6).vertice(2).x = 1.78813934788025E-09
        forma.cara(6).vertice(2).y = 0.265
        forma.cara(6).vertice(2).z = -0.265
        forma.cara(6).vertice(3).x = -0.229999998211861
        forma.cara(6).vertice(3).y = 0.265
        forma.cara(6).vertice(3).z = -0.265
        forma.cara(6).vertice(4).x = -0.229999998211861
        forma.cara(6).vertice(4).y = -0.265
        forma.cara(6).vertice(4).z = -0.265
        ' Face 7 is the front square at x ≈ 0, lying directly behind the 16-gon of face 1.
        forma.cara(7).numero_de_vertices = 4
        forma.cara(7).vertice(1).x = 1.78813934788025E-09
        forma.cara(7).vertice(1).y = 0.265
        forma.cara(7).vertice(1).z = -0.265
        forma.cara(7).vertice(2).x = 1.78813934788025E-09
        forma.cara(7).vertice(2).y = -0.265
        forma.cara(7).vertice(2).z = -0.265
        forma.cara(7).vertice(3).x = 1.78813934492705E-09
        forma.cara(7).vertice(3).y = -0.265
        forma.cara(7).vertice(3).z = 0.265
        forma.cara(7).vertice(4).x = 1.78813934788025E-09
        forma.cara(7).vertice(4).y = 0.265
        forma.cara(7).vertice(4).z = 0.265
    End Sub
    ''' <summary>
    ''' Builds SM60M. Its box keeps a 0.53 by 0.53 front, runs straight for 0.05 in depth, then
    ''' narrows toward the back in y only, while z stays at ±0.265.
    ''' </summary>
    Private Shared Sub sm60m()
        numero_de_modelos_speaker += 1
        Dim caja As Model
        Dim forma As Wireframe
        Dim numero As Integer = numero_de_modelos_speaker
        speakerModel(numero) = New Model("SM60M")
        speakerModel(numero).numeroDeListaEnDirect = numero
        speakerModel(numero).setMaxSpl(137)
        speakerModel(numero).setPesoKg(Constantes.factorLibrasKg * 45)
        speakerModel(numero).setPowerRating(250)

        Dim txr As New System.IO.StringReader(My.Resources.sm60m)
        ' This resource is read by the VERSION2_SPL loader, not the loader used by shmini and
        ' sm100.
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(txr, numero)
        txr.Close()
        caja = speakerModel(numero)
        forma = speakerModel(numero).forma
        ' vertice_radiante is placed on the axis at x ≈ -0.52, beyond the deepest face at x ≈
        ' -0.39. Neither of the other two routines sets it.
        forma.vertice_radiante.y = 0
        forma.vertice_radiante.x = -0.519999993443489
        forma.vertice_radiante.z = 0
        ' Ten faces are written below, and numero_de_caras is set to match.
        forma.numero_de_caras = 10
        ' Face 1 is the side on z = +0.265. Its front edge runs at full height from x ≈ 0 to
        ' -0.05, then its edges taper to the back at x ≈ -0.39. Vertices 5 and 6, at y = 0.07378
        ' and 0.0742, sit just below the back's top corner at y = 0.075; face 7 fills the sliver
        ' between them.
        forma.cara(1).numero_de_vertices = 7
        forma.cara(1).vertice(1).x = -4.99999934434891E-02
        forma.cara(1).vertice(1).y = -0.265
        forma.cara(1).vertice(1).z = 0.265
        forma.cara(1).vertice(2).x = 6.55651091752141E-09
        forma.cara(1).vertice(2).y = -0.265
        forma.cara(1).vertice(2).z = 0.265
        forma.cara(1).vertice(3).x = 6.55651091752141E-09
        forma.cara(1).vertice(3).y = 0.265
        forma.cara(1).vertice(3).z = 0.265
        forma.cara(1).vertice(4).x = -4.99999934434891E-02
        forma.cara(1).vertice(4).y = 0.265
        forma.cara(1).vertice(4).z = 0.265
        forma.cara(1).vertice(5).x = -0.389299993443489
        forma.cara(1).vertice(5).y = 7.378E-02
        forma.cara(1).vertice(5).z = 0.265
        forma.cara(1).vertice(6).x = -0.389999993443489
        forma.cara(1).vertice(6).y = 7.42E-02
        forma.cara(1).vertice(6).z = 0.265
        forma.cara(1).vertice(7).x = -0.389999993443489
        forma.cara(1).vertice(7).y = -7.5E-02
        forma.cara(1).vertice(7).z = 0.265
        ' Face 2 is the short bottom strip on y = -0.265, from x ≈ 0 to x ≈ -0.05.
        forma.cara(2).numero_de_vertices = 4
        forma.cara(2).vertice(1).x = 6.55651091752141E-09
        forma.cara(2).vertice(1).y = -0.265
        forma.cara(2).vertice(1).z = 0.265
        forma.cara(2).vertice(2).x = -4.99999934434891E-02
        forma.cara(2).vertice(2).y = -0.265
        forma.cara(2).vertice(2).z = 0.265
        forma.cara(2).vertice(3).x = -4.99999934434891E-02
        forma.cara(2).vertice(3).y = -0.265
        forma.cara(2).vertice(3).z = -0.265
        forma.cara(2).vertice(4).x = 6.55651091752141E-09
        forma.cara(2).vertice(4).y = -0.265
        forma.cara(2).vertice(4).z = -0.265
        ' Face 3 is the lower sloping panel. It goes from y = -0.265 at x = -0.05 to y = -0.075 at
        ' x = -0.39, changing y by 0.19 over a run of 0.34, which is about 29 degrees.
        forma.cara(3).numero_de_vertices = 4
        forma.cara(3).vertice(1).x = -0.389999993443489
        forma.cara(3).vertice(1).y = -7.5E-02
        forma.cara(3).vertice(1).z = -0.265
        forma.cara(3).vertice(2).x = -4.99999934434891E-02
        forma.cara(3).vertice(2).y = -0.265
        forma.cara(3).vertice(2).z = -0.265
        forma.cara(3).vertice(3).x = -4.99999934434891E-02
        forma.cara(3).vertice(3).y = -0.265
        forma.cara(3).vertice(3).z = 0.265
        forma.cara(3).vertice(4).x = -0.389999993443489
        forma.cara(3).vertice(4).y = -7.5E-02
        forma.cara(3).vertice(4).z = 0.265
        ' Face 4 is a small triangle on z = -0.265 near the back edge. It joins the point
        ' (-0.3893, 0.07378) to the back corners at y = 0.0742 and y = -0.075.
        forma.cara(4).numero_de_vertices = 3
        forma.cara(4).vertice(1).x = -0.389999993443489
        forma.cara(4).vertice(1).y = 7.42E-02
        forma.cara(4).vertice(1).z = -0.265
        forma.cara(4).vertice(2).x = -0.389299993443489
        forma.cara(4).vertice(2).y = 7.378E-02
        forma.cara(4).vertice(2).z = -0.265
        forma.cara(4).vertice(3).x = -0.389999993443489
        forma.cara(4).vertice(3).y = -7.5E-02
        forma.cara(4).vertice(3).z = -0.265
        ' Face 5 is the side on z = -0.265. Unlike face 1 it has six vertices, and its upper edge
        ' ends at (-0.3893, 0.07378).
        forma.cara(5).numero_de_vertices = 6
        forma.cara(5).vertice(1).x = -4.99999934434891E-02
        forma.cara(5).vertice(1).y = -0.265
        forma.cara(5).vertice(1).z = -0.265
        forma.cara(5).vertice(2).x = -0.389999993443489
        forma.cara(5).vertice(2).y = -7.5E-02
        forma.cara(5).vertice(2).z = -0.265
        forma.cara(5).vertice(3).x = -0.389299993443489
        forma.cara(5).vertice(3).y = 7.378E-02
        forma.cara(5).vertice(3).z = -0.265
        forma.cara(5).vertice(4).x = -4.99999934434891E-02
        forma.cara(5).vertice(4).y = 0.265
        forma.cara(5).vertice(4).z = -0.265
        forma.cara(5).vertice(5).x = 6.55651091752141E-09
        forma.cara(5).vertice(5).y = 0.265
        forma.cara(5).vertice(5).z = -0.265
        forma.cara(5).vertice(6).x = 6.55651091752141E-09
        forma.cara(5).vertice(6).y = -0.265
        forma.cara(5).vertice(6).z = -0.265
        ' Face 6 is the back at x ≈ -0.39, spanning y from -0.075 to 0.075 and z over ±0.265. On
        ' both z edges it lists y = 0.0742 and y = 0.075 as separate vertices, so it has six
        ' vertices instead of four.
        forma.cara(6).numero_de_vertices = 6
        forma.cara(6).vertice(1).x = -0.389999993443489
        forma.cara(6).vertice(1).y = 7.42E-02
        forma.cara(6).vertice(1).z = -0.265
        forma.cara(6).vertice(2).x = -0.389999993443489
        forma.cara(6).vertice(2).y = -7.5E-02
        forma.cara(6).vertice(2).z = -0.265
        forma.cara(6).vertice(3).x = -0.389999993443489
        forma.cara(6).vertice(3).y = -7.5E-02
        forma.cara(6).vertice(3).z = 0.265
        forma.cara(6).vertice(4).x = -0.389999993443489
        forma.cara(6).vertice(4).y = 7.42E-02
        forma.cara(6).vertice(4).z = 0.265
        forma.cara(6).vertice(5).x = -0.389999993443489
        forma.cara(6).vertice(5).y = 7.5E-02
        forma.cara(6).vertice(5).z = 0.265
        forma.cara(6).vertice(6).x = -0.389999993443489
        forma.cara(6).vertice(6).y = 7.5E-02
        forma.cara(6).vertice(6).z = -0.265
        ' Face 7 is the thin sliver on z = +0.265 between face 1's upper edge and the back's top
        ' corner at y = 0.075.
        forma.cara(7).numero_de_vertices = 4
        forma.cara(7).vertice(1).x = -4.99999934434891E-02
        forma.cara(7).vertice(1).y = 0.265
        forma.cara(7).vertice(1).z = 0.265
        forma.cara(7).vertice(2).x = -0.389999993443489
        forma.cara(7).vertice(2).y = 7.5E-02
        forma.cara(7).vertice(2).z = 0.265
        forma.cara(7).vertice(3).x = -0.389999993443489
        forma.cara(7).vertice(3).y = 7.42E-02
        forma.cara(7).vertice(3).z = 0.265
        forma.cara(7).vertice(4).x = -0.389299993443489
        forma.cara(7).vertice(4).y = 7.378E-02
        forma.cara(7).vertice(4).z = 0.265
        ' Face 8 is the upper sloping panel and mirrors face 3. It goes from y = +0.265 at x =
        ' -0.05 to y = +0.075 at x = -0.39.
        forma.cara(8).numero_de_vertices = 4
        forma.cara(8).vertice(1).x = -0.389999993443489
        forma.cara(8).vertice(1).y = 7.5E-02
        forma.cara(8).vertice(1).z = 0.265
        forma.cara(8).vertice(2).x = -4.99999934434891E-02
        forma.cara(8).vertice(2).y = 0.265
        forma.cara(8).vertice(2).z = 0.265
        forma.cara(8).vertice(3).x = -4.99999934434891E-02
        forma.cara(8).vertice(3).y = 0.265
        forma.cara(8).vertice(3).z = -0.265
        forma.cara(8).vertice(4).x = -0.389999993443489
        forma.cara(8).vertice(4).y = 7.5E-02
        forma.cara(8).vertice(4).z = -0.265
        ' Face 9 is the top strip on y = +0.265 and mirrors the bottom strip of face 2.
        forma.cara(9).numero_de_vertices = 4
        forma.cara(9).vertice(1).x = 6.55651091752141E-09
        forma.cara(9).vertice(1).y = 0.265
        forma.cara(9).vertice(1).z = -0.265
        forma.cara(9).vertice(2).x = -4.99999934434891E-02
        forma.cara(9).vertice(2).y = 0.265
        forma.cara(9).vertice(2).z = -0.265
        forma.cara(9).vertice(3).x = -4.99999934434891E-02
        forma.cara(9).vertice(3).y = 0.265
        forma.cara(9).vertice(3).z = 0.265
        forma.cara(9).vertice(4).x = 6.55651091752141E-09
        forma.cara(9).vertice(4).y = 0.265
        forma.cara(9).vertice(4).z = 0.265
        ' Face 10 is the front square at x ≈ 0, 0.53 on each side. The x value of about 6.6e-9 is
        ' effectively zero.
        forma.cara(10).numero_de_vertices = 4
        forma.cara(10).vertice(1).x = 6.55651091752141E-09
        forma.cara(10).vertice(1).y = -0.265
        forma.cara(10).vertice(1).z = -0.265
        forma.cara(10).vertice(2).x = 6.55651091752141E-09
        forma.cara(10).vertice(2).y = 0.265
        forma.cara(10).vertice(2).z = -0.265
        forma.cara(10).vertice(3).x = 6.55651091752141E-09
        forma.cara(10).vertice(3).y = 0.265
        forma.cara(10).vertice(3).z = 0.265
        forma.cara(10).vertice(4).x = 6.55651091752141E-09
        forma.cara(10).vertice(4).y = -0.265
        forma.cara(10).vertice(4).z = 0.265
    End Sub
End Class
