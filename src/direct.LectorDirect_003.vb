Partial Public Class direct
    Inherits Form

    ''' <summary>
    ''' Loads a project from an already opened reader by position alone: each value's meaning comes
    ''' only from how many lines were read before it, so every ReadLine and every skip loop below
    ''' must stay in this exact order and count. The reader is closed here, and the form, its
    ''' controls and the saved-project state are updated from the loaded data.
    ''' </summary>
    Sub abre_archivo_proyecto_Direct_003(ByVal lector As System.IO.StreamReader, ByVal ruta As String)
        Dim Linea, nombre_project, gain_proyecto, opciones_proyecto As String
        Dim delay_proyecto, solo_proyecto, descripcion As String
        Dim r, g, b As String
        Dim contador_for, cuenta_for, numero_de_Speakers_antes_de_Leer_Proyecto, numero_de_mics_antes_de_Leer_Proyecto, numero_de_audiencias_antes_de_leer_proyecto As Integer
        Dim R_plano, G_plano, B_plano As String
        Dim uso_futuro As String
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
        Dim counts As Integer
        Dim speaker_count, Mic_count, plano_count As Integer
        Dim Number_of_Speakers As Integer 'we read project
        Dim coordenada_de_linea, numero_lineas_dibujo, layer_count_old As Integer
        Dim Layer_color, linea_layer_status_sying As String
        Dim x1_d, y1_d, z1_d, x2_d, y2_d As Double
        Dim crossover_proyecto As Cross_over

        ' This flag stays set for the whole load and is cleared only as the last step of the
        ' method.
        controles_deshabilitados = True
        project.apagaTexturas()
        Manejador.apagaAuto()
        Controles.preparacion_cambio_de_project()
        ' These counts are taken before any data is replaced, so that afterwards new controls are
        ' placed only for indexes beyond what existed before.
        numero_de_Speakers_antes_de_Leer_Proyecto = project.numeroDeSpeakers
        numero_de_mics_antes_de_Leer_Proyecto = project.numeroDeMics
        numero_de_audiencias_antes_de_leer_proyecto = project.numeroDePlanos
        ''''''''''''''''''''''''''''''''''''''''''
        lector.ReadLine()
        lector.ReadLine()
        nombre_project = lector.ReadLine() 'Proyecto: name
        opciones_proyecto = lector.ReadLine()
        gain_proyecto = lector.ReadLine()
        delay_proyecto = lector.ReadLine()
        solo_proyecto = lector.ReadLine()
        Layer_color = lector.ReadLine()
        Dim linea_string As String
        Linea = lector.ReadLine()
        ' Line breaks inside the description are stored as the word "newline", so the whole text
        ' fits on one file line.
        linea_string = Linea.Replace("newline", vbCrLf)
        descripcion = linea_string
        project.setData(nombre_project, opciones_proyecto, gain_proyecto, delay_proyecto, solo_proyecto, Layer_color, descripcion)
        ' Twenty reserved lines follow the project data and are read only to keep the position
        ' right.
        For cuenta_for = 1 To 20
            Linea = lector.ReadLine()
        Next

        lector.ReadLine()
        lector.ReadLine()
        lector.ReadLine()

        ' The count is read with CDbl and then stored in an Integer, so a value such as "3" gives
        ' 3 and a fractional value is rounded.
        Number_of_Speakers = CDbl(lector.ReadLine()) 'loudspeakers:
        project.setNumero_maximo_de_speaker(Number_of_Speakers)
        ' Speakers are indexed from 1, and each one uses 27 lines, so a file with 2 speakers
        ' spends 54 lines in this loop.
        For speaker_count = 1 To Number_of_Speakers
            Linea = lector.ReadLine()
            ' Only the exact texts "True" and "true" count as true, and any other text, such as
            ' "TRUE" or an empty line, gives False.
            If Linea.Equals("True") = True Or Linea.Equals("true") = True Then
                project.speaker(speaker_count).estado = True
            Else
                project.speaker(speaker_count).estado = False
            End If
            Linea = lector.ReadLine()
            If (Linea = "True") Or Linea.Equals("true") = True Then
                project.speaker(speaker_count).setMute(True)
            Else
                project.speaker(speaker_count).setMute(False)
            End If
            Linea = lector.ReadLine()
            If (Linea = "True") Or Linea.Equals("true") = True Then
                project.speaker(speaker_count).setPolarity(True)
            Else
                project.speaker(speaker_count).setPolarity(False)
            End If
            ' Commas are turned into periods because Val only reads a period as the decimal
            ' separator: "1,5" becomes "1.5" and gives 1.5, while Val("1,5") would stop at the
            ' comma and give 1.
            project.speaker(speaker_count).forma.setUbicacion_X(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).forma.setUbicacion_Y(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).forma.setUbicacion_Z(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).forma.setRotacion_x(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).forma.setRotacion_y(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).forma.setRotacion_z(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).setGain(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).setDelay(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).nombre_modelo = lector.ReadLine()
            ' The model is looked up by the name stored on the line before, so the name has to be
            ' set first.
            project.speaker(speaker_count).modelo = Models.getModelByName(project.speaker(speaker_count).nombre_modelo)
            Linea = lector.ReadLine()
            If Linea = "True" Or Linea.Equals("true") = True Then
                project.speaker(speaker_count).setUseGlobalCrossover(True)
            Else
                project.speaker(speaker_count).setUseGlobalCrossover(False)
            End If
            Linea = lector.ReadLine()
            If Linea = "True" Or Linea.Equals("true") = True Then
                project.speaker(speaker_count).set_crossover_On(True)
            Else
                project.speaker(speaker_count).set_crossover_On(False)
            End If
            project.speaker(speaker_count).setFreqCrossoverPropio(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).setTipoCrossoverPropio(Val((lector.ReadLine()).Replace(",", ".")))
            project.speaker(speaker_count).setOrdenCrossoverPropio(Val((lector.ReadLine()).Replace(",", ".")))
            ' This line is skipped and its value is not applied.
            lector.ReadLine()
            ' Solo is cleared for every speaker here and is checked again for the whole project by
            ' revisionDeSolos near the end.
            project.speaker(speaker_count).setSolo(False)
            ' The layer number is read with Val but without the comma replacement used for the
            ' decimal fields.
            project.speaker(speaker_count).setLayer(Val(lector.ReadLine()))
            For cuenta_for = 1 To 8
                lector.ReadLine()
            Next
        Next
        '''''''''''''''''''''''''''''
        '''''''  we read Mics
        '''''''''''''''''''''''''''''
        lector.ReadLine() : lector.ReadLine() : lector.ReadLine()
        ' The mic count goes to the project first, and the loop below then takes its bound from
        ' project.numeroDeMics, not from the file value directly.
        project.setNumero_maximo_de_mics(Val((lector.ReadLine()).Replace(",", ".")))

        ' Each mic uses 14 lines: the on flag, X, Y, Z, three colour lines and seven reserved
        ' lines.
        For Mic_count = 1 To project.numeroDeMics
            Linea = lector.ReadLine()
            If Linea = "True" Or Linea.Equals("true") = True Then
                project.mic(Mic_count).setOn(True)
            Else
                project.mic(Mic_count).setOn(False)
            End If

            project.mic(Mic_count).image.setUbicacion_X(Val((lector.ReadLine()).Replace(",", ".")))
            project.mic(Mic_count).image.setUbicacion_Y(Val((lector.ReadLine()).Replace(",", ".")))
            project.mic(Mic_count).image.setUbicacion_Z(Val((lector.ReadLine()).Replace(",", ".")))
            r = (lector.ReadLine())
            g = (lector.ReadLine())
            b = (lector.ReadLine())
            ' Either marker text in the red slot selects the default colour. Green and blue have
            ' already been read at this point, so the line count is the same on both paths.
            If r.Equals("12345678910") Or r.Equals("future use 1") Then
                project.mic(Mic_count).setDefaultColor()
            Else
                project.mic(Mic_count).setColorR(Val(r))
                project.mic(Mic_count).setColorG(Val(g))
                project.mic(Mic_count).setColorB(Val(b))
            End If
            For cuenta_for = 1 To 7
                lector.ReadLine()
            Next
        Next
        '''''''''''''''''''''''''''''''''
        '''' we read planes '''''''''''
        lector.ReadLine()
        lector.ReadLine()
        lector.ReadLine()
        project.setNumero_maximo_de_audiencias(Val((lector.ReadLine()).Replace(",", ".")))

        ' Each audience plane uses 20 lines: the on flag, X, Y, Z, name, L, alfa, two widths,
        ' rotation, three colour lines, one more line, layer and five reserved lines.
        For plano_count = 1 To project.numeroDePlanos
            Linea = lector.ReadLine()
            If Linea = "True" Or Linea.Equals("true") = True Then
                project.plano(plano_count).setOn(True)
            Else
                project.plano(plano_count).setOn(False)
            End If
            project.plano(plano_count).setUbicacion_X(Val((lector.ReadLine()).Replace(",", ".")))
            project.plano(plano_count).setUbicacion_Y(Val((lector.ReadLine()).Replace(",", ".")))
            project.plano(plano_count).setUbicacion_Z(Val((lector.ReadLine()).Replace(",", ".")))
            project.plano(plano_count).setNombre((lector.ReadLine()))
            project.plano(plano_count).setL(Val((lector.ReadLine()).Replace(",", ".")))
            project.plano(plano_count).setAlfa(Val((lector.ReadLine()).Replace(",", ".")))
            project.plano(plano_count).setAncho1(Val((lector.ReadLine()).Replace(",", ".")))
            project.plano(plano_count).setAncho2(Val((lector.ReadLine()).Replace(",", ".")))
            project.plano(plano_count).setRotacion(Val((lector.ReadLine()).Replace(",", ".")))
            ' The points are rebuilt only after all geometry values of this plane have been set.
            project.plano(plano_count).actualizar_puntos()
            R_plano = (lector.ReadLine())
            G_plano = (lector.ReadLine())
            B_plano = (lector.ReadLine())
            ' Planes accept only "future use 1" as the no-colour marker, and in that case the
            ' default audience colour is used.
            If R_plano.Equals("future use 1") Then
                project.plano(plano_count).setColor(audienciasColorPorDefecto)
            Else
                project.plano(plano_count).setColorR(Val(R_plano))
                project.plano(plano_count).setColorG(Val(G_plano))
                project.plano(plano_count).setColorB(Val(B_plano))
            End If
            uso_futuro = lector.ReadLine 'estos estados para audiencias no existen          
            project.plano(plano_count).setSolo(False)
            ' Solo is cleared here as it is for speakers, and the layer is then taken from the
            ' next line.
            project.plano(plano_count).setLayer(Val(lector.ReadLine))
            For cuenta_for = 1 To 5
                lector.ReadLine()
            Next
        Next
        '''''''''''''''''''''''''''''''
        '''' we read crossover '''''''
        '''''''''''''''''''''''''''''''
        lector.ReadLine()
        lector.ReadLine()
        ' The three crossover values that follow are applied to the project's crossover object
        ' through its setters.
        crossover_proyecto = project.getCrossover
        crossover_proyecto.setFreq_de_corte(Val((lector.ReadLine()).Replace(",", ".")))
        crossover_proyecto.setType(Val((lector.ReadLine()).Replace(",", ".")))
        crossover_proyecto.setOrden(Val((lector.ReadLine()).Replace(",", ".")))
        lector.ReadLine()
        lector.ReadLine()
        ' The line count is set to zero before lines are added, and it is set to the file's count
        ' only after all lines are read.
        project.dibujo.setNumeroDeLineas(0)
        ' This value is the number of drawing lines. It sets how many six-value groups are read
        ' after the 20 reserved lines below.
        numero_lineas_dibujo = (Val((lector.ReadLine()).Replace(",", "."))) 'numero de lineas en Dibujo
        project.dibujo.setUbicacion_X(Val((lector.ReadLine()).Replace(",", ".")))
        project.dibujo.setUbicacion_Y(Val((lector.ReadLine()).Replace(",", ".")))
        project.dibujo.setUbicacion_Z(Val((lector.ReadLine()).Replace(",", ".")))
        project.dibujo.setScale(Val((lector.ReadLine()).Replace(",", ".")))
        project.dibujo.setRotationZ(Val((lector.ReadLine()).Replace(",", ".")))
        For cuenta_for = 1 To 20
            Linea = lector.ReadLine()
        Next
        ' Each drawing line uses six values in the order x1, y1, z1, x2, y2, z2, and they are
        ' passed to añade_linea in that order.
        For coordenada_de_linea = 1 To numero_lineas_dibujo
            x1_d = (Val((lector.ReadLine()).Replace(",", ".")))
            y1_d = (Val((lector.ReadLine()).Replace(",", ".")))
            z1_d = (Val((lector.ReadLine()).Replace(",", ".")))
            x2_d = (Val((lector.ReadLine()).Replace(",", ".")))
            y2_d = (Val((lector.ReadLine()).Replace(",", ".")))
            Dim z2_d As Double
            z2_d = (Val((lector.ReadLine()).Replace(",", ".")))

            project.dibujo.añade_linea(x1_d, y1_d, z1_d, x2_d, y2_d, z2_d)
        Next
        project.dibujo.setNumeroDeLineas(numero_lineas_dibujo)
        project.dibujo.actualizarPuntos()
        ' The drawing is switched on only when it has lines. It is never switched off here, so a
        ' drawing already on stays on.
        If project.dibujo.numero_de_lineas > 0 Then
            project.dibujo.setOn(True)
        End If
        ' A "SECCION" marker is expected here. If it is missing, as many lines as the drawing has
        ' are skipped to get back in step before the layer section.
        descripcion = ((lector.ReadLine()))
        If descripcion <> "SECCION" Then
            MsgBox("!")
            For counts = 1 To project.dibujo.numero_de_lineas
                Linea = lector.ReadLine()
            Next
        End If
        '''''''''''''''''''''''''''''''''
        '''' we read layers '''''''''
        lector.ReadLine()
        ' The layer count comes straight from Val, so an empty or non-numeric line gives 0 and the
        ' loop does not run.
        project.numeroDeLayers = Val(lector.ReadLine())
        ' Each layer uses 25 lines: name, on flag, red, green, blue and twenty reserved lines.
        For layer_count_old = 1 To project.numeroDeLayers
            project.layer(layer_count_old).setNombre(lector.ReadLine())
            linea_layer_status_sying = lector.ReadLine()
            If (linea_layer_status_sying = "True") Or linea_layer_status_sying.Equals("true") = True Then
                project.layer(layer_count_old).setOn(True)
            Else
                project.layer(layer_count_old).setOn(False)
            End If
            project.layer(layer_count_old).setColorR(Val(lector.ReadLine()))
            project.layer(layer_count_old).setColorG(Val(lector.ReadLine()))
            project.layer(layer_count_old).setColorB(Val(lector.ReadLine()))
            For contador_for = 1 To 20
                lector.ReadLine()
            Next
        Next
        ' The reader is closed here, so the caller cannot read from it after this method returns.
        lector.Close()
        ' The controls are adapted only after every section has been read, so they see the
        ' complete project.
        Controles.adaptarse_a_project(project)
        Controles.actualiza_controles()

        ' For example, with 2 speakers before loading and 5 in the file, controls are placed for
        ' speakers 3, 4 and 5 only. If the file has fewer, nothing is placed.
        If project.numeroDeSpeakers > numero_de_Speakers_antes_de_Leer_Proyecto Then
            For contador_for = numero_de_Speakers_antes_de_Leer_Proyecto + 1 To project.numeroDeSpeakers
                ubica_control_speaker_por_numero(contador_for)
            Next
        End If

        If project.numeroDeMics > numero_de_mics_antes_de_Leer_Proyecto Then
            For contador_for = numero_de_mics_antes_de_Leer_Proyecto + 1 To project.numeroDeMics
                ubica_control_mic_por_numero(contador_for)
            Next
        End If

        If project.numeroDePlanos > numero_de_audiencias_antes_de_leer_proyecto Then
            For contador_for = numero_de_audiencias_antes_de_leer_proyecto + 1 To project.numeroDePlanos
                ubica_control_audiencia_por_numero(contador_for)
            Next
        End If
        ' After loading, the project counts as saved at this path, and the form title shows the
        ' version and the path.
        guardaVARIABLE_proyecto_MAIN()
        ruta_proyecto_guardado = ruta
        proyecto_guardado_boolean = True
        Text = Config.version & " - " & ruta
        ' The solo state is checked once, after every item's solo flag has been cleared during the
        ' read.
        project.revisionDeSolos()
        resetBarrasSpl()
        variacion_en_sistema()
        ' Controls are enabled again only after the SPL bars are reset and the change in the
        ' system is processed.
        controles_deshabilitados = False
    End Sub
End Class
