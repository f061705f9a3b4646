' Opens a saved project file chosen in the open dialog and loads it into the form's current
' project. The FileOk handler reads only the first line as a version tag and hands the same reader
' to the reader method for that tag, so each version reader starts on the first data line. An
' unknown tag shows a message and loads nothing. Two tags are aliases that forward to another
' version's reader. The DDT Save 2.3 reader consumes a fixed sequence of labelled lines in strict
' order, so skipping or adding a single ReadLine shifts every later field onto the wrong line.
Imports OpenTK
Imports OpenTK.Graphics.OpenGL
Imports OpenTK.Input

Partial Public Class direct
    Inherits System.Windows.Forms.Form

    Private Sub AbreProyectoDirect_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles AbreProyectoDirect.FileOk
        Dim ruta As String = ""
        Dim lector As System.IO.StreamReader

        ' Create an instance of StreamReader to read from a file.
        lector = New System.IO.StreamReader(AbreProyectoDirect.OpenFile())
        Try
            ' ReadLine returns Nothing on an empty file, and If turns that into an empty string so
            ' the Equals calls below do not throw; an empty tag matches none of them and ends in
            ' the invalid-file message.
            Dim version_guardado As String = lector.ReadLine
            abreProyectoDirect_DecideVersion(If(version_guardado, ""), lector, AbreProyectoDirect.FileName)
        Finally
            ' Runs whether the version reader returns or throws, so the file handle is released
            ' either way.
            lector.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each test is an exact, case-sensitive comparison of the whole first line, so "direct_001" or
    ''' a tag with trailing spaces falls through to the invalid-file message; the order of the tests
    ''' does not matter because the tags are all distinct.
    ''' </summary>
    Private Sub abreProyectoDirect_DecideVersion(version_guardado As String, srlector As System.IO.StreamReader, ruta As String)
        If version_guardado.Equals("Direct_001") Then
            Me.abre_archivo_proyecto_Direct_001(srlector, ruta)
        Else
            If version_guardado.Equals("Direct_002") Then
                Me.abre_archivo_proyecto_Direct_002(srlector, ruta)
            Else
                If version_guardado.Equals("DDT Save 2.3") Then
                    Me.abre_archivo_proyecto_ddt_save_2_3(srlector, ruta)
                Else
                    If version_guardado.Equals("Direct_003") Then
                        Me.abre_archivo_proyecto_Direct_003(srlector, ruta)
                    Else
                        If version_guardado.Equals("Direct_004") Then
                            Me.abre_archivo_proyecto_Direct_004(srlector, ruta)
                        Else
                            If version_guardado.Equals("Direct_005") Then
                                Me.abre_archivo_proyecto_Direct_005(srlector, ruta)
                            Else
                                If version_guardado.Equals("Direct_006") Then
                                    Me.abre_archivo_proyecto_Direct_006(srlector, ruta)
                                Else
                                    If version_guardado.Equals("Direct_007") Then
                                        Me.abre_archivo_proyecto_Direct_007(srlector, ruta)
                                    Else
                                        If version_guardado.Equals("DirectFM_001") Then
                                            Me.abre_archivo_proyecto_DirectFM_001(srlector, ruta)
                                        Else
                                            If version_guardado.Equals("DirectFM_002") Then
                                                Me.abre_archivo_proyecto_DirectFM_002(srlector, ruta)
                                            Else
                                                ' Nothing after the tag line is read here, so the
                                                ' current project stays as it was.
                                                MsgBox("This is not a valid Direct file.")
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Direct_005 sits between Direct_004 and Direct_006 and is read with the Direct_006 layout.
    ''' </summary>
    Public Sub abre_archivo_proyecto_Direct_005(ByVal lector As System.IO.StreamReader, ByVal ruta As String)
        ' The reader arrives already past the tag line, so the Direct_006 reader starts on the
        ' first data line just as it would for its own tag.
        abre_archivo_proyecto_Direct_006(lector, ruta)
    End Sub
    ''' <summary>
    ''' DirectFM_001 is the Direct_007 layout; DirectFM_002 added the line arrays after it.
    ''' </summary>
    Public Sub abre_archivo_proyecto_DirectFM_001(ByVal lector As System.IO.StreamReader, ByVal ruta As String)
        abre_archivo_proyecto_Direct_007(lector, ruta)
    End Sub
    ''' <summary>
    ''' Every value sits on its own line as a label followed by the value, for example
    ''' "concert(3).gain-6"; Replace removes the label and Val parses what is left, giving -6. Text
    ''' after the number is ignored by Val, and a line with no leading number yields 0.
    ''' </summary>
    Public Sub abre_archivo_proyecto_ddt_save_2_3(ByVal lector As System.IO.StreamReader, ByVal ruta As String)
        'variables auxiliares:
        Dim lineaauxiliar As String
        Dim i As Integer, j As Integer, k As Integer
        Dim num_spky_guardado As Integer, num_mic_guardado As Integer, num_plano_guardado As Integer

        ' Stays set for the whole load and is cleared near the end, once every object and control
        ' has been updated.
        Config.controles_deshabilitados = True
        Manejador.apagaAuto()
        preparacion_cambio_de_project()

        ' The counts from before loading are kept so that, at the end, controls are placed only
        ' for indexes that did not exist before.
        num_spky_guardado = Me.project.numeroDeSpeakers
        num_mic_guardado = Me.project.numeroDeMics
        num_plano_guardado = Me.project.numeroDePlanos

        ' Forty slots are needed because the main speakers fill 1 to 20 and the subwoofers fill 21
        ' to 40.
        project.setNumero_maximo_de_speaker(40)

        ' The saved maximum and current speaker counts are skipped; this format always stores
        ' exactly 20 blocks of each kind.
        lineaauxiliar = lector.ReadLine() 'numero max de spk.
        lineaauxiliar = lector.ReadLine() 'numero current de spk.

        'variables para la lectura de las subwoofer
        Dim par_1_vertice() As Integer
        Dim par_2_vertice() As Integer
        Dim numero_de_vertices_del_dibujo As Integer
        Dim numero_de_lineas_del_dibujo As Integer
        Dim vertice_del_dibujo() As punto3d
        'variables auxiliares

        Dim tipo_de_crossover As Cross_over
        Dim atenuacion_pendiente_de_seleccion As Integer
        Dim atenuacion_punto_de_corte As Integer

        Dim contador As Integer

        'Lectura de los concert previos a los ddt save 2.1

        For contador = 1 To 20
            ' Only the exact text "True" after the label switches the speaker on; any other text
            ' switches it off.
            If lector.ReadLine.Replace("concert(" & CStr(contador) & ").estado", "").Equals("True") Then
                Me.project.speaker(contador).setOn(True)
            Else : Me.project.speaker(contador).setOn(False)
            End If
            ' A mute value of 0 sets mute on and any nonzero value sets it off, so
            ' "concert(1).mute0" gives a muted speaker.
            If Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").mute", "")) = 0 Then
                Me.project.speaker(contador).setMute(True)
            Else : Me.project.speaker(contador).setMute(False)
            End If
            ' solo buscar una setSolo de  project, no de cada componente del project
            If Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").polaridad", "")) = 0 Then
                Me.project.speaker(contador).setPolarity(False)
            Else : Me.project.speaker(contador).setPolarity(True)
            End If
            ' The file's axes are swapped on load: saved x becomes negated Y, saved y becomes X,
            ' and z is kept. For example, x=2 and y=5 load as X=5 and Y=-2.
            Me.project.speaker(contador).forma.setUbicacion_Y(-Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").imagen.ubicacion.x", "")))
            Me.project.speaker(contador).forma.setUbicacion_X(Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").imagen.ubicacion.y", "")))
            Me.project.speaker(contador).forma.setUbicacion_Z(Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").imagen.ubicacion.z", "")))
            ' The rotations are swapped to match: saved rotacion_x becomes negated rotation about
            ' Y, saved rotacion_y becomes negated rotation about X, and rotation about Z is copied
            ' unchanged.
            Me.project.speaker(contador).forma.setRotacion_y((-Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").imagen.rotacion_x", ""))))
            Me.project.speaker(contador).forma.setRotacion_x(-Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").imagen.rotacion_y", "")))
            Me.project.speaker(contador).forma.setRotacion_z((Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").imagen.rotacion_z", ""))))
            ' Called once, after all three positions and all three rotations are set.
            Me.project.speaker(contador).forma.actualizar_puntos()
            Me.project.speaker(contador).setGain(Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").gain", "")))
            Me.project.speaker(contador).setDelay(Val(lector.ReadLine.Replace("concert(" & CStr(contador) & ").delay", "")))
            lineaauxiliar = lector.ReadLine() 'anguloaux


            Dim modelname As String = lector.ReadLine.Replace("concert(" & CStr(contador) & ").nombre", "")
            ' Only the saved model name is read here, and the model is looked up from it.
            Me.project.speaker(contador).setModelo(getModelByName_OLD_DDT(modelname))

            If lector.ReadLine.Replace("concert(" & CStr(contador) & ").crossover_estado", "").Equals("True") Then
                Me.project.speaker(contador).set_crossover_On(True)
            Else : Me.project.speaker(contador).set_crossover_On(False)
            End If
            ' A speaker marked with its own crossover ("True") is set not to use the global
            ' crossover; any other text makes it use the global one.
            If lector.ReadLine.Replace("concert(" & CStr(contador) & ").crossover_propio", "").Equals("True") Then
                Me.project.speaker(contador).setUseGlobalCrossover(False)
            Else : Me.project.speaker(contador).setUseGlobalCrossover(True)
            End If

            ' ******************************************** DDT SAVE 2.1! atenuacionpuntodecorte aca
            lineaauxiliar = lector.ReadLine 'pendiente
            ' The per-speaker crossover order, type and cutoff frequency are read and discarded,
            ' so only the global crossover read later takes effect.
            lineaauxiliar = lector.ReadLine 'atenuacionpuntodecorte
            lineaauxiliar = lector.ReadLine 'freqdecorte


            ' Solo is cleared on every loaded speaker, since the file carries no solo value.
            Me.project.speaker(contador).setSolo(False)

            'variacion en ddtsave_1_4 de subidor para referncias de nonlinear que saltaban
            For i = 1 To 3
                For j = 1 To 19
                    lineaauxiliar = lector.ReadLine 'referencias no lineales
                Next j
            Next i
        Next contador

        'Lectura de speakers ddt save 2.1

        lineaauxiliar = lector.ReadLine 'deltimpounidades
        ' Together with the line above, this block skips 13 global lines that follow the speaker
        ' blocks: 3 here, 6 in the loop and 4 after it.
        lineaauxiliar = lector.ReadLine 'current_modo_de_tiempo
        lineaauxiliar = lector.ReadLine 'numero_de_restaciones_de_tiempo

        'i no tenia problema, pues no sacaba otra vez sio el 0, pues era menor que mi subíndice más grande y el mi subindice negativo no podia llegar
        'a recapturar info pues era menor que mi subíndice más pequeño.
        'pero para j si habia problema, pues si sacaba a j=0, porque -1 era menor que mi subíndice más pequeño, y entonces recapturaba.
        For j = 1 To 6
            lineaauxiliar = lector.ReadLine  'tiempos de resonación
        Next j
        lineaauxiliar = lector.ReadLine 'origen_time_sabell
        lineaauxiliar = lector.ReadLine 'limitador
        lineaauxiliar = lector.ReadLine
        lineaauxiliar = lector.ReadLine
        'para las subs DDT save 2.1
        For contador = 1 To 20
            ' The subwoofer blocks have the same layout under "subbajo" labels and are stored
            ' after the main speakers, so subbajo(1) goes to speaker 21 and subbajo(20) goes to
            ' speaker 40.
            If lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").estado", "").Equals("True") Then
                Me.project.speaker(contador + 20).setOn(True)
            Else : Me.project.speaker(contador + 20).setOn(False)
            End If
            ' solo buscar una setSolo de  project, no de cada componente del project
            If Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").mute", "")) = 0 Then
                Me.project.speaker(contador + 20).setMute(True)
            Else : Me.project.speaker(contador + 20).setMute(False)
            End If
            If Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").polaridad", "")) = 0 Then
                Me.project.speaker(contador + 20).setPolarity(False)
            Else : Me.project.speaker(contador + 20).setPolarity(True)
            End If
            Me.project.speaker(contador + 20).forma.setUbicacion_Y(-Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").imagen.ubicacion.x", "")))
            Me.project.speaker(contador + 20).forma.setUbicacion_X(Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").imagen.ubicacion.y", "")))
            Me.project.speaker(contador + 20).forma.setUbicacion_Z(Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").imagen.ubicacion.z", "")))
            Me.project.speaker(contador + 20).forma.setRotacion_y((-Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").imagen.rotacion_x", ""))))
            Me.project.speaker(contador + 20).forma.setRotacion_x(-Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").imagen.rotacion_y", "")))
            Me.project.speaker(contador + 20).forma.setRotacion_z((Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").imagen.rotacion_z", ""))))
            Me.project.speaker(contador + 20).forma.actualizar_puntos()
            Me.project.speaker(contador + 20).setGain(Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").gain", "")))
            Me.project.speaker(contador + 20).setDelay(Val(lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").delay", "")))
            lineaauxiliar = lector.ReadLine


            Dim modelname As String = lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").nombre", "")
            Me.project.speaker(contador + 20).setModelo(getModelByName_OLD_DDT(modelname))

            If lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").crossover_estado", "").Equals("True") Then
                Me.project.speaker(contador + 20).set_crossover_On(True)
            Else : Me.project.speaker(contador + 20).set_crossover_On(False)
            End If
            If lector.ReadLine.Replace("subbajo(" & CStr(contador) & ").crossover_propio", "").Equals("True") Then
                Me.project.speaker(contador + 20).setUseGlobalCrossover(False)
            Else : Me.project.speaker(contador + 20).setUseGlobalCrossover(True)
            End If

            ' ******************************************** DDT SAVE 2.1! atenuacionpuntodecorte aca
            lineaauxiliar = lector.ReadLine 'pendiente
            lineaauxiliar = lector.ReadLine 'atenuacionpuntodecorte
            lineaauxiliar = lector.ReadLine 'freqdecorte


            Me.project.speaker(contador + 20).setSolo(False)

            'variacion en ddtsave_1_4 de subidor para referncias de nonlinear que saltaban
            For i = 1 To 3
                For j = 1 To 19
                    lineaauxiliar = lector.ReadLine 'referencias no lineales
                Next j
            Next i

        Next contador

        ' The same 13 skipped lines appear again after the subwoofer blocks.
        lineaauxiliar = lector.ReadLine 'deltimpounidades
        lineaauxiliar = lector.ReadLine 'current_modo_de_tiempo
        lineaauxiliar = lector.ReadLine 'numero_de_restaciones_de_tiempo

        'i no tenia problema, pues no sacaba otra vez sio el 0, pues era menor que mi subíndice más grande y el mi subindice negativo no podia llegar
        'a recapturar info pues era menor que mi subíndice más pequeño.
        'pero para j si habia problema, pues si sacaba a j=0, porque -1 era menor que mi subíndice más pequeño, y entonces recapturaba.
        For j = 1 To 6
            lineaauxiliar = lector.ReadLine  'tiempos de resonación
        Next j
        lineaauxiliar = lector.ReadLine 'origen_time_sabell
        lineaauxiliar = lector.ReadLine 'limitador
        lineaauxiliar = lector.ReadLine
        lineaauxiliar = lector.ReadLine

        'Lectura de micrófonos ddt save 2.1

        Me.project.setNumero_maximo_de_mics(10)
        ' Ten mic blocks of four lines each: the on flag, then x, y and z with the same axis swap
        ' used for the speakers.
        For contador = 1 To 10 'ya que no habia manera de leer mic.numero()
            If lector.ReadLine.Replace("mic(" & CStr(contador) & ").estado", "").Equals("True") Then
                Me.project.mic(contador).setOn(True)
            Else : Me.project.mic(contador).setOn(False)
            End If
            Me.project.mic(contador).image.setUbicacion_Y(-Val(lector.ReadLine.Replace("mic(" & CStr(contador) & ").x", "")))
            Me.project.mic(contador).image.setUbicacion_X(Val(lector.ReadLine.Replace("mic(" & CStr(contador) & ").y", "")))
            Me.project.mic(contador).image.setUbicacion_Z(Val(lector.ReadLine.Replace("mic(" & CStr(contador) & ").z", "")))
            Me.project.mic(contador).image.actualizar_puntos()
            ' Each loaded mic has its color reset to the default, because the file stores no
            ' color.
            Me.project.mic(contador).setDefaultColor()
        Next contador

        ' The selected mic and the default mic frequency are skipped.
        lineaauxiliar = lector.ReadLine 'current_mic
        lineaauxiliar = lector.ReadLine 'frecuencia_default_mic

        'Lectura de audiencias ddt save 2.1

        Me.project.setNumero_maximo_de_audiencias(20)
        ' Each audience plane takes 11 lines. The name is kept as text with only the label
        ' removed, and all other numeric values go through Val.
        For contador = 1 To 20 'ya que no habia manera de leer audiencia(contador).numero ()
            If lector.ReadLine.Replace("plano(" & CStr(contador) & ").estado", "").Equals("True") Then
                Me.project.plano(contador).setOn(True)
            Else : Me.project.plano(contador).setOn(False)
            End If
            Me.project.plano(contador).setUbicacion_Y(-Val(lector.ReadLine.Replace("plano(" & CStr(contador) & ").ubicacion.x", "")))
            Me.project.plano(contador).setUbicacion_X(Val(lector.ReadLine.Replace("plano(" & CStr(contador) & ").ubicacion.y", "")))
            Me.project.plano(contador).setUbicacion_Z(Val(lector.ReadLine.Replace("plano(" & CStr(contador) & ").ubicacion.z", "")))
            Me.project.plano(contador).setNombre(lector.ReadLine.Replace("plano(" & CStr(contador) & ").nombre", ""))
            Me.project.plano(contador).setL(Val(lector.ReadLine.Replace("plano(" & CStr(contador) & ").L", "")))
            Me.project.plano(contador).setAlfa(Val(lector.ReadLine.Replace("plano(" & CStr(contador) & ").alfa", "")))
            Me.project.plano(contador).setRotacion(Val(lector.ReadLine.Replace("plano(" & CStr(contador) & ").rotacion", "")))
            Me.project.plano(contador).setAncho1(Val(lector.ReadLine.Replace("plano(" & CStr(contador) & ").ancho1", "")))
            Me.project.plano(contador).setAncho2(Val(lector.ReadLine.Replace("plano(" & CStr(contador) & ").ancho2", "")))
            ' Runs after every geometric value is set and before the orientation flag is read.
            Me.project.plano(contador).actualizar_puntos()
            If lector.ReadLine.Replace("plano(" & CStr(contador) & ").invertido_en_perspectiva_de_lado_receptor_de_spl", "").Equals("True") Then
                Me.project.plano(contador).setInvertido_en_perspectiva_de_lado_receptor_de_spl(True)
            Else : Me.project.plano(contador).setInvertido_en_perspectiva_de_lado_receptor_de_spl(False)
            End If

        Next contador
        ' The plane limit and the listening pointer are skipped.
        lineaauxiliar = lector.ReadLine 'limitador para todos los planos.
        lineaauxiliar = lector.ReadLine 'puntero a escucha

        'Lectura de crossover
        tipo_de_crossover = project.getCrossover()
        ' The global crossover is read from five lines: the cutoff frequency, two skipped lines,
        ' then the slope applied as the order and the cutoff attenuation applied as the type.
        tipo_de_crossover.setFreq_de_corte(Val(lector.ReadLine.Replace("fdecorte", "")))
        lineaauxiliar = lector.ReadLine 'linkerwitz
        lineaauxiliar = lector.ReadLine 'pendientelinkerswitz
        ' Val returns a Double, which is rounded to an Integer when it is assigned here.
        atenuacion_pendiente_de_seleccion = Val(lector.ReadLine.Replace("pendiente", ""))
        tipo_de_crossover.setOrden(atenuacion_pendiente_de_seleccion)
        atenuacion_punto_de_corte = Val(lector.ReadLine.Replace("atenuacionpuntodecorte", ""))
        tipo_de_crossover.setType(atenuacion_punto_de_corte)

        'Lectura de dibujos ddt save 2.1
        project.dibujo.resetDrawing()

        ' Only one drawing, dibujo(1), is read; the selected-drawing and drawing-count lines are
        ' skipped.
        lineaauxiliar = lector.ReadLine 'current_dibujo
        lineaauxiliar = lector.ReadLine 'numerodedibujos
        numero_de_vertices_del_dibujo = Val(lector.ReadLine.Replace("dibujo(1).numero_de_vertices", ""))
        numero_de_lineas_del_dibujo = Val(lector.ReadLine.Replace("dibujo(1).numero_de_lineas", ""))


        ' The arrays are indexed from 1 with an upper bound equal to the count, so slot 0 is never
        ' filled. A count of 0 still makes one-slot arrays, and the loops below then do not run.
        ReDim vertice_del_dibujo(numero_de_vertices_del_dibujo)
        ReDim par_1_vertice(numero_de_lineas_del_dibujo)
        ReDim par_2_vertice(numero_de_lineas_del_dibujo)

        For j = 1 To numero_de_vertices_del_dibujo
            vertice_del_dibujo(j) = New punto3d
            ' Vertices use the same axis swap as the speakers: saved x becomes negated y and saved
            ' y becomes x.
            vertice_del_dibujo(j).y = -Val(lector.ReadLine.Replace("dibujo(1).vertice(" & CStr(j) & ").p.x", ""))
            vertice_del_dibujo(j).x = Val(lector.ReadLine.Replace("dibujo(1).vertice(" & CStr(j) & ").p.y", ""))
            vertice_del_dibujo(j).z = Val(lector.ReadLine.Replace("dibujo(1).vertice(" & CStr(j) & ").p.z", ""))

        Next j
        For i = 1 To numero_de_lineas_del_dibujo
            ' Each line is stored as a pair of vertex numbers starting at 1, so pair (1, 2) joins
            ' the first and second vertices read above.
            par_1_vertice(i) = Val(lector.ReadLine.Replace("dibujo(1).par(" & CStr(i) & ").numero_1", ""))
            par_2_vertice(i) = Val(lector.ReadLine.Replace("dibujo(1).par(" & CStr(i) & ").numero_2", ""))
        Next i

        project.dibujo.setOn(True)
        ' Each pair number must be between 1 and the vertex count. A 0 points at the empty slot 0,
        ' and a larger value is outside the array; either one throws while the line is being
        ' added.
        For i = 1 To numero_de_lineas_del_dibujo
            j = par_1_vertice(i)
            k = par_2_vertice(i)
            project.dibujo.añade_linea(vertice_del_dibujo(j).x, vertice_del_dibujo(j).y, vertice_del_dibujo(j).z, vertice_del_dibujo(k).x, vertice_del_dibujo(k).y, vertice_del_dibujo(k).z)
        Next i

        ' The drawing's placement uses the same swap. Scale is copied as it is, and the single
        ' saved rotation is applied about Z without a sign change.
        project.dibujo.setUbicacion_Y(-Val(lector.ReadLine.Replace("dibujo(1).ubicacion.p.x", "")))
        project.dibujo.setUbicacion_X(Val(lector.ReadLine.Replace("dibujo(1).ubicacion.p.y", "")))
        project.dibujo.setUbicacion_Z(Val(lector.ReadLine.Replace("dibujo(1).ubicacion.p.z", "")))
        project.dibujo.setScale(Val(lector.ReadLine.Replace("dibujo(1).scale", "")))
        project.dibujo.setRotationZ(Val(lector.ReadLine.Replace("dibujo(1).rotacion", "")))

        ' Runs once, after all lines and the placement are set.
        project.dibujo.actualizarPuntos()

        ' The form is adapted to the loaded project before the controls for new objects are placed
        ' below.
        adaptarse_a_project(project)
        actualiza_controles()

        ' For example, with 20 speakers before loading and 40 after, controls are placed for
        ' speakers 21 to 40. If the count did not grow, nothing is placed.
        If Me.project.numeroDeSpeakers > num_spky_guardado Then
            For i = num_spky_guardado + 1 To Me.project.numeroDeSpeakers
                ubica_control_speaker_por_numero(i)
            Next i
        End If
        If Me.project.numeroDeMics > num_mic_guardado Then
            For i = num_mic_guardado + 1 To Me.project.numeroDeMics
                ubica_control_mic_por_numero(i)
            Next i
        End If
        If Me.project.numeroDePlanos > num_plano_guardado Then
            For i = num_plano_guardado + 1 To Me.project.numeroDePlanos
                ubica_control_audiencia_por_numero(i)
            Next i
        End If
        ' Cleared only after all objects and controls are in place.
        Config.controles_deshabilitados = False
        ' The reader is closed here and again by the caller's Finally block; closing a
        ' StreamReader a second time does not throw.
        lector.Close()

        Manejador.variacion_en_sistema()
        Manejador.variacion_en_sistema()
        ' Shown after every load that reaches this point in this format.
        MsgBox("This is a new Direct project. Remember to save your changes.")

    End Sub


End Class
