' Registers two loudspeaker models in the shared speakerModel array and builds a 3D outline for
' each. Each shared Sub follows the same sequence: it increments the shared counter
' numero_de_modelos_speaker and stores a new Model in that slot. It sets the model's list index,
' max SPL, weight and power rating, then passes the model's text resource and slot index to
' lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL. Finally it fills forma with hard-coded face
' vertices and moves the shape into place. The two Subs share only the counter and the array, so
' each call adds one more model after whatever is already registered.
Imports System.Math
Imports OpenTK.Graphics.OpenGL
Imports QuickFont


Partial Public Class Models

    ''' <summary>
    ''' Adds the OS100 model. Its shape is a rectangular slab with a raised, narrower top section,
    ''' built from 11 four-vertex faces. It is then rotated 90 degrees about Z and centred on Y and
    ''' Z.
    ''' </summary>
    Private Shared Sub os100()

        ' The counter is incremented before use, so the new model goes into the slot after the
        ' last registered one. For example, with 3 models already loaded, this one lands in slot
        ' 4.
        numero_de_modelos_speaker += 1

        ' The model is stored in the array before the loader below runs. The loader receives only
        ' the slot index, not the object.
        speakerModel(numero_de_modelos_speaker) = New Model("OS100")

        With speakerModel(numero_de_modelos_speaker) 'cogemos modelo
            ' The list index is the same value as the array slot, so the two stay in step for this
            ' model.
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(142)
            ' The weight is passed as Constantes.factorLibrasKg multiplied by 45. The go2_8cx Sub
            ' below uses 23 in the same place.
            .setPesoKg(Constantes.factorLibrasKg * 45)
            .setPowerRating(300)

            Dim objetoSR As System.IO.StringReader
            ' The embedded text resource is wrapped in a StringReader so the loader can read it as
            ' a text stream.
            objetoSR = New System.IO.StringReader(My.Resources.os100)
            ' The same slot index used for speakerModel is passed here, so the data is loaded into
            ' the model just created.
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(objetoSR, numero_de_modelos_speaker)


            ' The reader is closed only after the loader has returned, so the whole resource has
            ' been consumed by then.
            objetoSR.Close()
        End With

        ' Before the transforms, the box spans x 0 to 0.66421, y 0.137922 to 0.41021 and z
        ' -0.137922 to 0.682498. The loops below visit faces 1 to numero_de_caras and vertices 1
        ' to numero_de_vertices, so both counts must match the vertices actually set here.
        With speakerModel(numero_de_modelos_speaker).forma

            'trabajamos con forma de Prisma
            .numero_de_caras = 11

            'Vertices del prisma:

            'cara_1
            .cara(1).numero_de_vertices = 4
            ' Face 1 is the end wall at x = 0 of the lower slab, which runs between y 0.137922 and
            ' 0.309372.
            .cara(1).vertice(1).x = 0 : .cara(1).vertice(1).y = 0.309372 : .cara(1).vertice(1).z = -0.137922
            ' The values 0.682497999999999 and 0.682498 differ only by floating-point rounding.
            ' Corners that should coincide between faces are therefore not bit-identical, so code
            ' matching vertices by exact equality would see them as different.
            .cara(1).vertice(2).x = 0 : .cara(1).vertice(2).y = 0.309372 : .cara(1).vertice(2).z = 0.682497999999999
            .cara(1).vertice(3).x = 0 : .cara(1).vertice(3).y = 0.137922 : .cara(1).vertice(3).z = 0.682498
            .cara(1).vertice(4).x = 0 : .cara(1).vertice(4).y = 0.137922 : .cara(1).vertice(4).z = -0.137922

            'cara_2
            .cara(2).numero_de_vertices = 4
            ' Face 2 is the opposite slab end wall at x = 0.66421, with the same y and z extent as
            ' face 1.
            .cara(2).vertice(1).x = 0.66421 : .cara(2).vertice(1).y = 0.137922 : .cara(2).vertice(1).z = 0.682498
            .cara(2).vertice(2).x = 0.66421 : .cara(2).vertice(2).y = 0.309372 : .cara(2).vertice(2).z = 0.682497999999999
            .cara(2).vertice(3).x = 0.66421 : .cara(2).vertice(3).y = 0.309372 : .cara(2).vertice(3).z = -0.137922
            .cara(2).vertice(4).x = 0.66421 : .cara(2).vertice(4).y = 0.137922 : .cara(2).vertice(4).z = -0.137922


            'cara_3
            .cara(3).numero_de_vertices = 4
            ' Face 3 is the flat top at y = 0.41021. It is inset from the slab, spanning x 0.1778
            ' to 0.48641 and z 0.039878 to 0.504698.
            .cara(3).vertice(1).x = 0.1778 : .cara(3).vertice(1).y = 0.41021 : .cara(3).vertice(1).z = 0.504698000000001
            .cara(3).vertice(2).x = 0.1778 : .cara(3).vertice(2).y = 0.41021 : .cara(3).vertice(2).z = 0.0398780000000005
            .cara(3).vertice(3).x = 0.48641 : .cara(3).vertice(3).y = 0.41021 : .cara(3).vertice(3).z = 0.0398780000000005
            .cara(3).vertice(4).x = 0.48641 : .cara(3).vertice(4).y = 0.41021 : .cara(3).vertice(4).z = 0.504698000000001

            'cara_4
            .cara(4).numero_de_vertices = 4
            ' Face 4 slopes from the slab's top edge at x = 0 up to the x = 0.1778 edge of the top
            ' face.
            .cara(4).vertice(1).x = 0 : .cara(4).vertice(1).y = 0.309372 : .cara(4).vertice(1).z = 0.682497999999999
            .cara(4).vertice(2).x = 0 : .cara(4).vertice(2).y = 0.309372 : .cara(4).vertice(2).z = -0.137922
            .cara(4).vertice(3).x = 0.1778 : .cara(4).vertice(3).y = 0.41021 : .cara(4).vertice(3).z = 0.0398780000000005
            .cara(4).vertice(4).x = 0.1778 : .cara(4).vertice(4).y = 0.41021 : .cara(4).vertice(4).z = 0.504698000000001

            'cara_5
            .cara(5).numero_de_vertices = 4
            ' Face 5 is the matching slope on the x = 0.66421 side, rising to the x = 0.48641 edge
            ' of the top face.
            .cara(5).vertice(1).x = 0.66421 : .cara(5).vertice(1).y = 0.309372 : .cara(5).vertice(1).z = 0.682497999999999
            .cara(5).vertice(2).x = 0.48641 : .cara(5).vertice(2).y = 0.41021 : .cara(5).vertice(2).z = 0.504698000000001
            .cara(5).vertice(3).x = 0.48641 : .cara(5).vertice(3).y = 0.41021 : .cara(5).vertice(3).z = 0.0398780000000005
            .cara(5).vertice(4).x = 0.66421 : .cara(5).vertice(4).y = 0.309372 : .cara(5).vertice(4).z = -0.137922

            'cara_6
            .cara(6).numero_de_vertices = 4
            ' Face 6 is the bottom of the slab at y = 0.137922, covering the full footprint.
            .cara(6).vertice(1).x = 0.66421 : .cara(6).vertice(1).y = 0.137922 : .cara(6).vertice(1).z = 0.682498
            .cara(6).vertice(2).x = 0.66421 : .cara(6).vertice(2).y = 0.137922 : .cara(6).vertice(2).z = -0.137922
            .cara(6).vertice(3).x = 0 : .cara(6).vertice(3).y = 0.137922 : .cara(6).vertice(3).z = -0.137922
            .cara(6).vertice(4).x = 0 : .cara(6).vertice(4).y = 0.137922 : .cara(6).vertice(4).z = 0.682498

            'cara_7
            .cara(7).numero_de_vertices = 4
            ' Face 7 closes the slab at y = 0.309372 across its whole footprint, including the
            ' area under the raised section.
            .cara(7).vertice(1).x = 0 : .cara(7).vertice(1).y = 0.309372 : .cara(7).vertice(1).z = 0.682497999999999
            .cara(7).vertice(2).x = 0 : .cara(7).vertice(2).y = 0.309372 : .cara(7).vertice(2).z = -0.137922
            .cara(7).vertice(3).x = 0.66421 : .cara(7).vertice(3).y = 0.309372 : .cara(7).vertice(3).z = -0.137922
            .cara(7).vertice(4).x = 0.66421 : .cara(7).vertice(4).y = 0.309372 : .cara(7).vertice(4).z = 0.682497999999999

            'cara_8
            .cara(8).numero_de_vertices = 4
            ' Face 8 is the slab's front wall at z = 0.682498.
            .cara(8).vertice(1).x = 0 : .cara(8).vertice(1).y = 0.309372 : .cara(8).vertice(1).z = 0.682497999999999
            .cara(8).vertice(2).x = 0.66421 : .cara(8).vertice(2).y = 0.309372 : .cara(8).vertice(2).z = 0.682497999999999
            .cara(8).vertice(3).x = 0.66421 : .cara(8).vertice(3).y = 0.137922 : .cara(8).vertice(3).z = 0.682498
            .cara(8).vertice(4).x = 0 : .cara(8).vertice(4).y = 0.137922 : .cara(8).vertice(4).z = 0.682498

            'cara_9
            .cara(9).numero_de_vertices = 4
            ' Face 9 slopes from the slab's front top edge at z = 0.682498 back to the top face's
            ' front edge at z = 0.504698.
            .cara(9).vertice(1).x = 0 : .cara(9).vertice(1).y = 0.309372 : .cara(9).vertice(1).z = 0.682497999999999
            .cara(9).vertice(2).x = 0.1778 : .cara(9).vertice(2).y = 0.41021 : .cara(9).vertice(2).z = 0.504698000000001
            .cara(9).vertice(3).x = 0.48641 : .cara(9).vertice(3).y = 0.41021 : .cara(9).vertice(3).z = 0.504698000000001
            .cara(9).vertice(4).x = 0.66421 : .cara(9).vertice(4).y = 0.309372 : .cara(9).vertice(4).z = 0.682497999999999


            'cara_10
            .cara(10).numero_de_vertices = 4
            ' Face 10 is the slab's back wall at z = -0.137922.
            .cara(10).vertice(1).x = 0 : .cara(10).vertice(1).y = 0.137922 : .cara(10).vertice(1).z = -0.137922
            .cara(10).vertice(2).x = 0.66421 : .cara(10).vertice(2).y = 0.137922 : .cara(10).vertice(2).z = -0.137922
            .cara(10).vertice(3).x = 0.66421 : .cara(10).vertice(3).y = 0.309372 : .cara(10).vertice(3).z = -0.137922
            .cara(10).vertice(4).x = 0 : .cara(10).vertice(4).y = 0.309372 : .cara(10).vertice(4).z = -0.137922

            'cara_11
            .cara(11).numero_de_vertices = 4
            ' Face 11 slopes from the back top edge at z = -0.137922 to the top face's back edge
            ' at z = 0.039878.
            .cara(11).vertice(1).x = 0.1778 : .cara(11).vertice(1).y = 0.41021 : .cara(11).vertice(1).z = 0.0398780000000005
            .cara(11).vertice(2).x = 0 : .cara(11).vertice(2).y = 0.309372 : .cara(11).vertice(2).z = -0.137922
            .cara(11).vertice(3).x = 0.66421 : .cara(11).vertice(3).y = 0.309372 : .cara(11).vertice(3).z = -0.137922
            .cara(11).vertice(4).x = 0.48641 : .cara(11).vertice(4).y = 0.41021 : .cara(11).vertice(4).z = 0.0398780000000005

            'giramos el prisma par que salga con las X apuntando a 0 pero pa isquierda

            'intercambiamos las X por las Y
            Dim valor_temporal_auxiliar As Double
            ' This loop swaps X and Y on every vertex. The first vertex of face 1 goes from (0,
            ' 0.309372, -0.137922) to (0.309372, 0, -0.137922).
            For i = 1 To .numero_de_caras
                For j = 1 To .cara(i).numero_de_vertices
                    valor_temporal_auxiliar = .cara(i).vertice(j).x : .cara(i).vertice(j).x = .cara(i).vertice(j).y : .cara(i).vertice(j).y = valor_temporal_auxiliar
                Next
            Next

            'multiplicamos por - las x
            For i = 1 To .numero_de_caras
                ' Negating X after the swap maps (x, y) to (-y, x). Two reflections combine into a
                ' 90 degree rotation about Z, so the vertex order keeps its handedness. The swap
                ' must run first, or the wrong coordinate would be negated.
                For j = 1 To .cara(i).numero_de_vertices
                    ' Adding 0.1778 moves the swapped X range from -0.41021..-0.137922 to
                    ' -0.23241..0.039878. The example vertex becomes x = -0.131572.
                    .cara(i).vertice(j).x = -.cara(i).vertice(j).x + 0.1778
                    ' Adding 0.137922 moves Z to the range 0 to 0.82042. The example vertex
                    ' becomes z = 0.
                    .cara(i).vertice(j).z = .cara(i).vertice(j).z + 0.137922
                Next
            Next


            For i = 1 To .numero_de_caras
                For j = 1 To .cara(i).numero_de_vertices
                    ' After the swap, Y holds the former X range of 0 to 0.66421. Subtracting half
                    ' of it, 0.332105, centres Y on zero at -0.332105 to 0.332105.
                    .cara(i).vertice(j).y = .cara(i).vertice(j).y - 0.332105 '332.105
                    ' Subtracting half of the 0.82042 Z span centres Z at -0.41021 to 0.41021. The
                    ' example vertex ends at (-0.131572, -0.332105, -0.41021).
                    .cara(i).vertice(j).z = .cara(i).vertice(j).z - 0.41021 '410.21
                Next
            Next


        End With

    End Sub
    ''' <summary>
    ''' Adds the GO2 8CX model. Its shape is a 16-point profile extruded 0.5588 along Z into 18
    ''' faces, after which Y and Z are swapped so the extrusion runs along Y.
    ''' </summary>
    Private Shared Sub go2_8cx()

        ' The counter is shared with os100, so call order decides which slot each model takes.
        numero_de_modelos_speaker += 1

        ' The model is stored before the loader is called with its slot index.
        speakerModel(numero_de_modelos_speaker) = New Model("GO2 8CX")

        With speakerModel(numero_de_modelos_speaker) 'cogemos modelo
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(142)
            ' The weight is Constantes.factorLibrasKg multiplied by 23.
            .setPesoKg(Constantes.factorLibrasKg * 23)
            .setPowerRating(320)

            Dim objetoSR As System.IO.StringReader
            ' The reader wraps this model's own text resource, and is closed as soon as the loader
            ' returns.
            objetoSR = New System.IO.StringReader(My.Resources.GO2_8CX)
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(objetoSR, numero_de_modelos_speaker)
            objetoSR.Close()
        End With

        ' Faces 1 and 2 are the 16-vertex end caps. The other 16 faces are quads, one for each
        ' edge of the cap outline. The loop further down relies on numero_de_caras and each
        ' numero_de_vertices matching the data.
        With speakerModel(numero_de_modelos_speaker).forma

            'trabajamos con forma de Polihedro
            .numero_de_caras = 18

            'Vertices del Polihedro:

            'cara_1
            .cara(1).numero_de_vertices = 16
            ' The cap at z = 0 runs along the bottom edge at y = -0.127 and then follows a
            ' 13-point arc. The arc peaks at x = 0.219075 at y = 0.034925, midway between -0.127
            ' and 0.19685. The cap then runs along the top edge to (0, 0.19685) and down to the
            ' origin.
            .cara(1).vertice(1).x = 0.130175 : .cara(1).vertice(1).y = -0.127 : .cara(1).vertice(1).z = 0
            .cara(1).vertice(2).x = 0.193675 : .cara(1).vertice(2).y = -0.127 : .cara(1).vertice(2).z = 0
            .cara(1).vertice(3).x = 0.201392503592144 : .cara(1).vertice(3).y = -0.100683290495692 : .cara(1).vertice(3).z = 0
            .cara(1).vertice(4).x = 0.207735326794241 : .cara(1).vertice(4).y = -0.0740018802133279 : .cara(1).vertice(4).z = 0
            .cara(1).vertice(5).x = 0.212686411412074 : .cara(1).vertice(5).y = -0.047027525319541 : .cara(1).vertice(5).z = 0
            .cara(1).vertice(6).x = 0.216232442150494 : .cara(1).vertice(6).y = -0.0198327698172188 : .cara(1).vertice(6).z = 0
            .cara(1).vertice(7).x = 0.218363882423172 : .cara(1).vertice(7).y = 0.00750924955211274 : .cara(1).vertice(7).z = 0
            .cara(1).vertice(8).x = 0.219075 : .cara(1).vertice(8).y = 0.0349249999999999 : .cara(1).vertice(8).z = 0
            .cara(1).vertice(9).x = 0.218363882423172 : .cara(1).vertice(9).y = 0.0623407504478872 : .cara(1).vertice(9).z = 0
            .cara(1).vertice(10).x = 0.216232442150494 : .cara(1).vertice(10).y = 0.0896827698172187 : .cara(1).vertice(10).z = 0
            .cara(1).vertice(11).x = 0.212686411412074 : .cara(1).vertice(11).y = 0.116877525319541 : .cara(1).vertice(11).z = 0
            .cara(1).vertice(12).x = 0.207735326794241 : .cara(1).vertice(12).y = 0.143851880213328 : .cara(1).vertice(12).z = 0
            .cara(1).vertice(13).x = 0.201392503592144 : .cara(1).vertice(13).y = 0.170533290495692 : .cara(1).vertice(13).z = 0
            .cara(1).vertice(14).x = 0.193675 : .cara(1).vertice(14).y = 0.19685 : .cara(1).vertice(14).z = 0
            .cara(1).vertice(15).x = 0 : .cara(1).vertice(15).y = 0.19685 : .cara(1).vertice(15).z = 0
            .cara(1).vertice(16).x = 0 : .cara(1).vertice(16).y = 0 : .cara(1).vertice(16).z = 0

            'cara_2
            .cara(2).numero_de_vertices = 16
            ' The cap at z = 0.5588 uses the same outline points listed in the opposite direction.
            ' Seen from one viewpoint, the two caps therefore wind opposite ways.
            .cara(2).vertice(1).x = 0.193675 : .cara(2).vertice(1).y = -0.127 : .cara(2).vertice(1).z = 0.5588
            .cara(2).vertice(2).x = 0.130175 : .cara(2).vertice(2).y = -0.127 : .cara(2).vertice(2).z = 0.5588
            .cara(2).vertice(3).x = 0 : .cara(2).vertice(3).y = 0 : .cara(2).vertice(3).z = 0.5588
            .cara(2).vertice(4).x = 0 : .cara(2).vertice(4).y = 0.19685 : .cara(2).vertice(4).z = 0.5588
            .cara(2).vertice(5).x = 0.193675 : .cara(2).vertice(5).y = 0.19685 : .cara(2).vertice(5).z = 0.5588
            .cara(2).vertice(6).x = 0.201392503592144 : .cara(2).vertice(6).y = 0.170533290495692 : .cara(2).vertice(6).z = 0.5588
            .cara(2).vertice(7).x = 0.207735326794241 : .cara(2).vertice(7).y = 0.143851880213328 : .cara(2).vertice(7).z = 0.5588
            .cara(2).vertice(8).x = 0.212686411412074 : .cara(2).vertice(8).y = 0.116877525319541 : .cara(2).vertice(8).z = 0.5588
            .cara(2).vertice(9).x = 0.216232442150494 : .cara(2).vertice(9).y = 0.0896827698172187 : .cara(2).vertice(9).z = 0.5588
            .cara(2).vertice(10).x = 0.218363882423172 : .cara(2).vertice(10).y = 0.0623407504478872 : .cara(2).vertice(10).z = 0.5588
            .cara(2).vertice(11).x = 0.219075 : .cara(2).vertice(11).y = 0.0349249999999999 : .cara(2).vertice(11).z = 0.5588
            .cara(2).vertice(12).x = 0.218363882423172 : .cara(2).vertice(12).y = 0.00750924955211274 : .cara(2).vertice(12).z = 0.5588
            .cara(2).vertice(13).x = 0.216232442150494 : .cara(2).vertice(13).y = -0.0198327698172188 : .cara(2).vertice(13).z = 0.5588
            .cara(2).vertice(14).x = 0.212686411412074 : .cara(2).vertice(14).y = -0.047027525319541 : .cara(2).vertice(14).z = 0.5588
            .cara(2).vertice(15).x = 0.207735326794241 : .cara(2).vertice(15).y = -0.0740018802133279 : .cara(2).vertice(15).z = 0.5588
            .cara(2).vertice(16).x = 0.201392503592144 : .cara(2).vertice(16).y = -0.100683290495692 : .cara(2).vertice(16).z = 0.5588

            'cara_3
            .cara(3).numero_de_vertices = 4
            ' Face 3 joins the bottom edge at y = -0.127 between the two caps. Each side quad
            ' pairs one outline edge at z = 0 with the same edge at z = 0.5588.
            .cara(3).vertice(1).x = 0.193675 : .cara(3).vertice(1).y = -0.127 : .cara(3).vertice(1).z = 0
            .cara(3).vertice(2).x = 0.130175 : .cara(3).vertice(2).y = -0.127 : .cara(3).vertice(2).z = 0
            .cara(3).vertice(3).x = 0.130175 : .cara(3).vertice(3).y = -0.127 : .cara(3).vertice(3).z = 0.5588
            .cara(3).vertice(4).x = 0.193675 : .cara(3).vertice(4).y = -0.127 : .cara(3).vertice(4).z = 0.5588

            'cara_4
            .cara(4).numero_de_vertices = 4
            ' Faces 4 to 15 cover the 12 arc segments in outline order, each reusing two adjacent
            ' arc points from the caps.
            .cara(4).vertice(1).x = 0.201392503592144 : .cara(4).vertice(1).y = -0.100683290495692 : .cara(4).vertice(1).z = 0
            .cara(4).vertice(2).x = 0.193675 : .cara(4).vertice(2).y = -0.127 : .cara(4).vertice(2).z = 0
            .cara(4).vertice(3).x = 0.193675 : .cara(4).vertice(3).y = -0.127 : .cara(4).vertice(3).z = 0.5588
            .cara(4).vertice(4).x = 0.201392503592144 : .cara(4).vertice(4).y = -0.100683290495692 : .cara(4).vertice(4).z = 0.5588

            'cara_5
            .cara(5).numero_de_vertices = 4
            .cara(5).vertice(1).x = 0.207735326794241 : .cara(5).vertice(1).y = -0.0740018802133279 : .cara(5).vertice(1).z = 0
            .cara(5).vertice(2).x = 0.201392503592144 : .cara(5).vertice(2).y = -0.100683290495692 : .cara(5).vertice(2).z = 0
            .cara(5).vertice(3).x = 0.201392503592144 : .cara(5).vertice(3).y = -0.100683290495692 : .cara(5).vertice(3).z = 0.5588
            .cara(5).vertice(4).x = 0.207735326794241 : .cara(5).vertice(4).y = -0.0740018802133279 : .cara(5).vertice(4).z = 0.5588

            'cara_6
            .cara(6).numero_de_vertices = 4
            .cara(6).vertice(1).x = 0.212686411412074 : .cara(6).vertice(1).y = -0.047027525319541 : .cara(6).vertice(1).z = 0
            .cara(6).vertice(2).x = 0.207735326794241 : .cara(6).vertice(2).y = -0.0740018802133279 : .cara(6).vertice(2).z = 0
            .cara(6).vertice(3).x = 0.207735326794241 : .cara(6).vertice(3).y = -0.0740018802133279 : .cara(6).vertice(3).z = 0.5588
            .cara(6).vertice(4).x = 0.212686411412074 : .cara(6).vertice(4).y = -0.047027525319541 : .cara(6).vertice(4).z = 0.5588

            'cara_7
            .cara(7).numero_de_vertices = 4
            .cara(7).vertice(1).x = 0.216232442150494 : .cara(7).vertice(1).y = -0.0198327698172188 : .cara(7).vertice(1).z = 0
            .cara(7).vertice(2).x = 0.212686411412074 : .cara(7).vertice(2).y = -0.047027525319541 : .cara(7).vertice(2).z = 0
            .cara(7).vertice(3).x = 0.212686411412074 : .cara(7).vertice(3).y = -0.047027525319541 : .cara(7).vertice(3).z = 0.5588
            .cara(7).vertice(4).x = 0.216232442150494 : .cara(7).vertice(4).y = -0.0198327698172188 : .cara(7).vertice(4).z = 0.5588

            'cara_8
            .cara(8).numero_de_vertices = 4
            .cara(8).vertice(1).x = 0.218363882423172 : .cara(8).vertice(1).y = 0.00750924955211274 : .cara(8).vertice(1).z = 0
            .cara(8).vertice(2).x = 0.216232442150494 : .cara(8).vertice(2).y = -0.0198327698172188 : .cara(8).vertice(2).z = 0
            .cara(8).vertice(3).x = 0.216232442150494 : .cara(8).vertice(3).y = -0.0198327698172188 : .cara(8).vertice(3).z = 0.5588
            .cara(8).vertice(4).x = 0.218363882423172 : .cara(8).vertice(4).y = 0.00750924955211274 : .cara(8).vertice(4).z = 0.5588

            'cara_9
            .cara(9).numero_de_vertices = 4
            .cara(9).vertice(1).x = 0.219075 : .cara(9).vertice(1).y = 0.0349249999999999 : .cara(9).vertice(1).z = 0
            .cara(9).vertice(2).x = 0.218363882423172 : .cara(9).vertice(2).y = 0.00750924955211274 : .cara(9).vertice(2).z = 0
            .cara(9).vertice(3).x = 0.218363882423172 : .cara(9).vertice(3).y = 0.00750924955211274 : .cara(9).vertice(3).z = 0.5588
            .cara(9).vertice(4).x = 0.219075 : .cara(9).vertice(4).y = 0.0349249999999999 : .cara(9).vertice(4).z = 0.5588


            'cara_10
            .cara(10).numero_de_vertices = 4
            .cara(10).vertice(1).x = 0.218363882423172 : .cara(10).vertice(1).y = 0.0623407504478872 : .cara(10).vertice(1).z = 0
            .cara(10).vertice(2).x = 0.219075 : .cara(10).vertice(2).y = 0.0349249999999999 : .cara(10).vertice(2).z = 0
            .cara(10).vertice(3).x = 0.219075 : .cara(10).vertice(3).y = 0.0349249999999999 : .cara(10).vertice(3).z = 0.5588
            .cara(10).vertice(4).x = 0.218363882423172 : .cara(10).vertice(4).y = 0.0623407504478872 : .cara(10).vertice(4).z = 0.5588

            'cara_11
            .cara(11).numero_de_vertices = 4
            .cara(11).vertice(1).x = 0.216232442150494 : .cara(11).vertice(1).y = 0.0896827698172187 : .cara(11).vertice(1).z = 0
            .cara(11).vertice(2).x = 0.218363882423172 : .cara(11).vertice(2).y = 0.0623407504478872 : .cara(11).vertice(2).z = 0
            .cara(11).vertice(3).x = 0.218363882423172 : .cara(11).vertice(3).y = 0.0623407504478872 : .cara(11).vertice(3).z = 0.5588
            .cara(11).vertice(4).x = 0.216232442150494 : .cara(11).vertice(4).y = 0.0896827698172187 : .cara(11).vertice(4).z = 0.5588

            'cara_12
            .cara(12).numero_de_vertices = 4
            .cara(12).vertice(1).x = 0.212686411412074 : .cara(12).vertice(1).y = 0.116877525319541 : .cara(12).vertice(1).z = 0
            .cara(12).vertice(2).x = 0.216232442150494 : .cara(12).vertice(2).y = 0.0896827698172187 : .cara(12).vertice(2).z = 0
            .cara(12).vertice(3).x = 0.216232442150494 : .cara(12).vertice(3).y = 0.0896827698172187 : .cara(12).vertice(3).z = 0.5588
            .cara(12).vertice(4).x = 0.212686411412074 : .cara(12).vertice(4).y = 0.116877525319541 : .cara(12).vertice(4).z = 0.5588

            'cara_13 
            .cara(13).numero_de_vertices = 4
            .cara(13).vertice(1).x = 0.207735326794241 : .cara(13).vertice(1).y = 0.143851880213328 : .cara(13).vertice(1).z = 0
            .cara(13).vertice(2).x = 0.212686411412074 : .cara(13).vertice(2).y = 0.116877525319541 : .cara(13).vertice(2).z = 0
            .cara(13).vertice(3).x = 0.212686411412074 : .cara(13).vertice(3).y = 0.116877525319541 : .cara(13).vertice(3).z = 0.5588
            .cara(13).vertice(4).x = 0.207735326794241 : .cara(13).vertice(4).y = 0.143851880213328 : .cara(13).vertice(4).z = 0.5588

            'cara_14
            .cara(14).numero_de_vertices = 4
            .cara(14).vertice(1).x = 0.201392503592144 : .cara(14).vertice(1).y = 0.170533290495692 : .cara(14).vertice(1).z = 0
            .cara(14).vertice(2).x = 0.207735326794241 : .cara(14).vertice(2).y = 0.143851880213328 : .cara(14).vertice(2).z = 0
            .cara(14).vertice(3).x = 0.207735326794241 : .cara(14).vertice(3).y = 0.143851880213328 : .cara(14).vertice(3).z = 0.5588
            .cara(14).vertice(4).x = 0.201392503592144 : .cara(14).vertice(4).y = 0.170533290495692 : .cara(14).vertice(4).z = 0.5588

            'cara_15
            .cara(15).numero_de_vertices = 4
            .cara(15).vertice(1).x = 0.193675 : .cara(15).vertice(1).y = 0.19685 : .cara(15).vertice(1).z = 0
            .cara(15).vertice(2).x = 0.201392503592144 : .cara(15).vertice(2).y = 0.170533290495692 : .cara(15).vertice(2).z = 0
            .cara(15).vertice(3).x = 0.201392503592144 : .cara(15).vertice(3).y = 0.170533290495692 : .cara(15).vertice(3).z = 0.5588
            .cara(15).vertice(4).x = 0.193675 : .cara(15).vertice(4).y = 0.19685 : .cara(15).vertice(4).z = 0.5588

            'cara_16
            .cara(16).numero_de_vertices = 4
            ' Face 16 is the flat top edge at y = 0.19685, running from x = 0 to 0.193675.
            .cara(16).vertice(1).x = 0 : .cara(16).vertice(1).y = 0.19685 : .cara(16).vertice(1).z = 0
            .cara(16).vertice(2).x = 0.193675 : .cara(16).vertice(2).y = 0.19685 : .cara(16).vertice(2).z = 0
            .cara(16).vertice(3).x = 0.193675 : .cara(16).vertice(3).y = 0.19685 : .cara(16).vertice(3).z = 0.5588
            .cara(16).vertice(4).x = 0 : .cara(16).vertice(4).y = 0.19685 : .cara(16).vertice(4).z = 0.5588

            'cara_17
            .cara(17).numero_de_vertices = 4
            ' Face 17 is the straight edge at x = 0, running from y = 0 to 0.19685.
            .cara(17).vertice(1).x = 0 : .cara(17).vertice(1).y = 0 : .cara(17).vertice(1).z = 0
            .cara(17).vertice(2).x = 0 : .cara(17).vertice(2).y = 0.19685 : .cara(17).vertice(2).z = 0
            .cara(17).vertice(3).x = 0 : .cara(17).vertice(3).y = 0.19685 : .cara(17).vertice(3).z = 0.5588
            .cara(17).vertice(4).x = 0 : .cara(17).vertice(4).y = 0 : .cara(17).vertice(4).z = 0.5588

            'cara_18
            .cara(18).numero_de_vertices = 4
            ' Face 18 closes the outline along the slanted edge from (0.130175, -0.127) back to
            ' the origin.
            .cara(18).vertice(1).x = 0.130175 : .cara(18).vertice(1).y = -0.127 : .cara(18).vertice(1).z = 0
            .cara(18).vertice(2).x = 0 : .cara(18).vertice(2).y = 0 : .cara(18).vertice(2).z = 0
            .cara(18).vertice(3).x = 0 : .cara(18).vertice(3).y = 0 : .cara(18).vertice(3).z = 0.5588
            .cara(18).vertice(4).x = 0.130175 : .cara(18).vertice(4).y = -0.127 : .cara(18).vertice(4).z = 0.5588

            'giramos el prisma par que salga con las X apuntando a 0 pero pa abajo
            Dim valor_temporal_auxiliar As Double
            ' Swapping Y and Z moves the extrusion depth onto Y (0 to 0.5588) and the profile's
            ' former Y values onto Z. For example, (0.130175, -0.127, 0) becomes (0.130175, 0,
            ' -0.127).
            For i = 1 To .numero_de_caras
                For j = 1 To .cara(i).numero_de_vertices
                    valor_temporal_auxiliar = .cara(i).vertice(j).z : .cara(i).vertice(j).z = .cara(i).vertice(j).y : .cara(i).vertice(j).y = valor_temporal_auxiliar
                Next
            Next

            ' This is called only after the swap, so it works on the 0 to 0.5588 extrusion span
            ' now on Y rather than on the profile's original Y range.
            .centrar_caja_en_Y()

        End With

    End Sub

End Class
