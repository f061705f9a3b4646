' Registers a two-box cluster loudspeaker model by appending a new Model to the shared
' speakerModel array and filling in its ratings, its cluster data and the outline of its
' enclosure. The shared counter numero_de_modelos_speaker is raised first and then used as the
' slot index for every write, so each call adds exactly one entry. The sh60_2 text resource is
' passed to lee_txt_y_cargalo_a_modelo_caja_numero for that slot. The forma geometry is written
' after that load, so for the fields set here these values are what the model holds when the sub
' returns. The outline is fourteen polygon faces, and the faces for negative y mirror those for
' positive y.
Partial Public Class Models

    'SH60
    Private Shared Sub sh60_2()
        ' Claims the next slot before anything is written. For example, with three models already
        ' registered this one lands in slot 4, and every later statement reuses that index.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        With speakerModel(numero_de_modelos_speaker)
            ' A fresh Model replaces whatever the slot held, so calling this sub twice gives two
            ' separate entries rather than updating one.
            speakerModel(numero_de_modelos_speaker) = New Model("SH60 2")
            ' The stored weight is 127 multiplied by Constantes.factorLibrasKg, passed through
            ' setPesoKg.
            speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 127)
            speakerModel(numero_de_modelos_speaker).setPowerRating(1000) 'watts rms
            ' Stores the slot index on the model itself, so code holding only the Model can find
            ' its place in speakerModel. It must match the index used everywhere else in this sub.
            speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
            speakerModel(numero_de_modelos_speaker).setMaxSpl(143.5)
            ' Marks the entry as a two-box cluster through the Model.CLUSTER_2 constant.
            speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_2) 'cluster de 2
            ' Links this cluster entry to its base model by the exact name string.
            speakerModel(numero_de_modelos_speaker).nombreModeloBaseDeCluster = "SH60"
            ' Wraps the embedded text resource in a StringReader so the loader can read it as a
            ' text stream.
            Dim stringreader = New System.IO.StringReader(My.Resources.sh60_2)
            ' The loader receives the slot index, not the Model, so it has to run after the new
            ' Model is placed in the slot on the line above. Otherwise it would load into whatever
            ' the slot held before.
            lee_txt_y_cargalo_a_modelo_caja_numero(stringreader, numero_de_modelos_speaker)
            ' The reader is closed only after the loader returns.
            stringreader.Close()
        End With

        ' Every face vertex below has x between about -0.689 and 0, y between -0.652 and 0.652,
        ' and z at either +0.3556 or -0.3556. The box therefore spans 0.7112 along z.
        With speakerModel(numero_de_modelos_speaker).forma
            .vertice_radiante.y = 0
            ' The radiating vertex sits at x -0.77, beyond the most negative face x of -0.689, on
            ' the line y = 0, z = 0, which is the plane the two halves mirror across.
            .vertice_radiante.x = -0.77
            .vertice_radiante.z = 0
            ' Must equal the number of faces filled below. Faces are indexed 1 to 14, and each
            ' face's numero_de_vertices says how many vertice entries are read.
            .numero_de_caras = 14


            ' Face 1 is a four-corner strip spanning both z planes between edge points (-0.3556,
            ' 0.6523) and (-0.4216, 0.6142). Face 5 repeats it with y negated.
            .cara(1).numero_de_vertices = 4
            .cara(1).vertice(1).x = -0.3555999904827090
            .cara(1).vertice(1).y = 0.6522786338837700
            .cara(1).vertice(1).z = 0.355600000000000
            .cara(1).vertice(2).x = -0.4215911262510830
            .cara(1).vertice(2).y = 0.6141786338837700
            .cara(1).vertice(2).z = 0.355600000000000
            .cara(1).vertice(3).x = -0.4215911262510830
            .cara(1).vertice(3).y = 0.6141786338837700
            .cara(1).vertice(3).z = -0.355600000000000
            .cara(1).vertice(4).x = -0.3555999904827090
            .cara(1).vertice(4).y = 0.6522786338837700
            .cara(1).vertice(4).z = -0.355600000000000

            ' Face 2 is the +z cap of the positive-y half, with seven corners. Near the centre,
            ' (0.0000000095, 0.0364), (-0.063, ~0) and (-0.066, -0.0017) carry values within 1e-8
            ' of zero. Face 4 mirrors it, for example y 0.6141786 becomes -0.6141786.
            .cara(2).numero_de_vertices = 7
            .cara(2).vertice(1).x = -0.4215911262510830
            .cara(2).vertice(1).y = 0.6141786338837700
            .cara(2).vertice(1).z = 0.3556
            .cara(2).vertice(2).x = -0.3555999904827090
            .cara(2).vertice(2).y = 0.6522786338837700
            .cara(2).vertice(2).z = 0.3556
            .cara(2).vertice(3).x = 0.00000000951729084430752
            .cara(2).vertice(3).y = 0.0363613667122768
            .cara(2).vertice(3).z = 0.3556
            .cara(2).vertice(4).x = -0.0629797250610161
            .cara(2).vertice(4).y = -0.0000000000000000320771187389823
            .cara(2).vertice(4).z = 0.3556
            .cara(2).vertice(5).x = -0.0659911262510832
            .cara(2).vertice(5).y = -0.00173863328772322
            .cara(2).vertice(5).z = 0.3556
            .cara(2).vertice(6).x = -0.616741168015003
            .cara(2).vertice(6).y = 0.00730842131806771
            .cara(2).vertice(6).z = 0.3556
            .cara(2).vertice(7).x = -0.6891311680150030
            .cara(2).vertice(7).y = 0.1326915792779790
            .cara(2).vertice(7).z = 0.3556

            ' Face 3 is a side strip from (-0.4216, 0.6142) down to (-0.6891, 0.1327) across both
            ' z planes. Face 7 is its mirror.
            .cara(3).numero_de_vertices = 4
            .cara(3).vertice(1).x = -0.4215911262510830
            .cara(3).vertice(1).y = 0.6141786338837700
            .cara(3).vertice(1).z = 0.3556
            .cara(3).vertice(2).x = -0.6891311680150030
            .cara(3).vertice(2).y = 0.1326915792779790
            .cara(3).vertice(2).z = 0.3556
            .cara(3).vertice(3).x = -0.6891311680150030
            .cara(3).vertice(3).y = 0.1326915792779790
            .cara(3).vertice(3).z = -0.3556
            .cara(3).vertice(4).x = -0.4215911262510830
            .cara(3).vertice(4).y = 0.6141786338837700
            .cara(3).vertice(4).z = -0.3556

            ' Face 4 is the +z cap of the negative-y half. Every y here is face 2's value negated,
            ' including vertex 5, which goes from -0.0017 to +0.0017.
            .cara(4).numero_de_vertices = 7
            .cara(4).vertice(1).x = -0.4215911262510830
            .cara(4).vertice(1).y = -0.6141786338837700
            .cara(4).vertice(1).z = 0.3556
            .cara(4).vertice(2).x = -0.3555999904827080
            .cara(4).vertice(2).y = -0.6522786338837700
            .cara(4).vertice(2).z = 0.3556
            .cara(4).vertice(3).x = 0.00000000951729084430752
            .cara(4).vertice(3).y = -0.0363613667122767
            .cara(4).vertice(3).z = 0.3556
            .cara(4).vertice(4).x = -0.0629797250610161
            .cara(4).vertice(4).y = -0.0000000000000000320771187389823
            .cara(4).vertice(4).z = 0.3556
            .cara(4).vertice(5).x = -0.0659911262510832
            .cara(4).vertice(5).y = 0.00173863328772315
            .cara(4).vertice(5).z = 0.3556
            .cara(4).vertice(6).x = -0.616741168015003
            .cara(4).vertice(6).y = -0.00730842131806771
            .cara(4).vertice(6).z = 0.3556
            .cara(4).vertice(7).x = -0.689131168015003
            .cara(4).vertice(7).y = -0.1326915792779790
            .cara(4).vertice(7).z = 0.3556

            ' Face 5 mirrors face 1 across y = 0.
            .cara(5).numero_de_vertices = 4
            .cara(5).vertice(1).x = -0.3555999904827080
            .cara(5).vertice(1).y = -0.6522786338837700
            .cara(5).vertice(1).z = 0.3556
            .cara(5).vertice(2).x = -0.4215911262510830
            .cara(5).vertice(2).y = -0.6141786338837700
            .cara(5).vertice(2).z = 0.3556
            .cara(5).vertice(3).x = -0.4215911262510830
            .cara(5).vertice(3).y = -0.6141786338837700
            .cara(5).vertice(3).z = -0.3556
            .cara(5).vertice(4).x = -0.3555999904827080
            .cara(5).vertice(4).y = -0.6522786338837700
            .cara(5).vertice(4).z = -0.3556

            ' Face 6 is the short side between (-0.6891, -0.1327) and (-0.6167, -0.0073). Face 9
            ' is its mirror.
            .cara(6).numero_de_vertices = 4
            .cara(6).vertice(1).x = -0.689131168015003
            .cara(6).vertice(1).y = -0.1326915792779790
            .cara(6).vertice(1).z = -0.3556
            .cara(6).vertice(2).x = -0.6891311680150030
            .cara(6).vertice(2).y = -0.1326915792779790
            .cara(6).vertice(2).z = 0.3556
            .cara(6).vertice(3).x = -0.6167411680150030
            .cara(6).vertice(3).y = -0.00730842131806771
            .cara(6).vertice(3).z = 0.3556
            .cara(6).vertice(4).x = -0.6167411680150030
            .cara(6).vertice(4).y = -0.00730842131806771
            .cara(6).vertice(4).z = -0.3556

            ' Face 7 mirrors face 3. It lists the same four points starting from the +z corner.
            .cara(7).numero_de_vertices = 4
            .cara(7).vertice(1).x = -0.6891311680150030
            .cara(7).vertice(1).y = -0.1326915792779790
            .cara(7).vertice(1).z = 0.3556
            .cara(7).vertice(2).x = -0.6891311680150030
            .cara(7).vertice(2).y = -0.1326915792779790
            .cara(7).vertice(2).z = -0.3556
            .cara(7).vertice(3).x = -0.4215911262510830
            .cara(7).vertice(3).y = -0.6141786338837700
            .cara(7).vertice(3).z = -0.3556
            .cara(7).vertice(4).x = -0.4215911262510830
            .cara(7).vertice(4).y = -0.6141786338837700
            .cara(7).vertice(4).z = 0.3556

            ' Face 8 is the -z cap of the positive-y half. It lists six of face 2's seven corners
            ' and leaves out (-0.063, ~0), which is why faces 12 and 13 have an odd corner count.
            .cara(8).numero_de_vertices = 6
            .cara(8).vertice(1).x = -0.6891311680150030
            .cara(8).vertice(1).y = 0.1326915792779790
            .cara(8).vertice(1).z = -0.3556
            .cara(8).vertice(2).x = -0.6167411680150030
            .cara(8).vertice(2).y = 0.00730842131806771
            .cara(8).vertice(2).z = -0.3556
            .cara(8).vertice(3).x = -0.0659911262510832
            .cara(8).vertice(3).y = -0.00173863328772322
            .cara(8).vertice(3).z = -0.3556
            .cara(8).vertice(4).x = 0.00000000951729084430752
            .cara(8).vertice(4).y = 0.0363613667122768
            .cara(8).vertice(4).z = -0.3556
            .cara(8).vertice(5).x = -0.3555999904827090
            .cara(8).vertice(5).y = 0.6522786338837700
            .cara(8).vertice(5).z = -0.3556
            .cara(8).vertice(6).x = -0.4215911262510830
            .cara(8).vertice(6).y = 0.6141786338837700
            .cara(8).vertice(6).z = -0.3556

            ' Face 9 mirrors face 6, joining (-0.6167, 0.0073) and (-0.6891, 0.1327) across both z
            ' planes.
            .cara(9).numero_de_vertices = 4
            .cara(9).vertice(1).x = -0.6167411680150030
            .cara(9).vertice(1).y = 0.00730842131806771
            .cara(9).vertice(1).z = -0.3556
            .cara(9).vertice(2).x = -0.6891311680150030
            .cara(9).vertice(2).y = 0.1326915792779790
            .cara(9).vertice(2).z = -0.3556
            .cara(9).vertice(3).x = -0.6891311680150030
            .cara(9).vertice(3).y = 0.1326915792779790
            .cara(9).vertice(3).z = 0.3556
            .cara(9).vertice(4).x = -0.6167411680150030
            .cara(9).vertice(4).y = 0.00730842131806771
            .cara(9).vertice(4).z = 0.3556

            ' Face 10 is the strip from the centre point (0, 0.0364) out to (-0.3556, 0.6523).
            ' Face 11 is its mirror.
            .cara(10).numero_de_vertices = 4
            .cara(10).vertice(1).x = 0.00000000951729084430752
            .cara(10).vertice(1).y = 0.0363613667122768
            .cara(10).vertice(1).z = 0.3556
            .cara(10).vertice(2).x = -0.3555999904827090
            .cara(10).vertice(2).y = 0.6522786338837700
            .cara(10).vertice(2).z = 0.3556
            .cara(10).vertice(3).x = -0.3555999904827090
            .cara(10).vertice(3).y = 0.6522786338837700
            .cara(10).vertice(3).z = -0.3556
            .cara(10).vertice(4).x = 0.00000000951729084430752
            .cara(10).vertice(4).y = 0.0363613667122768
            .cara(10).vertice(4).z = -0.3556

            ' Face 11 mirrors face 10, running from (0, -0.0364) out to (-0.3556, -0.6523).
            .cara(11).numero_de_vertices = 4
            .cara(11).vertice(1).x = 0.00000000951729084430752
            .cara(11).vertice(1).y = -0.0363613667122767
            .cara(11).vertice(1).z = 0.3556
            .cara(11).vertice(2).x = -0.3555999904827080
            .cara(11).vertice(2).y = -0.6522786338837700
            .cara(11).vertice(2).z = 0.3556
            .cara(11).vertice(3).x = -0.3555999904827080
            .cara(11).vertice(3).y = -0.6522786338837700
            .cara(11).vertice(3).z = -0.3556
            .cara(11).vertice(4).x = 0.00000000951729084430752
            .cara(11).vertice(4).y = -0.0363613667122767
            .cara(11).vertice(4).z = -0.3556

            ' Face 12 closes the positive-y half near y = 0. It has three corners on +z, including
            ' (-0.063, ~0), and two on -z, because the -z cap in face 8 lacks that point. That
            ' gives five corners in total.
            .cara(12).numero_de_vertices = 5
            .cara(12).vertice(1).x = -0.0659911262510832
            .cara(12).vertice(1).y = -0.00173863328772322
            .cara(12).vertice(1).z = 0.3556
            .cara(12).vertice(2).x = -0.0629797250610161
            .cara(12).vertice(2).y = -0.0000000000000000320771187389823
            .cara(12).vertice(2).z = 0.3556
            .cara(12).vertice(3).x = 0.00000000951729084430752
            .cara(12).vertice(3).y = 0.0363613667122768
            .cara(12).vertice(3).z = 0.3556
            .cara(12).vertice(4).x = 0.00000000951729084430752
            .cara(12).vertice(4).y = 0.0363613667122768
            .cara(12).vertice(4).z = -0.3556
            .cara(12).vertice(5).x = -0.0659911262510832
            .cara(12).vertice(5).y = -0.00173863328772322
            .cara(12).vertice(5).z = -0.3556

            ' Face 13 mirrors face 12 with y negated and uses the same three-plus-two split
            ' between the +z and -z planes.
            .cara(13).numero_de_vertices = 5
            .cara(13).vertice(1).x = -0.0659911262510832
            .cara(13).vertice(1).y = 0.00173863328772315
            .cara(13).vertice(1).z = 0.3556
            .cara(13).vertice(2).x = -0.0629797250610161
            .cara(13).vertice(2).y = -0.0000000000000000320771187389823
            .cara(13).vertice(2).z = 0.3556
            .cara(13).vertice(3).x = 0.00000000951729084430752
            .cara(13).vertice(3).y = -0.0363613667122767
            .cara(13).vertice(3).z = 0.3556
            .cara(13).vertice(4).x = 0.00000000951729084430752
            .cara(13).vertice(4).y = -0.0363613667122767
            .cara(13).vertice(4).z = -0.3556
            .cara(13).vertice(5).x = -0.0659911262510832
            .cara(13).vertice(5).y = 0.00173863328772315
            .cara(13).vertice(5).z = -0.3556

            ' Face 14 is the -z cap of the negative-y half and mirrors face 8. It also has six
            ' corners with no (-0.063, ~0) point.
            .cara(14).numero_de_vertices = 6
            .cara(14).vertice(1).x = -0.4215911262510830
            .cara(14).vertice(1).y = -0.6141786338837700
            .cara(14).vertice(1).z = -0.3556
            .cara(14).vertice(2).x = -0.6891311680150030
            .cara(14).vertice(2).y = -0.1326915792779790
            .cara(14).vertice(2).z = -0.3556
            .cara(14).vertice(3).x = -0.6167411680150030
            .cara(14).vertice(3).y = -0.00730842131806771
            .cara(14).vertice(3).z = -0.3556
            .cara(14).vertice(4).x = -0.0659911262510832
            .cara(14).vertice(4).y = 0.00173863328772315
            .cara(14).vertice(4).z = -0.3556
            .cara(14).vertice(5).x = 0.00000000951729084430752
            .cara(14).vertice(5).y = -0.0363613667122767
            .cara(14).vertice(5).z = -0.3556
            .cara(14).vertice(6).x = -0.3555999904827080
            .cara(14).vertice(6).y = -0.6522786338837700
            .cara(14).vertice(6).z = -0.3556

        End With

    End Sub


End Class
