' Registers two speaker models in the shared speakerModel table. Each uses a private shared
' builder that claims the next slot and sets fixed ratings. It then loads text data from an
' embedded resource through lee_txt_y_cargalo_a_modelo_caja_numero and writes a hand-built polygon
' mesh into the model's forma. Both builders share the counter numero_de_modelos_speaker, and
' every call claims a new slot, so each must run once per registration. Inside each builder the
' steps run in a fixed order: create, rate, load text, set geometry. sh69_3 also marks its model
' as a three-way cluster based on SH69 and sets a radiating vertex; sh95 sets neither and leaves
' those fields as the constructor or loader leaves them.
Partial Public Class Models

    ''' <summary>
    ''' Builds the "SH69 3" entry. Its 31 faces form three groups: a middle segment with y inside
    ''' ±0.27, and an upper and a lower segment that mirror each other across y = 0. All three span
    ''' z from -0.435 to 0.435.
    ''' </summary>
    Private Shared Sub sh69_3()
        ' The counter is raised before it is used, so the new model lands one past the last filled
        ' slot, and afterwards the counter equals the highest filled index. Calling this builder
        ' twice adds two separate entries rather than replacing one.
        numero_de_modelos_speaker += 1

        ' Copied into a local so every later line addresses the same slot, even if the shared
        ' counter moves afterwards.
        Dim numeroDeModelo As Integer = numero_de_modelos_speaker
        ' The name given to the constructor contains a space, while the resource key read below is
        ' sh69_3, so the two strings cannot be derived from each other.
        speakerModel(numeroDeModelo) = New Model("SH69 3")
        ' Stores the slot index on the model itself, so code that holds only the model can still
        ' find its position in speakerModel.
        speakerModel(numeroDeModelo).numeroDeListaEnDirect = numeroDeModelo

        ' Maximum SPL of 141.5 for this model; sh95 uses 132.
        speakerModel(numeroDeModelo).setMaxSpl(141.5)
        ' The mass is not written as a literal: 116 is multiplied by Constantes.factorLibrasKg, so
        ' changing that constant rescales every weight set this way.
        speakerModel(numeroDeModelo).setPesoKg(Constantes.factorLibrasKg * 116)
        ' Power rating of 1000 for this model; sh95 uses 400.
        speakerModel(numeroDeModelo).setPowerRating(1000)
        ' Only this builder sets a cluster type; sh95 leaves the field at its default.
        speakerModel(numeroDeModelo).setTipoCluster(Model.CLUSTER_3)
        ' Links this entry to the base model name SH69; the string must match that model's name
        ' exactly for any lookup by name to find it.
        speakerModel(numeroDeModelo).nombreModeloBaseDeCluster = "SH69"

        ' The text data comes from the embedded resource sh69_3, read through a StringReader over
        ' the resource string.
        Dim sr As New IO.StringReader(My.Resources.sh69_3)
        ' The loader receives the reader together with the slot index, so it writes into this same
        ' entry rather than into a new one.
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, numeroDeModelo)
        ' The reader is closed only after the loader has returned.
        sr.Close()

        ' The geometry is written after the text load, so any forma fields the loader may also
        ' fill are overwritten by the values below.
        With speakerModel(numeroDeModelo)
            With .forma
                ' The radiating vertex (-0.23, 0, 0) lies on the centre line y = 0, z = 0 of the
                ' middle segment. That segment runs from its back wall at x = -0.43 to its front
                ' at x ≈ 0.
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.23
                .vertice_radiante.z = 0

                ' This count must match the highest cara index filled below; faces are numbered
                ' from 1. Each face's numero_de_vertices says how many of its vertice entries,
                ' also counted from 1, are used: 3, 4 or 6 here.
                .numero_de_caras = 31
                '***************************  CARA 1     **********************
                .cara(1).numero_de_vertices = 4
                ' Face 1 is a wall of the upper segment running the full depth, z 0.435 to -0.435,
                ' along the slanted edge from (-0.4307, 0.0812) to (-0.1012, 0.2720).
                .cara(1).vertice(1).x = -0.430717975445849
                .cara(1).vertice(1).y = 0.0812435565298214
                .cara(1).vertice(1).z = 0.435
                .cara(1).vertice(2).x = -0.101173148726806
                .cara(1).vertice(2).y = 0.272031939778686
                .cara(1).vertice(2).z = 0.435
                .cara(1).vertice(3).x = -0.101173148726806
                .cara(1).vertice(3).y = 0.272031939778686
                .cara(1).vertice(3).z = -0.435
                .cara(1).vertice(4).x = -0.430717975445849
                .cara(1).vertice(4).y = 0.0812435565298214
                .cara(1).vertice(4).z = -0.435
                '***************************  CARA 2     **********************
                .cara(2).numero_de_vertices = 6
                ' Face 2 is the upper segment's six-point cap in the plane z = 0.435. Its outline
                ' runs (-0.1012, 0.272) → (-0.4307, 0.0812) → (-0.5693, 0.1612) → (-0.5688, 0.542)
                ' → (-0.5188, 0.6286) → (-0.0512, 0.3586). Face 11 is the same outline at z =
                ' -0.435, and face 6 is this cap with y negated.
                .cara(2).vertice(1).x = -0.101173148726806
                .cara(2).vertice(1).y = 0.272031939778686
                .cara(2).vertice(1).z = 0.435
                .cara(2).vertice(2).x = -0.430717975445849
                .cara(2).vertice(2).y = 0.0812435565298214
                .cara(2).vertice(2).z = 0.435
                .cara(2).vertice(3).x = -0.569282040051359
                .cara(2).vertice(3).y = 0.161243556529821
                .cara(2).vertice(3).z = 0.435
                .cara(2).vertice(4).x = -0.568826866770403
                .cara(2).vertice(4).y = 0.542031939778686
                .cara(2).vertice(4).z = 0.435
                .cara(2).vertice(5).x = -0.518826866770403
                .cara(2).vertice(5).y = 0.62863448015713
                .cara(2).vertice(5).z = 0.435
                .cara(2).vertice(6).x = -0.0511731487268057
                .cara(2).vertice(6).y = 0.35863448015713
                .cara(2).vertice(6).z = 0.435
                '***************************  CARA 3     **********************
                .cara(3).numero_de_vertices = 4
                ' Face 3 is the middle segment's wall between (-0.1, 0.27) and (-0.43, 0.08). Each
                ' of its points lies within about 0.0012 of a face 1 point in x and y, so the
                ' upper and middle segments meet along nearly the same slanted plane.
                .cara(3).vertice(1).x = -0.100000003576279
                .cara(3).vertice(1).y = 0.27
                .cara(3).vertice(1).z = 0.435
                .cara(3).vertice(2).x = -0.430000003576279
                .cara(3).vertice(2).y = 0.08
                .cara(3).vertice(2).z = 0.435
                .cara(3).vertice(3).x = -0.430000003576279
                .cara(3).vertice(3).y = 0.08
                .cara(3).vertice(3).z = -0.435
                .cara(3).vertice(4).x = -0.100000003576279
                .cara(3).vertice(4).y = 0.27
                .cara(3).vertice(4).z = -0.435
                '***************************  CARA 4     **********************
                .cara(4).numero_de_vertices = 6
                ' Face 4 is the middle segment's six-point cap at z = 0.435. It spans x from -0.43
                ' to about 0 and y ±0.27, with the back corners cut in to y ±0.08 at x = -0.43.
                .cara(4).vertice(1).x = -0.430000003576279
                .cara(4).vertice(1).y = 0.08
                .cara(4).vertice(1).z = 0.435
                .cara(4).vertice(2).x = -0.100000003576279
                .cara(4).vertice(2).y = 0.27
                .cara(4).vertice(2).z = 0.435
                .cara(4).vertice(3).x = -0.00000000357627866209853
                .cara(4).vertice(3).y = 0.27
                .cara(4).vertice(3).z = 0.435
                .cara(4).vertice(4).x = -0.00000000357627866209853
                .cara(4).vertice(4).y = -0.27
                .cara(4).vertice(4).z = 0.435
                .cara(4).vertice(5).x = -0.100000003576279
                .cara(4).vertice(5).y = -0.27
                .cara(4).vertice(5).z = 0.435
                .cara(4).vertice(6).x = -0.430000003576279
                .cara(4).vertice(6).y = -0.08
                .cara(4).vertice(6).z = 0.435
                '***************************  CARA 5     **********************
                .cara(5).numero_de_vertices = 4
                ' Face 5 is a lower-segment wall between (-0.4307, -0.0812) and (-0.5693,
                ' -0.1612); it is the y-mirror of face 10.
                .cara(5).vertice(1).x = -0.430717975445849
                .cara(5).vertice(1).y = -0.0812435565298214
                .cara(5).vertice(1).z = 0.435
                .cara(5).vertice(2).x = -0.569282040051359
                .cara(5).vertice(2).y = -0.161243556529821
                .cara(5).vertice(2).z = 0.435
                .cara(5).vertice(3).x = -0.569282040051359
                .cara(5).vertice(3).y = -0.161243556529821
                .cara(5).vertice(3).z = -0.435
                .cara(5).vertice(4).x = -0.430717975445849
                .cara(5).vertice(4).y = -0.0812435565298214
                .cara(5).vertice(4).z = -0.435
                '***************************  CARA 6     **********************
                .cara(6).numero_de_vertices = 6
                ' Face 6 is the lower segment's cap at z = 0.435, that is, face 2's outline with y
                ' negated.
                .cara(6).vertice(1).x = -0.569282040051359
                .cara(6).vertice(1).y = -0.161243556529821
                .cara(6).vertice(1).z = 0.435
                .cara(6).vertice(2).x = -0.430717975445849
                .cara(6).vertice(2).y = -0.0812435565298214
                .cara(6).vertice(2).z = 0.435
                .cara(6).vertice(3).x = -0.101173148726806
                .cara(6).vertice(3).y = -0.272031939778686
                .cara(6).vertice(3).z = 0.435
                .cara(6).vertice(4).x = -0.0511731487268057
                .cara(6).vertice(4).y = -0.35863448015713
                .cara(6).vertice(4).z = 0.435
                .cara(6).vertice(5).x = -0.518826866770402
                .cara(6).vertice(5).y = -0.62863448015713
                .cara(6).vertice(5).z = 0.435
                .cara(6).vertice(6).x = -0.568826866770402
                .cara(6).vertice(6).y = -0.542031939778686
                .cara(6).vertice(6).z = 0.435
                '***************************  CARA 7     **********************
                .cara(7).numero_de_vertices = 4
                ' Face 7 is the middle segment's back wall in the plane x = -0.43, spanning y
                ' ±0.08. It joins the cut corners of caps 4 and 8.
                .cara(7).vertice(1).x = -0.430000003576279
                .cara(7).vertice(1).y = -0.08
                .cara(7).vertice(1).z = -0.435
                .cara(7).vertice(2).x = -0.430000003576279
                .cara(7).vertice(2).y = 0.08
                .cara(7).vertice(2).z = -0.435
                .cara(7).vertice(3).x = -0.430000003576279
                .cara(7).vertice(3).y = 0.08
                .cara(7).vertice(3).z = 0.435
                .cara(7).vertice(4).x = -0.430000003576279
                .cara(7).vertice(4).y = -0.08
                .cara(7).vertice(4).z = 0.435
                '***************************  CARA 8     **********************
                .cara(8).numero_de_vertices = 6
                ' Face 8 covers the same six points as face 4 at z = -0.435 but walks them in
                ' reverse order (P, U, T, S, R, Q against P, Q, R, S, T, U). Caps 11 and 9 reverse
                ' caps 2 and 6 in the same way, so edits to a cap should keep this pairing.
                .cara(8).vertice(1).x = -0.430000003576279
                .cara(8).vertice(1).y = 0.08
                .cara(8).vertice(1).z = -0.435
                .cara(8).vertice(2).x = -0.430000003576279
                .cara(8).vertice(2).y = -0.08
                .cara(8).vertice(2).z = -0.435
                .cara(8).vertice(3).x = -0.100000003576279
                .cara(8).vertice(3).y = -0.27
                .cara(8).vertice(3).z = -0.435
                .cara(8).vertice(4).x = -0.00000000357627866209853
                .cara(8).vertice(4).y = -0.27
                .cara(8).vertice(4).z = -0.435
                .cara(8).vertice(5).x = -0.00000000357627866209853
                .cara(8).vertice(5).y = 0.27
                .cara(8).vertice(5).z = -0.435
                .cara(8).vertice(6).x = -0.100000003576279
                .cara(8).vertice(6).y = 0.27
                .cara(8).vertice(6).z = -0.435
                '***************************  CARA 9     **********************
                .cara(9).numero_de_vertices = 6
                ' Face 9 walks face 6's six points at z = -0.435 in the opposite direction.
                .cara(9).vertice(1).x = -0.430717975445849
                .cara(9).vertice(1).y = -0.0812435565298214
                .cara(9).vertice(1).z = -0.435
                .cara(9).vertice(2).x = -0.569282040051359
                .cara(9).vertice(2).y = -0.161243556529821
                .cara(9).vertice(2).z = -0.435
                .cara(9).vertice(3).x = -0.568826866770402
                .cara(9).vertice(3).y = -0.542031939778686
                .cara(9).vertice(3).z = -0.435
                .cara(9).vertice(4).x = -0.518826866770402
                .cara(9).vertice(4).y = -0.62863448015713
                .cara(9).vertice(4).z = -0.435
                .cara(9).vertice(5).x = -0.0511731487268057
                .cara(9).vertice(5).y = -0.35863448015713
                .cara(9).vertice(5).z = -0.435
                .cara(9).vertice(6).x = -0.101173148726806
                .cara(9).vertice(6).y = -0.272031939778686
                .cara(9).vertice(6).z = -0.435
                '***************************  CARA 10     **********************
                .cara(10).numero_de_vertices = 4
                ' Face 10 is an upper-segment wall from (-0.4307, 0.0812) out to (-0.5693,
                ' 0.1612), running the full depth.
                .cara(10).vertice(1).x = -0.430717975445849
                .cara(10).vertice(1).y = 0.0812435565298214
                .cara(10).vertice(1).z = -0.435
                .cara(10).vertice(2).x = -0.569282040051359
                .cara(10).vertice(2).y = 0.161243556529821
                .cara(10).vertice(2).z = -0.435
                .cara(10).vertice(3).x = -0.569282040051359
                .cara(10).vertice(3).y = 0.161243556529821
                .cara(10).vertice(3).z = 0.435
                .cara(10).vertice(4).x = -0.430717975445849
                .cara(10).vertice(4).y = 0.0812435565298214
                .cara(10).vertice(4).z = 0.435
                '***************************  CARA 11     **********************
                .cara(11).numero_de_vertices = 6
                ' Face 11 is face 2's outline at z = -0.435, listed in reverse: C B A F E D
                ' against A B C D E F.
                .cara(11).vertice(1).x = -0.569282040051359
                .cara(11).vertice(1).y = 0.161243556529821
                .cara(11).vertice(1).z = -0.435
                .cara(11).vertice(2).x = -0.430717975445849
                .cara(11).vertice(2).y = 0.0812435565298214
                .cara(11).vertice(2).z = -0.435
                .cara(11).vertice(3).x = -0.101173148726806
                .cara(11).vertice(3).y = 0.272031939778686
                .cara(11).vertice(3).z = -0.435
                .cara(11).vertice(4).x = -0.0511731487268057
                .cara(11).vertice(4).y = 0.35863448015713
                .cara(11).vertice(4).z = -0.435
                .cara(11).vertice(5).x = -0.518826866770403
                .cara(11).vertice(5).y = 0.62863448015713
                .cara(11).vertice(5).z = -0.435
                .cara(11).vertice(6).x = -0.568826866770403
                .cara(11).vertice(6).y = 0.542031939778686
                .cara(11).vertice(6).z = -0.435
                '***************************  CARA 12     **********************
                .cara(12).numero_de_vertices = 4
                ' Face 12 is the lower segment's outer wall between y -0.1612 and -0.5420. Its x
                ' barely moves, from -0.56928 to -0.56883, so it is close to, but not exactly in,
                ' a plane of constant x.
                .cara(12).vertice(1).x = -0.569282040051359
                .cara(12).vertice(1).y = -0.161243556529821
                .cara(12).vertice(1).z = 0.435
                .cara(12).vertice(2).x = -0.568826866770402
                .cara(12).vertice(2).y = -0.542031939778686
                .cara(12).vertice(2).z = 0.435
                .cara(12).vertice(3).x = -0.568826866770402
                .cara(12).vertice(3).y = -0.542031939778686
                .cara(12).vertice(3).z = -0.435
                .cara(12).vertice(4).x = -0.569282040051359
                .cara(12).vertice(4).y = -0.161243556529821
                .cara(12).vertice(4).z = -0.435
                '***************************  CARA 13     **********************
                .cara(13).numero_de_vertices = 4
                ' Face 13 is the upper-segment mirror of face 12, spanning y 0.542 down to 0.1612.
                .cara(13).vertice(1).x = -0.568826866770403
                .cara(13).vertice(1).y = 0.542031939778686
                .cara(13).vertice(1).z = 0.435
                .cara(13).vertice(2).x = -0.569282040051359
                .cara(13).vertice(2).y = 0.161243556529821
                .cara(13).vertice(2).z = 0.435
                .cara(13).vertice(3).x = -0.569282040051359
                .cara(13).vertice(3).y = 0.161243556529821
                .cara(13).vertice(3).z = -0.435
                .cara(13).vertice(4).x = -0.568826866770403
                .cara(13).vertice(4).y = 0.542031939778686
                .cara(13).vertice(4).z = -0.435
                '***************************  CARA 14     **********************
                .cara(14).numero_de_vertices = 4
                ' Face 14 is a short upper wall from (-0.5688, 0.5420) to (-0.5188, 0.6286),
                ' closing the corner between faces 13 and 30.
                .cara(14).vertice(1).x = -0.518826866770403
                .cara(14).vertice(1).y = 0.62863448015713
                .cara(14).vertice(1).z = 0.435
                .cara(14).vertice(2).x = -0.568826866770403
                .cara(14).vertice(2).y = 0.542031939778686
                .cara(14).vertice(2).z = 0.435
                .cara(14).vertice(3).x = -0.568826866770403
                .cara(14).vertice(3).y = 0.542031939778686
                .cara(14).vertice(3).z = -0.435
                .cara(14).vertice(4).x = -0.518826866770403
                .cara(14).vertice(4).y = 0.62863448015713
                .cara(14).vertice(4).z = -0.435
                '***************************  CARA 15     **********************
                .cara(15).numero_de_vertices = 4
                ' Face 15 is the lower mirror of face 14.
                .cara(15).vertice(1).x = -0.568826866770402
                .cara(15).vertice(1).y = -0.542031939778686
                .cara(15).vertice(1).z = 0.435
                .cara(15).vertice(2).x = -0.518826866770402
                .cara(15).vertice(2).y = -0.62863448015713
                .cara(15).vertice(2).z = 0.435
                .cara(15).vertice(3).x = -0.518826866770402
                .cara(15).vertice(3).y = -0.62863448015713
                .cara(15).vertice(3).z = -0.435
                .cara(15).vertice(4).x = -0.568826866770402
                .cara(15).vertice(4).y = -0.542031939778686
                .cara(15).vertice(4).z = -0.435
                '***************************  CARA 16     **********************
                .cara(16).numero_de_vertices = 4
                ' Face 16 is a short lower wall from (-0.1012, -0.2720) to (-0.0512, -0.3586);
                ' face 19 is its upper mirror.
                .cara(16).vertice(1).x = -0.101173148726806
                .cara(16).vertice(1).y = -0.272031939778686
                .cara(16).vertice(1).z = -0.435
                .cara(16).vertice(2).x = -0.0511731487268057
                .cara(16).vertice(2).y = -0.35863448015713
                .cara(16).vertice(2).z = -0.435
                .cara(16).vertice(3).x = -0.0511731487268057
                .cara(16).vertice(3).y = -0.35863448015713
                .cara(16).vertice(3).z = 0.435
                .cara(16).vertice(4).x = -0.101173148726806
                .cara(16).vertice(4).y = -0.272031939778686
                .cara(16).vertice(4).z = 0.435
                '***************************  CARA 17     **********************
                .cara(17).numero_de_vertices = 4
                ' Face 17 is the middle segment's strip in the plane y = -0.27, from x -0.1 to
                ' about 0; face 18 is the same strip at y = +0.27.
                .cara(17).vertice(1).x = -0.00000000357627866209853
                .cara(17).vertice(1).y = -0.27
                .cara(17).vertice(1).z = -0.435
                .cara(17).vertice(2).x = -0.100000003576279
                .cara(17).vertice(2).y = -0.27
                .cara(17).vertice(2).z = -0.435
                .cara(17).vertice(3).x = -0.100000003576279
                .cara(17).vertice(3).y = -0.27
                .cara(17).vertice(3).z = 0.435
                .cara(17).vertice(4).x = -0.00000000357627866209853
                .cara(17).vertice(4).y = -0.27
                .cara(17).vertice(4).z = 0.435
                '***************************  CARA 18     **********************
                .cara(18).numero_de_vertices = 4
                ' Face 18 lists its corners in a different order from face 17 (x -0.1 first), so
                ' the two strips run in opposite directions.
                .cara(18).vertice(1).x = -0.100000003576279
                .cara(18).vertice(1).y = 0.27
                .cara(18).vertice(1).z = -0.435
                .cara(18).vertice(2).x = -0.00000000357627866209853
                .cara(18).vertice(2).y = 0.27
                .cara(18).vertice(2).z = -0.435
                .cara(18).vertice(3).x = -0.00000000357627866209853
                .cara(18).vertice(3).y = 0.27
                .cara(18).vertice(3).z = 0.435
                .cara(18).vertice(4).x = -0.100000003576279
                .cara(18).vertice(4).y = 0.27
                .cara(18).vertice(4).z = 0.435
                '***************************  CARA 19     **********************
                .cara(19).numero_de_vertices = 4
                ' Face 19 spans from (-0.0512, 0.3586) to (-0.1012, 0.2720) across the full depth.
                .cara(19).vertice(1).x = -0.0511731487268057
                .cara(19).vertice(1).y = 0.35863448015713
                .cara(19).vertice(1).z = -0.435
                .cara(19).vertice(2).x = -0.101173148726806
                .cara(19).vertice(2).y = 0.272031939778686
                .cara(19).vertice(2).z = -0.435
                .cara(19).vertice(3).x = -0.101173148726806
                .cara(19).vertice(3).y = 0.272031939778686
                .cara(19).vertice(3).z = 0.435
                .cara(19).vertice(4).x = -0.0511731487268057
                .cara(19).vertice(4).y = 0.35863448015713
                .cara(19).vertice(4).z = 0.435
                '***************************  CARA 20     **********************
                .cara(20).numero_de_vertices = 3
                ' Faces 20 to 23 are triangles that all share the point (-0.455, -0.1992, 0). That
                ' point is midway in z and inside the lower cap's outline. Each triangle takes one
                ' edge of the rectangle with corners (-0.5188, -0.6286, ±0.435) and (-0.0512,
                ' -0.3586, ±0.435). The side between those corners is therefore a four-sided
                ' pyramid, not one flat face. This face takes the edge at x -0.5188.
                .cara(20).vertice(1).x = -0.518826866770402
                .cara(20).vertice(1).y = -0.62863448015713
                .cara(20).vertice(1).z = 0.435
                .cara(20).vertice(2).x = -0.455000007748604
                .cara(20).vertice(2).y = -0.199185842870421
                .cara(20).vertice(2).z = 0
                .cara(20).vertice(3).x = -0.518826866770402
                .cara(20).vertice(3).y = -0.62863448015713
                .cara(20).vertice(3).z = -0.435
                '***************************  CARA 21     **********************
                .cara(21).numero_de_vertices = 3
                ' Face 21 takes the rectangle's edge in the plane z = 0.435, from (-0.5188,
                ' -0.6286) to (-0.0512, -0.3586).
                .cara(21).vertice(1).x = -0.455000007748604
                .cara(21).vertice(1).y = -0.199185842870421
                .cara(21).vertice(1).z = 0
                .cara(21).vertice(2).x = -0.518826866770402
                .cara(21).vertice(2).y = -0.62863448015713
                .cara(21).vertice(2).z = 0.435
                .cara(21).vertice(3).x = -0.0511731487268057
                .cara(21).vertice(3).y = -0.35863448015713
                .cara(21).vertice(3).z = 0.435
                '***************************  CARA 22     **********************
                .cara(22).numero_de_vertices = 3
                ' Face 22 takes the rectangle's edge at x -0.0512, running along z.
                .cara(22).vertice(1).x = -0.0511731487268057
                .cara(22).vertice(1).y = -0.35863448015713
                .cara(22).vertice(1).z = -0.435
                .cara(22).vertice(2).x = -0.455000007748604
                .cara(22).vertice(2).y = -0.199185842870421
                .cara(22).vertice(2).z = 0
                .cara(22).vertice(3).x = -0.0511731487268057
                .cara(22).vertice(3).y = -0.35863448015713
                .cara(22).vertice(3).z = 0.435
                '***************************  CARA 23     **********************
                .cara(23).numero_de_vertices = 3
                ' Face 23 takes the rectangle's edge in the plane z = -0.435, completing the four
                ' triangles around (-0.455, -0.1992, 0).
                .cara(23).vertice(1).x = -0.455000007748604
                .cara(23).vertice(1).y = -0.199185842870421
                .cara(23).vertice(1).z = 0
                .cara(23).vertice(2).x = -0.0511731487268057
                .cara(23).vertice(2).y = -0.35863448015713
                .cara(23).vertice(2).z = -0.435
                .cara(23).vertice(3).x = -0.518826866770402
                .cara(23).vertice(3).y = -0.62863448015713
                .cara(23).vertice(3).z = -0.435
                '***************************  CARA 24     **********************
                .cara(24).numero_de_vertices = 3
                ' Faces 24 to 27 close the middle segment's side at x ≈ 0, the rectangle with
                ' corners (0, ±0.27, ±0.435). They are four triangles meeting at (-0.34, 0, 0), a
                ' tip 0.34 back along x, so there is no flat face at x = 0. Face 24 takes the y =
                ' 0.27 edge.
                .cara(24).vertice(1).x = -0.340000003576279
                .cara(24).vertice(1).y = 0
                .cara(24).vertice(1).z = 0
                .cara(24).vertice(2).x = -0.00000000357627866209853
                .cara(24).vertice(2).y = 0.27
                .cara(24).vertice(2).z = 0.435
                .cara(24).vertice(3).x = -0.00000000357627866209853
                .cara(24).vertice(3).y = 0.27
                .cara(24).vertice(3).z = -0.435
                '***************************  CARA 25     **********************
                .cara(25).numero_de_vertices = 3
                ' Face 25 takes the z = 0.435 edge, from y 0.27 to -0.27.
                .cara(25).vertice(1).x = -0.00000000357627866209853
                .cara(25).vertice(1).y = 0.27
                .cara(25).vertice(1).z = 0.435
                .cara(25).vertice(2).x = -0.340000003576279
                .cara(25).vertice(2).y = 0
                .cara(25).vertice(2).z = 0
                .cara(25).vertice(3).x = -0.00000000357627866209853
                .cara(25).vertice(3).y = -0.27
                .cara(25).vertice(3).z = 0.435
                '***************************  CARA 26     **********************
                .cara(26).numero_de_vertices = 3
                ' Face 26 takes the y = -0.27 edge.
                .cara(26).vertice(1).x = -0.340000003576279
                .cara(26).vertice(1).y = 0
                .cara(26).vertice(1).z = 0
                .cara(26).vertice(2).x = -0.00000000357627866209853
                .cara(26).vertice(2).y = -0.27
                .cara(26).vertice(2).z = -0.435
                .cara(26).vertice(3).x = -0.00000000357627866209853
                .cara(26).vertice(3).y = -0.27
                .cara(26).vertice(3).z = 0.435
                '***************************  CARA 27     **********************
                .cara(27).numero_de_vertices = 3
                ' Face 27 takes the z = -0.435 edge, the last of the four.
                .cara(27).vertice(1).x = -0.00000000357627866209853
                .cara(27).vertice(1).y = -0.27
                .cara(27).vertice(1).z = -0.435
                .cara(27).vertice(2).x = -0.340000003576279
                .cara(27).vertice(2).y = 0
                .cara(27).vertice(2).z = 0
                .cara(27).vertice(3).x = -0.00000000357627866209853
                .cara(27).vertice(3).y = 0.27
                .cara(27).vertice(3).z = -0.435
                '***************************  CARA 28     **********************
                .cara(28).numero_de_vertices = 3
                ' Faces 28 to 31 repeat the construction of faces 20 to 23 for the upper segment,
                ' around the point (-0.455, 0.1992, 0), which is that point with y negated. Face
                ' 28 takes the edge at x -0.0512.
                .cara(28).vertice(1).x = -0.455000007748604
                .cara(28).vertice(1).y = 0.199185842870421
                .cara(28).vertice(1).z = 0
                .cara(28).vertice(2).x = -0.0511731487268057
                .cara(28).vertice(2).y = 0.35863448015713
                .cara(28).vertice(2).z = -0.435
                .cara(28).vertice(3).x = -0.0511731487268057
                .cara(28).vertice(3).y = 0.35863448015713
                .cara(28).vertice(3).z = 0.435
                '***************************  CARA 29     **********************
                .cara(29).numero_de_vertices = 3
                ' Face 29 takes the z = -0.435 edge, from (-0.0512, 0.3586) to (-0.5188, 0.6286).
                .cara(29).vertice(1).x = -0.0511731487268057
                .cara(29).vertice(1).y = 0.35863448015713
                .cara(29).vertice(1).z = -0.435
                .cara(29).vertice(2).x = -0.455000007748604
                .cara(29).vertice(2).y = 0.199185842870421
                .cara(29).vertice(2).z = 0
                .cara(29).vertice(3).x = -0.518826866770403
                .cara(29).vertice(3).y = 0.62863448015713
                .cara(29).vertice(3).z = -0.435
                '***************************  CARA 30     **********************
                .cara(30).numero_de_vertices = 3
                ' Face 30 takes the edge at x -0.5188.
                .cara(30).vertice(1).x = -0.455000007748604
                .cara(30).vertice(1).y = 0.199185842870421
                .cara(30).vertice(1).z = 0
                .cara(30).vertice(2).x = -0.518826866770403
                .cara(30).vertice(2).y = 0.62863448015713
                .cara(30).vertice(2).z = 0.435
                .cara(30).vertice(3).x = -0.518826866770403
                .cara(30).vertice(3).y = 0.62863448015713
                .cara(30).vertice(3).z = -0.435
                '***************************  CARA 31     **********************
                .cara(31).numero_de_vertices = 3
                ' Face 31 takes the z = 0.435 edge.
                .cara(31).vertice(1).x = -0.518826866770403
                .cara(31).vertice(1).y = 0.62863448015713
                .cara(31).vertice(1).z = 0.435
                .cara(31).vertice(2).x = -0.455000007748604
                .cara(31).vertice(2).y = 0.199185842870421
                .cara(31).vertice(2).z = 0
                .cara(31).vertice(3).x = -0.0511731487268057
                .cara(31).vertice(3).y = 0.35863448015713
                .cara(31).vertice(3).z = 0.435

            End With
        End With

    End Sub

    ''' <summary>
    ''' Builds the "SH95" entry in the same order as sh69_3, but with a seven-face mesh: a block
    ''' spanning x -0.381 to 0, y ±0.3048 and z ±0.18415. A slanted face cuts away the block's edge
    ''' at x = -0.381, z = 0.18415.
    ''' </summary>
    Private Shared Sub sh95()
        ' Same counter rule as in sh69_3: each call claims a fresh slot after the highest one
        ' filled so far.
        numero_de_modelos_speaker += 1

        Dim numeroDeModelo As Integer = numero_de_modelos_speaker
        speakerModel(numeroDeModelo) = New Model("SH95")
        speakerModel(numeroDeModelo).numeroDeListaEnDirect = numeroDeModelo


        ' Ratings: SPL 132, power 400, and weight 58 multiplied by Constantes.factorLibrasKg. No
        ' cluster type or base name is set.
        speakerModel(numeroDeModelo).setMaxSpl(132)
        speakerModel(numeroDeModelo).setPesoKg(Constantes.factorLibrasKg * 58)
        speakerModel(numeroDeModelo).setPowerRating(400)

        ' Text data for this model comes from the resource sh95; the loader fills the slot chosen
        ' above before the geometry is written.
        Dim sr As New IO.StringReader(My.Resources.sh95)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, numeroDeModelo)
        sr.Close()

        ' No vertice_radiante is assigned here, so the model keeps whatever radiating vertex the
        ' constructor or loader leaves.
        With speakerModel(numeroDeModelo)
            With .forma

                ' Faces 2 and 5 have five points each; the other five faces have four.
                .numero_de_caras = 7
                '***************************  CARA 1     **********************
                .cara(1).numero_de_vertices = 4
                ' Face 1 is the full rectangle in the plane z = -0.18415, spanning x -0.381 to 0
                ' and y ±0.3048.
                .cara(1).vertice(1).x = -0.381000012159348
                .cara(1).vertice(1).y = -0.304800003767014
                .cara(1).vertice(1).z = -0.184149995446205
                .cara(1).vertice(2).x = 0
                .cara(1).vertice(2).y = -0.304800003767014
                .cara(1).vertice(2).z = -0.184149995446205
                .cara(1).vertice(3).x = 0
                .cara(1).vertice(3).y = 0.304800003767014
                .cara(1).vertice(3).z = -0.184149995446205
                .cara(1).vertice(4).x = -0.381000012159348
                .cara(1).vertice(4).y = 0.304800003767014
                .cara(1).vertice(4).z = -0.184149995446205
                '***************************  CARA 2     **********************
                .cara(2).numero_de_vertices = 5
                ' Face 2 is the side profile in the plane y = -0.3048. It is a pentagon because
                ' the cut appears as the edge from (x -0.381, z 0.0401) to (x -0.127, z 0.18415).
                .cara(2).vertice(1).x = 0
                .cara(2).vertice(1).y = -0.304800003767014
                .cara(2).vertice(1).z = -0.184149995446205
                .cara(2).vertice(2).x = -0.381000012159348
                .cara(2).vertice(2).y = -0.304800003767014
                .cara(2).vertice(2).z = -0.184149995446205
                .cara(2).vertice(3).x = -0.381000012159348
                .cara(2).vertice(3).y = -0.304800003767014
                .cara(2).vertice(3).z = 0.040132001042366
                .cara(2).vertice(4).x = -0.127000004053116
                .cara(2).vertice(4).y = -0.304800003767014
                .cara(2).vertice(4).z = 0.184149995446205
                .cara(2).vertice(5).x = 0
                .cara(2).vertice(5).y = -0.304800003767014
                .cara(2).vertice(5).z = 0.184149995446205
                '***************************  CARA 3     **********************
                .cara(3).numero_de_vertices = 4
                ' Face 3 is the plane x = 0, a full rectangle over y ±0.3048 and z ±0.18415.
                .cara(3).vertice(1).x = 0
                .cara(3).vertice(1).y = -0.304800003767014
                .cara(3).vertice(1).z = 0.184149995446205
                .cara(3).vertice(2).x = 0
                .cara(3).vertice(2).y = 0.304800003767014
                .cara(3).vertice(2).z = 0.184149995446205
                .cara(3).vertice(3).x = 0
                .cara(3).vertice(3).y = 0.304800003767014
                .cara(3).vertice(3).z = -0.184149995446205
                .cara(3).vertice(4).x = 0
                .cara(3).vertice(4).y = -0.304800003767014
                .cara(3).vertice(4).z = -0.184149995446205
                '***************************  CARA 4     **********************
                .cara(4).numero_de_vertices = 4
                ' Face 4 lies in the plane z = 0.18415 but covers only x -0.127 to 0, because the
                ' slanted face 6 takes the rest of that side.
                .cara(4).vertice(1).x = 0
                .cara(4).vertice(1).y = 0.304800003767014
                .cara(4).vertice(1).z = 0.184149995446205
                .cara(4).vertice(2).x = 0
                .cara(4).vertice(2).y = -0.304800003767014
                .cara(4).vertice(2).z = 0.184149995446205
                .cara(4).vertice(3).x = -0.127000004053116
                .cara(4).vertice(3).y = -0.304800003767014
                .cara(4).vertice(3).z = 0.184149995446205
                .cara(4).vertice(4).x = -0.127000004053116
                .cara(4).vertice(4).y = 0.304800003767014
                .cara(4).vertice(4).z = 0.184149995446205
                '***************************  CARA 5     **********************
                .cara(5).numero_de_vertices = 5
                ' Face 5 is the y = +0.3048 counterpart of face 2, with the same five x, z points.
                .cara(5).vertice(1).x = -0.127000004053116
                .cara(5).vertice(1).y = 0.304800003767014
                .cara(5).vertice(1).z = 0.184149995446205
                .cara(5).vertice(2).x = -0.381000012159348
                .cara(5).vertice(2).y = 0.304800003767014
                .cara(5).vertice(2).z = 0.040132001042366
                .cara(5).vertice(3).x = -0.381000012159348
                .cara(5).vertice(3).y = 0.304800003767014
                .cara(5).vertice(3).z = -0.184149995446205
                .cara(5).vertice(4).x = 0
                .cara(5).vertice(4).y = 0.304800003767014
                .cara(5).vertice(4).z = -0.184149995446205
                .cara(5).vertice(5).x = 0
                .cara(5).vertice(5).y = 0.304800003767014
                .cara(5).vertice(5).z = 0.184149995446205
                '***************************  CARA 6     **********************
                .cara(6).numero_de_vertices = 4
                ' Face 6 is the slanted face. From x -0.381 to -0.127, a run of 0.254, z rises
                ' from 0.040132 to 0.18415, a rise of 0.144018, giving a slope of about 0.567.
                .cara(6).vertice(1).x = -0.381000012159348
                .cara(6).vertice(1).y = 0.304800003767014
                .cara(6).vertice(1).z = 0.040132001042366
                .cara(6).vertice(2).x = -0.127000004053116
                .cara(6).vertice(2).y = 0.304800003767014
                .cara(6).vertice(2).z = 0.184149995446205
                .cara(6).vertice(3).x = -0.127000004053116
                .cara(6).vertice(3).y = -0.304800003767014
                .cara(6).vertice(3).z = 0.184149995446205
                .cara(6).vertice(4).x = -0.381000012159348
                .cara(6).vertice(4).y = -0.304800003767014
                .cara(6).vertice(4).z = 0.040132001042366
                '***************************  CARA 7     **********************
                .cara(7).numero_de_vertices = 4
                ' Face 7 is the plane x = -0.381. It spans z only from -0.18415 up to 0.0401,
                ' where the slant begins.
                .cara(7).vertice(1).x = -0.381000012159348
                .cara(7).vertice(1).y = 0.304800003767014
                .cara(7).vertice(1).z = 0.040132001042366
                .cara(7).vertice(2).x = -0.381000012159348
                .cara(7).vertice(2).y = -0.304800003767014
                .cara(7).vertice(2).z = 0.040132001042366
                .cara(7).vertice(3).x = -0.381000012159348
                .cara(7).vertice(3).y = -0.304800003767014
                .cara(7).vertice(3).z = -0.184149995446205
                .cara(7).vertice(4).x = -0.381000012159348
                .cara(7).vertice(4).y = 0.304800003767014
                .cara(7).vertice(4).z = -0.184149995446205
            End With
        End With
    End Sub

End Class
