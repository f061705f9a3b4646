' Loads a project from a line-oriented text stream into the shared project object. Two readers
' handle two layouts of the format, which differ mainly in their header and in an extra solo flag
' for each audience plane. Each reader disables the controls and switches off textures and
' automatic mode. It then reads speakers, mics, audience planes, the global crossover and the
' drawing strictly in stream order, skipping label and reserved lines by count. After closing the
' reader it rebuilds the controls, places controls only for newly added elements, records the path
' as the saved project and re-enables the controls. Every value is taken by position, so one
' missing or extra line shifts every later field.
Partial Public Class direct
    Inherits System.Windows.Forms.Form


    ' este atchivo corresponde a la version 0.8.1900
    Public Sub abre_archivo_proyecto_Direct_001(ByVal lector As IO.StreamReader, ByVal ruta As String)

        ' Config.controles_deshabilitados stays True for the whole load and is cleared only as the
        ' very last step, after the project and the controls have been rebuilt.
        Config.controles_deshabilitados = True
        project.apagaTexturas()
        Manejador.apagaAuto()
        Controles.preparacion_cambio_de_project()


        Dim aux1 As String
        Dim aux2 As String
        Dim aux3 As String

        Dim NumSpeakersActuales As Integer
        Dim NumMicsActuales As Integer
        Dim NplanosActuales As Integer
        Dim crossover As Cross_over

        ' The counts are captured before the file changes them, so that after loading only indexes
        ' beyond the old counts get new controls placed; with 3 speakers before and 5 after,
        ' indexes 4 and 5 are placed.
        NumSpeakersActuales = project.numeroDeSpeakers
        NumMicsActuales = project.numeroDeMics
        NplanosActuales = project.numeroDePlanos

        ' The header is positional: the stored version is skipped without being checked, a label
        ' line is skipped, and the fourth line is the speaker count.
        lector.ReadLine()  'Campo Version:
        lector.ReadLine()  '0.8.1900
        lector.ReadLine()  'NumofVariables:
        ' Unlike the other numeric fields, this line goes straight through CDbl with no Val and no
        ' comma replacement, so it is parsed under the current culture; the Double is then rounded
        ' into the Integer.
        Dim NumVariables As Integer = CDbl(lector.ReadLine())

        ' The speaker collection must be sized to the file's count before the loop, which indexes
        ' project.speaker(j) from 1 up to that count.
        project.setNumero_maximo_de_speaker(NumVariables)


        ' Layers go back to the default count, and resetLayers is called once per layer; every
        ' speaker and plane loaded below is then put on layer 1.
        project.numeroDeLayers = project.numero_por_defecto_de_layers
        For i = 1 To project.numeroDeLayers
            project.resetLayers()
        Next

        '                                     *************************
        'variables y coeficientes polinomicos *     VARIABLES     *
        '                                     *************************
        For j As Integer = 1 To NumVariables

            ' getVariableAt always equals j, so both index the same speaker.
            Dim getVariableAt As Integer        'indica cual variable se va a leer del archivo

            getVariableAt = j

            ' A boolean line counts as true only when it is exactly "True" or "true"; anything
            ' else, such as "TRUE" or an empty line, becomes False. At the end of the stream
            ' ReadLine returns Nothing, and calling Equals on it raises NullReferenceException.
            aux1 = lector.ReadLine
            If aux1.Equals("True") Or aux1.Equals("true") Then
                project.speaker(j).estado = True
            Else
                project.speaker(j).estado = False

            End If

            aux1 = lector.ReadLine
            If aux1 = "True" Or aux1.Equals("true") Then
                project.speaker(j).setMute(True)
            Else
                project.speaker(j).setMute(False)
            End If

            aux1 = lector.ReadLine
            If aux1 = "True" Or aux1.Equals("true") Then
                project.speaker(j).setPolarity(True)
            Else
                project.speaker(j).setPolarity(False)
            End If

            ' Commas are turned into dots before Val, because Val accepts only a dot as the
            ' decimal separator and stops at the first character it cannot parse: "1,5" becomes
            ' "1.5" and gives 1.5, while Val("1,5") would give 1. An empty or non-numeric line
            ' gives 0 rather than an error.
            project.speaker(j).forma.setUbicacion_X(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).forma.setUbicacion_Y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).forma.setUbicacion_Z(CDbl(Val(lector.ReadLine().Replace(",", "."))))

            project.speaker(j).forma.setRotacion_x(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).forma.setRotacion_y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).forma.setRotacion_z(CDbl(Val(lector.ReadLine().Replace(",", "."))))

            project.speaker(j).setGain(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).setDelay(CDbl(Val(lector.ReadLine().Replace(",", "."))))


            ' The model object is looked up from the stored name, so the name line must be read
            ' first.
            project.speaker(j).nombre_modelo = lector.ReadLine()  'nombre del modelo
            project.speaker(j).modelo = Models.getModelByName(project.speaker(j).nombre_modelo)

            aux1 = lector.ReadLine()
            If aux1 = "True" Or aux1.Equals("true") Then
                project.speaker(j).setUseGlobalCrossover(True)
            Else
                project.speaker(j).setUseGlobalCrossover(False)
            End If

            aux1 = lector.ReadLine()
            If aux1 = "True" Or aux1.Equals("true") Then
                project.speaker(j).set_crossover_On(True)
            Else
                project.speaker(j).set_crossover_On(False)
            End If

            ' These are the speaker's own crossover frequency, type and order. CInt rounds halves
            ' to even, so a stored "2,5" gives 2 and "3,5" gives 4.
            project.speaker(j).setFreqCrossoverPropio(CDbl(CDbl(Val(lector.ReadLine().Replace(",", ".")))))
            project.speaker(j).setTipoCrossoverPropio(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))
            project.speaker(j).setOrdenCrossoverPropio(CInt(CInt(Val(lector.ReadLine().Replace(",", ".")))))

            'devuelve los coeficientes de la A a la Q
            'se descartan inmediatamente, para la nueva version no se usan los polinomios
            'sino que se calcula la respuesta a las diferentes frecuencias

            For p As Integer = 1 To 10
                ' The count of ten reserved lines must match the writer's layout exactly; any
                ' other count shifts every later field by that difference.
                lector.ReadLine()
            Next p

            ' Solo is always cleared for each loaded speaker; project.revisionDeSolos is called
            ' only once everything has been loaded.
            project.speaker(getVariableAt).setSolo(False)
            project.speaker(getVariableAt).setLayer(1)

        Next


        '                                     *************************
        'variables y coeficientes polinomicos *     MICROFHONOS     *
        '                                     *************************

        lector.ReadLine()           'Mics:
        ' Three label lines come before the mic count. The loop bound is then read back from
        ' project.numeroDeMics after the setter, so it follows whatever count the setter keeps.
        lector.ReadLine()           'NumberOfMics
        lector.ReadLine()           '2
        project.setNumero_maximo_de_mics(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))

        Dim NromberDeMics As Integer = project.numeroDeMics

        For j As Integer = 1 To NromberDeMics

            Dim getMicAt As Integer        'indica cual FAR FIELD se va a leer del archivo
            getMicAt = j

            ' Same boolean rule as for speakers: only "True" or "true" switches the mic on.
            aux1 = lector.ReadLine

            If aux1 = "True" Or aux1.Equals("true") Then
                project.mic(getMicAt).setOn(True)
            Else
                project.mic(getMicAt).setOn(False)
            End If

            ' Mic positions are set on the mic's image object, whereas speaker positions go to
            ' forma.
            project.mic(getMicAt).image.setUbicacion_X(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.mic(getMicAt).image.setUbicacion_Y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.mic(getMicAt).image.setUbicacion_Z(CDbl(Val(lector.ReadLine().Replace(",", "."))))

            ' All three color lines are read before the check, so the stream always moves three
            ' lines, whether the default color or the stored RGB is used.
            aux1 = lector.ReadLine
            aux2 = lector.ReadLine
            aux3 = lector.ReadLine


            ' If the first color line equals either literal marker, the default color is used and
            ' the other two lines are ignored. Otherwise each channel goes through Val and CInt,
            ' so an empty line gives 0 for that channel.
            If aux1.Equals("12345678910") Or aux1.Equals("future use 1") Then  'asigna color por defecto
                project.mic(getMicAt).setDefaultColor()
            Else
                project.mic(getMicAt).setColorR(CInt(Val(aux1)))
                project.mic(getMicAt).setColorG(CInt(Val(aux2)))
                project.mic(getMicAt).setColorB(CInt(Val(aux3)))
            End If

            ' Seven reserved lines end every mic record and are read only to keep the reader
            ' aligned.
            For q As Integer = 1 To 7
                lector.ReadLine()
            Next q


        Next


        '                                     *************************
        '                                     *   audiencias *
        '                                     *************************

        lector.ReadLine()           'Planos:
        lector.ReadLine()           'NumberOfPlanos:
        lector.ReadLine()           '2
        ' The layout matches the mics: three label lines, then the count, which sizes the plane
        ' collection; the loop bound is read back from project.numeroDePlanos.
        project.setNumero_maximo_de_audiencias(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))

        Dim NromberDePlanos As Integer = project.numeroDePlanos

        For j As Integer = 1 To NromberDePlanos

            ' Despite its name, getMicAt here indexes audience planes, not mics.
            Dim getMicAt As Integer        'indica cual FAR FIELD se va a leer del archivo
            getMicAt = j

            aux1 = lector.ReadLine

            If aux1 = "True" Or aux1.Equals("true") Then
                project.plano(getMicAt).setOn(True)
            Else
                project.plano(getMicAt).setOn(False)
            End If

            ' A plane record is the on flag, a position, a name, then L, alfa, two widths and
            ' rotation, in exactly this order.
            project.plano(getMicAt).setUbicacion_X(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setUbicacion_Y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setUbicacion_Z((CDbl(Val(lector.ReadLine().Replace(",", ".")))))
            project.plano(getMicAt).setNombre(CStr(lector.ReadLine()))
            project.plano(getMicAt).setL(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setAlfa(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setAncho1(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setAncho2(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setRotacion(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            ' actualizar_puntos is called only after every geometry value of the plane has been
            ' set, and before its color is read.
            project.plano(getMicAt).actualizar_puntos()

            aux1 = lector.ReadLine
            aux2 = lector.ReadLine
            aux3 = lector.ReadLine

            ' Only the "future use 1" marker selects the default audience color here; the other
            ' marker checked for mics is not tested for planes.
            If aux1.Equals("future use 1") Then  'asigna color por defecto
                project.plano(getMicAt).setColor(Colores.audienciasColorPorDefecto)
            Else
                project.plano(getMicAt).setColorR(CInt(Val(aux1)))
                project.plano(getMicAt).setColorG(CInt(Val(aux2)))
                project.plano(getMicAt).setColorB(CInt(Val(aux3)))
            End If

            ' A plane record in this layout ends with seven reserved lines.
            For q As Integer = 1 To 7
                lector.ReadLine()
            Next q
            project.plano(getMicAt).setLayer(1)
        Next


        '                               *************************
        '                               *  crossover            *
        '                               *************************
        lector.ReadLine()           'crossovers:
        lector.ReadLine()           'NumberCrossover:

        ' Exactly one global crossover is read, as three values after the two label lines, and its
        ' setters are called on the object returned by getCrossover.
        crossover = project.getCrossover()
        crossover.setFreq_de_corte(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        crossover.setType(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))
        crossover.setOrden(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))

        '                               *************************
        '                               *  dibujo *
        '                               *************************
        lector.ReadLine()           'drawing
        lector.ReadLine()           'numero de Lineas
        project.dibujo.setNumeroDeLineas(0)  'para que actualice los puntos en el momento de agregar nueva linea

        ' The line count is read before the drawing's position, scale and Z rotation, but the line
        ' records come only after twenty reserved lines.
        Dim lineas As Integer = CInt(CDbl(Val(lector.ReadLine().Replace(",", "."))))

        project.dibujo.setUbicacion_X(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        project.dibujo.setUbicacion_Y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        project.dibujo.setUbicacion_Z(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        project.dibujo.setScale(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        project.dibujo.setRotationZ(CDbl(Val(lector.ReadLine().Replace(",", "."))))


        For p As Integer = 1 To 20
            lector.ReadLine()
        Next p


        ' Each drawing line is six consecutive values: start x, y, z, then end x, y, z. With a
        ' count of 2 the loop uses 12 lines, and a count of 0 or less skips it.
        Dim x0, x1, y0, y1, z0, z1 As Double

        For i As Integer = 1 To lineas
            x0 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            y0 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            z0 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            x1 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            y1 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            z1 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            project.dibujo.añade_linea(x0, y0, z0, x1, y1, z1)
        Next

        ' The line count, zeroed before the loop, is set back to the read count once all lines are
        ' added, and the points are then rebuilt once.
        project.dibujo.setNumeroDeLineas(lineas)
        project.dibujo.actualizarPuntos()

        ' A drawing with lines is switched on, but an empty drawing is not switched off here, so
        ' it keeps its previous on state.
        If project.dibujo.numero_de_lineas > 0 Then
            project.dibujo.setOn(True)
        End If

        ' This method closes the reader itself, before any UI work, so the caller cannot use it
        ' afterwards.
        lector.Close()
        ' Controls are adapted to the loaded project and refreshed before controls are placed for
        ' new elements.
        Controles.adaptarse_a_project(project)
        Controles.actualiza_controles()


        ' Only indexes above the pre-load count get a placed control. When the new project has
        ' fewer elements, this method removes nothing.
        If project.numeroDeSpeakers > NumSpeakersActuales Then
            For aux0 As Integer = NumSpeakersActuales + 1 To project.numeroDeSpeakers
                ubica_control_speaker_por_numero(aux0)
            Next
        End If

        If project.numeroDeMics > NumMicsActuales Then
            For aux0 As Integer = NumMicsActuales + 1 To project.numeroDeMics
                ubica_control_mic_por_numero(aux0)
            Next
        End If

        If project.numeroDePlanos > NplanosActuales Then
            For aux0 As Integer = NplanosActuales + 1 To project.numeroDePlanos
                ubica_control_audiencia_por_numero(aux0)
            Next
        End If

        'Los  controles cuando se apagan no conservan el valor duro del numero del control que se agrego. Deben ser reiniciados
        'reajustados a su medida
        'Para staisfacer esta necesidad se reinican todos los controles del speaker

        guardaVARIABLE_proyecto_MAIN()     'se actualiza el valor de la validesz del proyecto que se guarda como variable

        ' The path and the saved flag mark the loaded file as the current saved project. The
        ' window title becomes Config.version, " - " and the path.
        ruta_proyecto_guardado = ruta
        proyecto_guardado_boolean = True
        Me.Text = Config.version + " - " + ruta

        ' SPL bars are reset and solos are checked before variacion_en_sistema is called, and only
        ' after that are the controls re-enabled.
        FuncionesGlobales.resetBarrasSpl()
        project.revisionDeSolos()
        Manejador.variacion_en_sistema()
        Config.controles_deshabilitados = False

    End Sub

    ' este archivo corresponde a la version 0.8.1944 y 0.8.1996
    ' estas versiones de archivos guardan informacion valiosa y necesaria adicional que no se encuentra
    ' en las otras versiones de archivos.
    Public Sub abre_archivo_proyecto_Direct_002(ByVal lector As IO.StreamReader, ByVal ruta As String)

        ' The preparation is the same as in the first reader and must happen before the project is
        ' touched.
        Config.controles_deshabilitados = True
        project.apagaTexturas()
        Manejador.apagaAuto()
        Controles.preparacion_cambio_de_project()

        Dim aux1 As String
        Dim aux2 As String
        Dim aux3 As String

        Dim NumSpeakersActuales As Integer
        Dim NumMicsActuales As Integer
        Dim NplanosActuales As Integer
        Dim crossover As Cross_over

        NumSpeakersActuales = project.numeroDeSpeakers
        NumMicsActuales = project.numeroDeMics
        NplanosActuales = project.numeroDePlanos

        ' The two header lines are skipped unchecked. The next seven lines are project data and
        ' are passed together to project.setData.
        lector.ReadLine()  'Campo Version:
        lector.ReadLine()  '0.8.1944

        aux1 = lector.ReadLine()
        aux2 = lector.ReadLine()
        aux3 = lector.ReadLine()

        Dim aux_15 As String = lector.ReadLine()
        Dim aux_16 As String = lector.ReadLine()
        Dim aux_17 As String = lector.ReadLine()
        ' Line breaks in the seventh data line are stored as the literal word "newline". Every
        ' occurrence is expanded to vbNewLine before storing, even inside other text, so
        ' "anewlineb" becomes two lines.
        Dim aux_18 As String = lector.ReadLine()  'newline

        Dim TotalSpeakers As Integer
        aux_18 = aux_18.Replace("newline", vbNewLine)
        project.setData(aux1, aux2, aux3, aux_15, aux_16, aux_17, aux_18)


        project.numeroDeLayers = project.numero_por_defecto_de_layers
        For i = 1 To project.numeroDeLayers
            project.resetLayers()
        Next

        ' Twenty reserved lines follow the project data. After them come two more lines, the
        ' second being "Speaker:", then the count label and the count.
        For j As Integer = 1 To 20
            lector.ReadLine()
        Next


        '                                     *************************
        'variables y coeficientes polinomicos *     VARIABLES     *
        '                                     *************************
        lector.ReadLine()
        lector.ReadLine()  'Speaker:

        lector.ReadLine()  'Number of speakers
        ' As in the first reader, the count goes through CDbl with no Val or comma replacement,
        ' and CInt then rounds it.
        TotalSpeakers = CInt(CDbl(lector.ReadLine()))

        project.setNumero_maximo_de_speaker(TotalSpeakers)

        ' The speaker record layout is the same as in the first reader: three flags, position,
        ' rotation, gain, delay, model name, two crossover flags, crossover frequency, type and
        ' order, then ten reserved lines.
        For j As Integer = 1 To TotalSpeakers

            Dim getVariableAt As Integer        'indica cual variable se va a leer del archivo

            getVariableAt = j

            ' Only "True" or "true" counts as true; any other text gives False.
            aux1 = lector.ReadLine
            If aux1.Equals("True") Or aux1.Equals("true") Then
                project.speaker(j).estado = True
            Else
                project.speaker(j).estado = False
            End If

            aux1 = lector.ReadLine
            If aux1 = "True" Or aux1.Equals("true") Then
                project.speaker(j).setMute(True)
            Else
                project.speaker(j).setMute(False)
            End If

            aux1 = lector.ReadLine
            If aux1 = "True" Or aux1.Equals("true") Then
                project.speaker(j).setPolarity(True)
            Else
                project.speaker(j).setPolarity(False)
            End If

            project.speaker(j).forma.setUbicacion_X(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).forma.setUbicacion_Y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).forma.setUbicacion_Z(CDbl(Val(lector.ReadLine().Replace(",", "."))))

            project.speaker(j).forma.setRotacion_x(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).forma.setRotacion_y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).forma.setRotacion_z(CDbl(Val(lector.ReadLine().Replace(",", "."))))

            project.speaker(j).setGain(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.speaker(j).setDelay(CDbl(Val(lector.ReadLine().Replace(",", "."))))

            ' The model name must be read before the lookup that uses it.
            project.speaker(j).nombre_modelo = lector.ReadLine()  'nombre del modelo
            project.speaker(j).modelo = Models.getModelByName(project.speaker(j).nombre_modelo)

            aux1 = lector.ReadLine()
            If aux1 = "True" Or aux1.Equals("true") Then
                project.speaker(j).setUseGlobalCrossover(True)
            Else
                project.speaker(j).setUseGlobalCrossover(False)
            End If

            aux1 = lector.ReadLine()
            If aux1 = "True" Or aux1.Equals("true") Then
                project.speaker(j).set_crossover_On(True)
            Else
                project.speaker(j).set_crossover_On(False)
            End If

            project.speaker(j).setFreqCrossoverPropio(CDbl(CDbl(Val(lector.ReadLine().Replace(",", ".")))))
            project.speaker(j).setTipoCrossoverPropio(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))
            project.speaker(j).setOrdenCrossoverPropio(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))

            ' These ten reserved lines keep the reader aligned with the next speaker record.
            For p As Integer = 1 To 10
                lector.ReadLine()
            Next p

            ' Speakers are always loaded with solo off, even in this layout, which does store solo
            ' for planes.
            project.speaker(getVariableAt).setSolo(False)
            project.speaker(getVariableAt).setLayer(1)

        Next

        '                                     *************************
        'variables y coeficientes polinomicos *     MICROFHONOS     *
        '                                     *************************

        lector.ReadLine()           'Mics:
        lector.ReadLine()           'NumberOfMics
        lector.ReadLine()           '2
        ' Three label lines come before the mic count, and the loop then uses project.numeroDeMics
        ' as kept by the setter.
        project.setNumero_maximo_de_mics(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))


        Dim NromberDeMics As Integer = project.numeroDeMics

        For j As Integer = 1 To NromberDeMics

            Dim getMicAt As Integer        'indica cual FAR FIELD se va a leer del archivo
            getMicAt = j

            aux1 = lector.ReadLine
            If aux1 = "True" Or aux1.Equals("true") Then
                project.mic(getMicAt).setOn(True)
            Else
                project.mic(getMicAt).setOn(False)
            End If

            project.mic(getMicAt).image.setUbicacion_X(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.mic(getMicAt).image.setUbicacion_Y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.mic(getMicAt).image.setUbicacion_Z(CDbl(Val(lector.ReadLine().Replace(",", "."))))

            aux1 = lector.ReadLine
            aux2 = lector.ReadLine
            aux3 = lector.ReadLine

            ' Either marker selects the default mic color; otherwise the three lines become the
            ' RGB channels through Val and CInt.
            If aux1.Equals("12345678910") Or aux1.Equals("future use 1") Then  'asigna color por defecto
                project.mic(getMicAt).setDefaultColor()
            Else
                project.mic(getMicAt).setColorR(CInt(Val(aux1)))
                project.mic(getMicAt).setColorG(CInt(Val(aux2)))
                project.mic(getMicAt).setColorB(CInt(Val(aux3)))
            End If

            ' Seven reserved lines close each mic record.
            For q As Integer = 1 To 7
                lector.ReadLine()
            Next q

        Next


        '                                     *************************
        '                                     *   audiencias *
        '                                     *************************

        lector.ReadLine()           'Planos:
        lector.ReadLine()           'NumberOfPlanos:
        lector.ReadLine()           '2
        ' The plane count is parsed after three label lines, and the loop bound is read back from
        ' project.numeroDePlanos.
        project.setNumero_maximo_de_audiencias(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))


        Dim NromberDePlanos As Integer = project.numeroDePlanos

        For j As Integer = 1 To NromberDePlanos

            Dim getMicAt As Integer        'indica cual FAR FIELD se va a leer del archivo
            getMicAt = j

            aux1 = lector.ReadLine
            If aux1 = "True" Or aux1.Equals("true") Then
                project.plano(getMicAt).setOn(True)
            Else
                project.plano(getMicAt).setOn(False)
            End If

            project.plano(getMicAt).setUbicacion_X(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setUbicacion_Y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setUbicacion_Z((CDbl(Val(lector.ReadLine().Replace(",", ".")))))
            project.plano(getMicAt).setNombre(CStr(lector.ReadLine()))
            project.plano(getMicAt).setL(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setAlfa(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setAncho1(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setAncho2(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            project.plano(getMicAt).setRotacion(CDbl(Val(lector.ReadLine().Replace(",", "."))))
            ' Points are rebuilt once all geometry values of the plane are set.
            project.plano(getMicAt).actualizar_puntos()

            aux1 = lector.ReadLine
            aux2 = lector.ReadLine
            aux3 = lector.ReadLine


            ' Only the "future use 1" marker selects the default audience color.
            If aux1.Equals("future use 1") Then  'asigna color por defecto
                project.plano(getMicAt).setColor(Colores.audienciasColorPorDefecto)
            Else
                project.plano(getMicAt).setColorR(CInt(Val(aux1)))
                project.plano(getMicAt).setColorG(CInt(Val(aux2)))
                project.plano(getMicAt).setColorB(CInt(Val(aux3)))
            End If

            ' In this layout the first of the trailing lines is the plane's solo flag, so only six
            ' reserved lines remain after it.
            aux1 = lector.ReadLine
            If aux1 = "True" Or aux1.Equals("true") Then
                project.plano(getMicAt).setSolo(True)
            Else
                project.plano(getMicAt).setSolo(False)
            End If

            For q As Integer = 1 To 6
                lector.ReadLine()
            Next q
            ' Each loaded plane is put on layer 1, matching the layer reset done earlier.
            project.plano(getMicAt).setLayer(1)
        Next


        '                               *************************
        '                               *  crossover            *
        '                               *************************
        lector.ReadLine()           'crossovers:
        lector.ReadLine()           'NumberCrossover:
        ' The global crossover is read as frequency, type and order after two label lines.
        crossover = project.getCrossover()
        crossover.setFreq_de_corte(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        crossover.setType(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))
        crossover.setOrden(CInt(CDbl(Val(lector.ReadLine().Replace(",", ".")))))


        '                               *************************
        '                               *  dibujo *
        '                               *************************
        lector.ReadLine()           'drawing
        lector.ReadLine()           'numero de Lineas
        project.dibujo.setNumeroDeLineas(0)  'para que actualice los puntos en el momento de agregar nueva linea

        ' The line count is read here, but the line records come only after the position, scale,
        ' rotation and twenty reserved lines.
        Dim lineas As Integer = CInt(CDbl(Val(lector.ReadLine().Replace(",", "."))))


        project.dibujo.setUbicacion_X(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        project.dibujo.setUbicacion_Y(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        project.dibujo.setUbicacion_Z(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        project.dibujo.setScale(CDbl(Val(lector.ReadLine().Replace(",", "."))))
        project.dibujo.setRotationZ(CDbl(Val(lector.ReadLine().Replace(",", "."))))


        For p As Integer = 1 To 20
            lector.ReadLine()
        Next p


        Dim x0, x1, y0, y1, z0, z1 As Double

        ' Six values per line, start point then end point; a count of 0 reads none.
        For i As Integer = 1 To lineas
            x0 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            y0 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            z0 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            x1 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            y1 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            z1 = CDbl(Val(lector.ReadLine().Replace(",", ".")))
            project.dibujo.añade_linea(x0, y0, z0, x1, y1, z1)
        Next

        ' The read count is restored and the points are rebuilt once all lines are added.
        project.dibujo.setNumeroDeLineas(lineas)
        project.dibujo.actualizarPuntos()

        ' An empty drawing keeps its previous on state.
        If project.dibujo.numero_de_lineas > 0 Then
            project.dibujo.setOn(True)
        End If
        ' The reader is closed before the controls are rebuilt.
        lector.Close()

        Controles.adaptarse_a_project(project)
        Controles.actualiza_controles()

        ' Controls are placed only for indexes above the counts captured before the load.
        If project.numeroDeSpeakers > NumSpeakersActuales Then
            For aux0 As Integer = NumSpeakersActuales + 1 To project.numeroDeSpeakers
                ubica_control_speaker_por_numero(aux0)
            Next
        End If

        If project.numeroDeMics > NumMicsActuales Then
            For aux0 As Integer = NumMicsActuales + 1 To project.numeroDeMics
                ubica_control_mic_por_numero(aux0)
            Next
        End If

        If project.numeroDePlanos > NplanosActuales Then
            For aux0 As Integer = NplanosActuales + 1 To project.numeroDePlanos
                ubica_control_audiencia_por_numero(aux0)
            Next
        End If

        'Los  controles cuando se apagan no conservan el valor duro del numero del control que se agrego. Deben ser reiniciados
        'reajustados a su medida
        'Para staisfacer esta necesidad se reinican todos los controles del speaker


        guardaVARIABLE_proyecto_MAIN()     'se actualiza el valor de la validesz del proyecto que se guarda como variable

        ' The loaded path becomes the saved project path and appears in the window title after
        ' Config.version.
        ruta_proyecto_guardado = ruta
        proyecto_guardado_boolean = True
        Me.Text = Config.version + " - " + ruta

        ' Here revisionDeSolos runs before resetBarrasSpl, the reverse of the first reader's
        ' order, and the plane solo flags read above are already set by then.
        project.revisionDeSolos()

        FuncionesGlobales.resetBarrasSpl()
        Manejador.variacion_en_sistema()
        Config.controles_deshabilitados = False

    End Sub

End Class
