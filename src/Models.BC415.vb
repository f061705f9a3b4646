' Registers one subwoofer speaker model in the shared speakerModel array and fills in its data. It
' increments the shared model counter and uses the new value as the slot index. It then creates
' the Model, sets its fixed ratings, and loads its response data from an embedded text resource
' through lee_txt_y_cargalo_a_modelo_caja_numero. After that, it extends the loaded frequency and
' directivity tables upward at 6 per step and writes a seven-polygon cabinet wireframe into the
' model's forma. The resource must be loaded before the extension loops run, because they start
' from loaded entries 13 and 24.
Imports OpenTK
Partial Public Class Models

    Private Shared Sub bc415()
        ' The incremented count doubles as this model's slot, so each call claims the next index
        ' after whatever models were registered before it.
        numero_de_modelos_speaker = numero_de_modelos_speaker + 1

        Dim a As Model
        Dim face As Wireframe
        Dim indice As Integer = numero_de_modelos_speaker

        speakerModel(indice) = New Model("BC415")
        speakerModel(indice).setUrlInfo("http://www.danleysoundlabs.com/products/subwoofers/bc-horns/bc-415/")
        ' The model keeps its own list position, so it can be matched back to this slot later.
        speakerModel(indice).numeroDeListaEnDirect = indice
        speakerModel(indice).setMaxSpl(154)
        speakerModel(indice).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
        ' The weight is stated as 500 pounds and converted to kilograms with the shared factor.
        speakerModel(indice).setPesoKg(Constantes.factorLibrasKg * 500)
        speakerModel(indice).setPowerRating(6800)

        ' The response tables come from a text resource compiled into the program, read through a
        ' string reader that the loader fills into slot indice.
        Dim lector As New IO.StringReader(My.Resources.bc415)
        lee_txt_y_cargalo_a_modelo_caja_numero(lector, indice)
        lector.Close()

        a = speakerModel(indice)
        face = speakerModel(indice).forma

        ' Each entry from 14 to 31 is set 6 below the one before it, replacing anything the loader
        ' put there. For example, if entry 13 loads as -10, entry 14 becomes -16, entry 15 becomes
        ' -22, and entry 31 becomes -10 - 6*18 = -118.
        For frecuencia As Integer = 14 To 31
            a.reduccion_frecuencia(frecuencia) = a.reduccion_frecuencia(frecuencia - 1) - 6
        Next

        ' Positions 25 to 31 are extrapolated the same way from position 24, for every angle pair
        ' in the 37 by 73 grid. For example, a loaded value of -3 at position 24 becomes -9 at 25
        ' and -45 at 31.
        For pos As Integer = 25 To 31
            For angulo1 As Integer = 0 To 36
                For angulo2 As Integer = 0 To 72

                    a.patron(pos, angulo1, angulo2) = a.patron(pos - 1, angulo1, angulo2) - 6
                Next
            Next
        Next


        ' Faces are numbered from 1. Faces 1 to 4, 6 and 7 are quadrilaterals bounding a box with
        ' x from -0.66 to about 0.0004 and y and z at about ±0.76. Face 1 lies in the x = -0.66
        ' plane, face 2 in z ≈ 0.759, face 3 in x ≈ 0.0004, and face 4 in y = 0.765.
        face.numero_de_caras = 7
        face.cara(1).numero_de_vertices = 4
        face.cara(1).vertice(1).x = -0.66
        face.cara(1).vertice(1).y = -0.75900004863739
        face.cara(1).vertice(1).z = 0.75900004863739
        face.cara(1).vertice(2).x = -0.66
        face.cara(1).vertice(2).y = 0.765
        face.cara(1).vertice(2).z = 0.75900004863739
        face.cara(1).vertice(3).x = -0.66
        face.cara(1).vertice(3).y = 0.765
        face.cara(1).vertice(3).z = -0.765
        face.cara(1).vertice(4).x = -0.66
        face.cara(1).vertice(4).y = -0.75900004863739
        face.cara(1).vertice(4).z = -0.765
        face.cara(2).numero_de_vertices = 4
        face.cara(2).vertice(1).x = -0.66
        face.cara(2).vertice(1).y = 0.765
        face.cara(2).vertice(1).z = 0.75900004863739
        face.cara(2).vertice(2).x = -0.66
        face.cara(2).vertice(2).y = -0.75900004863739
        face.cara(2).vertice(2).z = 0.75900004863739
        face.cara(2).vertice(3).x = 0.000399973392487207
        face.cara(2).vertice(3).y = -0.75900004863739
        face.cara(2).vertice(3).z = 0.75900004863739
        face.cara(2).vertice(4).x = 0.000399973392487207
        face.cara(2).vertice(4).y = 0.765
        face.cara(2).vertice(4).z = 0.75900004863739
        face.cara(3).numero_de_vertices = 4
        face.cara(3).vertice(1).x = 0.000399973392486985
        face.cara(3).vertice(1).y = 0.765
        face.cara(3).vertice(1).z = -0.765
        face.cara(3).vertice(2).x = 0.000399973392487207
        face.cara(3).vertice(2).y = 0.765
        face.cara(3).vertice(2).z = 0.75900004863739
        face.cara(3).vertice(3).x = 0.000399973392487207
        face.cara(3).vertice(3).y = -0.75900004863739
        face.cara(3).vertice(3).z = 0.75900004863739
        face.cara(3).vertice(4).x = 0.000399973392486985
        face.cara(3).vertice(4).y = -0.75900004863739
        face.cara(3).vertice(4).z = -0.765
        face.cara(4).numero_de_vertices = 4
        face.cara(4).vertice(1).x = 0.000399973392487207
        face.cara(4).vertice(1).y = 0.765
        face.cara(4).vertice(1).z = 0.75900004863739
        face.cara(4).vertice(2).x = 0.000399973392486985
        face.cara(4).vertice(2).y = 0.765
        face.cara(4).vertice(2).z = -0.765
        face.cara(4).vertice(3).x = -0.66
        face.cara(4).vertice(3).y = 0.765
        face.cara(4).vertice(3).z = -0.765
        face.cara(4).vertice(4).x = -0.66
        face.cara(4).vertice(4).y = 0.765
        face.cara(4).vertice(4).z = 0.75900004863739
        ' Face 5 is an octagon at x ≈ 0.0204, just outside the x ≈ 0.0004 face. It spans y from
        ' about -0.22 to 0.23 and z from about -0.33 to 0.32.
        face.cara(5).numero_de_vertices = 8

        face.cara(5).vertice(1).x = 0.0203999733924871
        face.cara(5).vertice(1).y = 0.0907824182510383
        face.cara(5).vertice(1).z = 0.3231359577179
        face.cara(5).vertice(2).x = 0.0203999733924869
        face.cara(5).vertice(2).y = -0.0847824072837829
        face.cara(5).vertice(2).z = 0.3231359577179
        face.cara(5).vertice(3).x = 0.020399973392487
        face.cara(5).vertice(3).y = -0.222303674221039
        face.cara(5).vertice(3).z = 0.224762306213379
        face.cara(5).vertice(4).x = 0.020399973392487
        face.cara(5).vertice(4).y = -0.222303674221039
        face.cara(5).vertice(4).z = -0.23243768453598
        face.cara(5).vertice(5).x = 0.020399973392487
        face.cara(5).vertice(5).y = -0.0847824072837828
        face.cara(5).vertice(5).z = -0.329135998487473
        face.cara(5).vertice(6).x = 0.020399973392487
        face.cara(5).vertice(6).y = 0.0907824182510382
        face.cara(5).vertice(6).z = -0.329135998487473
        face.cara(5).vertice(7).x = 0.020399973392487
        face.cara(5).vertice(7).y = 0.23489631652832
        face.cara(5).vertice(7).z = -0.23243768453598
        face.cara(5).vertice(8).x = 0.0203999733924871
        face.cara(5).vertice(8).y = 0.23489631652832
        face.cara(5).vertice(8).z = 0.224762306213379

        ' Faces 6 and 7 close the box in the y ≈ -0.759 plane and the z = -0.765 plane.
        face.cara(6).numero_de_vertices = 4
        face.cara(6).vertice(1).x = -0.66
        face.cara(6).vertice(1).y = -0.75900004863739
        face.cara(6).vertice(1).z = -0.765
        face.cara(6).vertice(2).x = 0.000399973392486985
        face.cara(6).vertice(2).y = -0.75900004863739
        face.cara(6).vertice(2).z = -0.765
        face.cara(6).vertice(3).x = 0.000399973392487207
        face.cara(6).vertice(3).y = -0.75900004863739
        face.cara(6).vertice(3).z = 0.75900004863739
        face.cara(6).vertice(4).x = -0.66
        face.cara(6).vertice(4).y = -0.75900004863739
        face.cara(6).vertice(4).z = 0.75900004863739
        face.cara(7).numero_de_vertices = 4
        face.cara(7).vertice(1).x = 0.000399973392486985
        face.cara(7).vertice(1).y = -0.75900004863739
        face.cara(7).vertice(1).z = -0.765
        face.cara(7).vertice(2).x = -0.66
        face.cara(7).vertice(2).y = -0.75900004863739
        face.cara(7).vertice(2).z = -0.765
        face.cara(7).vertice(3).x = -0.66
        face.cara(7).vertice(3).y = 0.765
        face.cara(7).vertice(3).z = -0.765
        face.cara(7).vertice(4).x = 0.000399973392486985
        face.cara(7).vertice(4).y = 0.765
        face.cara(7).vertice(4).z = -0.765

    End Sub

End Class
