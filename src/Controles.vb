''' <summary>
''' Keeps the editor rows for a project's speakers, microphones, audience planes and layers in
''' shared 1-based arrays, and routes row creation, refresh, selection and highlighting through
''' them. recibe_projecto_inicial_y_crea_controles must run first. It stores the project that every
''' other method reads, then builds one row per item. Later, adaptarse_a_project swaps in another
''' project and fills only empty slots, and the añade_* methods append one row after the project has
''' already grown. Selection lives in the project's items, and the row background colors are
''' repainted to mirror it. The bulk builders and refreshers hold Config.controles_deshabilitados
''' True while writing to rows, then restore its earlier value.
''' </summary>
Public Class Controles

    Public Shared c_speaker(200) As Control_Speaker 'el 200 no se utiliza como índice masa. N Speakers sería el máximo índice
    Public Shared c_audiencia(200) As ControlAudiencia
    ''' <summary>
    ''' Layer rows use indices 1 to 50 and slot 0 stays empty, so a project with more than 50 layers
    ''' would overflow this array in inicializa_controles_layers.
    ''' </summary>
    Public Shared c_layer(50) As ControlLayer_
    ''' <summary>
    ''' There is a single line-array panel, and adaptarse_a_project rebinds it to the project's
    ''' first line array.
    ''' </summary>
    Public Shared c_linearray_inicial As ControlDeLineArray
    Public Shared c_mic(200) As Control_Microfono

    ''' <summary>
    ''' These list views are assigned outside this class and must be set before actualiza_controles
    ''' or adaptarse_a_project runs, or those calls hit Nothing.
    ''' </summary>
    Public Shared controlSpeakers As ControlDeTodosLosSpeakers
    Public Shared controlMics As ControlDeTodosLosMicrofonos
    Public Shared controlAudiencias As ControlDeTodasLasAudiencias
    Public Shared controlSideView As SideView

    Public Shared minY_speakers As Integer = 10
    Public Shared separacion_vertical_speakers As Integer = 30
    ''' <summary>
    ''' These fields are snapshots of the item counts. recibe_projecto_inicial_y_crea_controles
    ''' records only the speaker count, while preparacion_cambio_de_project records speakers, mics
    ''' and audiences.
    ''' </summary>
    Public Shared memoria_de_numero_de_speakers As Integer
    Public Shared memoria_de_numero_de_mics As Integer
    Public Shared memoria_de_numero_de_audiencias As Integer
    Public Shared memoria_de_numero_de_layers As Integer


    ''' <summary>
    ''' Holds the row index currently painted gray for each kind. Rows start at 1, so 0 means no row
    ''' is highlighted.
    ''' </summary>
    Public Shared ultimoControlUtilizadoSpeakers, ultimoControlUtilizadoMics, ultimoControlUtilizadoAudiencias As Integer
    Shared project As Projecto
    Public Shared Sub recibe_projecto_inicial_y_crea_controles(ByVal pr As Projecto)
        project = pr

        ' The stored project must be set before the inicializa_* calls, because each of them loops
        ' over project's counts and items.
        memoria_de_numero_de_speakers = project.numeroDeSpeakers

        inicializa_controles_speaker()
        inicializa_controles_audiencias()
        inicializa_controles_mics()
        inicializa_controles_layers()

        controlesDatos.inicializar(project) 'hay que pasar el project antes

    End Sub

    ''' <summary>
    ''' Refreshes every list, the layer rows, the line-array panel, the global crossover dialog and
    ''' the project data panel, in that order.
    ''' </summary>
    Public Shared Sub actualiza_controles()
        controlSpeakers.actualizarControles()
        controlMics.actualizarControles()
        controlAudiencias.actualizarControles()

        actualiza_controles_layers()

        actualiza_controles_lineArray()

        Dialogo_globalCrossover.actualizarControles()

        actualizaControlesDatos()
    End Sub
    Public Shared Sub actualiza_controles_lineArray()
        c_linearray_inicial.actualizarControles()
    End Sub
    Public Shared controlesDatos As New ControlDatosProjecto
    Public Shared Sub actualizaControlesDatos()
        controlesDatos.actualizar()
    End Sub
    ''' <summary>
    ''' Moves the gray highlight. The previous row goes back to SystemColors.Control, then the new
    ''' one turns gray. For example, with 3 highlighted, calling with 7 clears 3 and paints 7.
    ''' Calling again with 7 clears it and repaints it gray.
    ''' </summary>
    Public Shared Sub setUltimoControlUtilizadoSpeakers(ByVal numero As Integer)

        If ultimoControlUtilizadoSpeakers <> 0 Then
            Dim c As Color
            c = SystemColors.Control
            c_speaker(ultimoControlUtilizadoSpeakers).setBackgroundColor(c)
        End If
        c_speaker(numero).setBackgroundColor(Color.Gray)

        ultimoControlUtilizadoSpeakers = numero

    End Sub
    ''' <summary>
    ''' Handles a click on speaker row numero. The clicked speaker's current state is flipped, and
    ''' with shift the same new value is written across a range of rows, so shift-clicking a
    ''' selected row deselects that range.
    ''' </summary>
    Public Shared Sub setSelectedControlSpeakers(ByVal numero As Integer, ByVal shift As Boolean)
        'para que funcione el shift multiselecciona hay que seleccionar todos los que hay entre el último seleccionado existente y el ahora seleccionado
        Dim ultimoSeleccionadoArriba, primeroSeleccionadoArriba As Integer
        Dim hay_alguno_seleccionadoHastaAhora As Boolean
        Dim nuevovalor As Boolean 'es el valor que se debe de poner a los otros p para que queden igual: superseleccionados

        'el nuevo valor si está ya seleccionado es el contrario
        If project.speaker(numero).isSelected() Then
            nuevovalor = False
        Else
            nuevovalor = True
        End If


        If shift Then

            ultimoSeleccionadoArriba = 0
            primeroSeleccionadoArriba = 0
            hay_alguno_seleccionadoHastaAhora = False
            ' Scanning downward leaves the lowest selected index in ultimoSeleccionadoArriba. The
            ' upward scan below leaves the highest in primeroSeleccionadoArriba.
            For i = project.numeroDeSpeakers To 1 Step -1
                If project.speaker(i).isSelected Then
                    ultimoSeleccionadoArriba = i
                    hay_alguno_seleccionadoHastaAhora = True
                End If
            Next


            For i = 1 To project.numeroDeSpeakers
                If project.speaker(i).isSelected Then
                    primeroSeleccionadoArriba = i
                    hay_alguno_seleccionadoHastaAhora = True

                End If
            Next


            If hay_alguno_seleccionadoHastaAhora Then
                ' For example, with speakers 3 and 5 selected, shift-clicking unselected speaker 1
                ' runs this loop and selects 1 through 5. Shift-clicking speaker 8 runs the
                ' downward loop below and selects 8 down to 3.
                If numero < ultimoSeleccionadoArriba Then
                    For j = numero To primeroSeleccionadoArriba
                        project.speaker(j).setSelected(nuevovalor)
                        If project.speaker(j).isSelected Then
                            c_speaker(j).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                        Else
                            c_speaker(j).setBackgroundColor(Colores.controlBackgroundNormal)
                        End If
                    Next
                End If
                If numero > primeroSeleccionadoArriba Then
                    For j = numero To ultimoSeleccionadoArriba Step -1
                        project.speaker(j).setSelected(nuevovalor)
                        If project.speaker(j).isSelected Then
                            c_speaker(j).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                        Else
                            c_speaker(j).setBackgroundColor(Colores.controlBackgroundNormal)
                        End If
                    Next

                End If
            Else
                ' A shift-click with nothing selected yet behaves like a plain click.
                For j = 1 To project.numeroDeSpeakers
                    project.speaker(j).setSelected(False)
                    c_speaker(j).setBackgroundColor(Colores.controlBackgroundNormal)
                Next
                project.speaker(numero).setSelected(nuevovalor)
                If project.speaker(numero).isSelected Then
                    c_speaker(numero).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                Else
                    c_speaker(numero).setBackgroundColor(Colores.controlBackgroundNormal)
                End If
            End If

        Else
            ' A plain click clears every speaker, then applies the flipped value to the clicked
            ' one only. Clicking an already selected speaker therefore leaves none selected.
            For k = 1 To project.numeroDeSpeakers
                project.speaker(k).setSelected(False)
                c_speaker(k).setBackgroundColor(Colores.controlBackgroundNormal)
            Next
            project.speaker(numero).setSelected(nuevovalor)
            If project.speaker(numero).isSelected Then
                c_speaker(numero).setBackgroundColor(Colores.controlBackgroundSeleccionado)
            Else
                c_speaker(numero).setBackgroundColor(Colores.controlBackgroundNormal)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebinds each row to its speaker, then lets the row pick its background from that speaker's
    ''' selection state. Use this after selection was changed elsewhere.
    ''' </summary>
    Public Shared Sub actualizaColorDeFondoEnControlesSpeakers()
        Dim memoriaControles As Boolean
        Dim i As Integer

        ' The previous flag value is kept and restored rather than reset to False, so a caller
        ' that had already raised it keeps it raised.
        memoriaControles = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        For i = 1 To project.numeroDeSpeakers
            c_speaker(i).recibe_speaker(project.speaker(i))
            c_speaker(i).actualizarColorDeFondoSegunSeleccionado()
        Next

        Config.controles_deshabilitados = memoriaControles

    End Sub
    ''' <summary>
    ''' Shows the speaker-position adjustment dialog at a fixed screen spot, then switches the last
    ''' used 3D view into position-adjust mode and redraws it.
    ''' </summary>
    Public Shared Sub haceAparecerDialogo_modo_ajuste()
        Dim memorias_en_false As Boolean

        memorias_en_false = Config.controles_deshabilitados
        ' Controls are disabled only while the dialog is owned, refreshed and shown. The earlier
        ' flag is put back before the 3D view changes mode.
        Config.inhabilitarControles()
        'aparece

        Dialogo_modo_ajuste_ubicacion_speaker.Owner = direct
        Dialogo_modo_ajuste_ubicacion_speaker.actualizarControles()
        Dialogo_modo_ajuste_ubicacion_speaker.Visible = True
        Dialogo_modo_ajuste_ubicacion_speaker.Top = 20
        Dialogo_modo_ajuste_ubicacion_speaker.Left = 500

        Config.controles_deshabilitados = memorias_en_false
        'actualiza el modo de fondo
        Manejador.ultimaVentana3dOcupada.setModoDeTrabajo(SoundField_Open_Gl.MODO_AJUSTE_POSICION_SPEAKER)
        Manejador.ultimaVentana3dOcupada.Refresh()


    End Sub
    ''' <summary>
    ''' Works like setSelectedControlSpeakers, but on the project's planes and the audience rows.
    ''' </summary>
    Public Shared Sub setSelectedControlAudiences(ByVal numero As Integer, ByVal shift As Boolean)
        'las audiencias tienen planos, por lo que que uno esté seleccionado signifca que está seleccionado
        'el otro color de fondo en el control sólo sucede cuando uno selecciona alguno de los planos propiamente dichos
        'para que funcione el shift multiselecciona hay que seleccionar todos los que hay entre el último seleccionado existente y el ahora seleccionado
        Dim ultimoSeleccionadoArriba, primeroSeleccionadoArriba As Integer
        Dim hay_alguno_seleccionadoHastaAhora As Boolean
        Dim nuevovalor As Boolean 'es el valor que se debe de poner a los otros p para que queden igual: superseleccionados

        'el nuevo valor si está ya seleccionado es el contrario
        If project.plano(numero).isSelected() Then
            nuevovalor = False
        Else
            nuevovalor = True
        End If


        If shift Then
            ultimoSeleccionadoArriba = 0
            primeroSeleccionadoArriba = 0
            hay_alguno_seleccionadoHastaAhora = False
            ' As with speakers, this scan ends on the lowest selected plane and the next one ends
            ' on the highest.
            For i = project.numeroDePlanos To 1 Step -1
                If project.plano(i).isSelected Then
                    ultimoSeleccionadoArriba = i
                    hay_alguno_seleccionadoHastaAhora = True
                End If
            Next


            For i = 1 To project.numeroDePlanos
                If project.plano(i).isSelected Then
                    primeroSeleccionadoArriba = i
                    hay_alguno_seleccionadoHastaAhora = True

                End If
            Next


            If hay_alguno_seleccionadoHastaAhora Then
                ' For example, with planes 2 and 4 selected, shift-clicking unselected plane 1
                ' selects 1 through 4. Shift-clicking plane 6 selects 6 down to 2.
                If numero < ultimoSeleccionadoArriba Then
                    For j = numero To primeroSeleccionadoArriba
                        project.plano(j).setSelected(nuevovalor)
                        If project.plano(j).isSelected Then
                            c_audiencia(j).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                        Else
                            c_audiencia(j).setBackgroundColor(Colores.controlBackgroundNormal)
                        End If
                    Next
                End If
                If numero > primeroSeleccionadoArriba Then
                    For j = numero To ultimoSeleccionadoArriba Step -1
                        project.plano(j).setSelected(nuevovalor)
                        If project.plano(j).isSelected Then
                            c_audiencia(j).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                        Else
                            c_audiencia(j).setBackgroundColor(Colores.controlBackgroundNormal)
                        End If
                    Next

                End If
            Else
                For j = 1 To project.numeroDePlanos
                    project.plano(j).setSelected(False)
                    c_audiencia(j).setBackgroundColor(Colores.controlBackgroundNormal)
                Next
                project.plano(numero).setSelected(nuevovalor)
                If project.plano(numero).isSelected Then
                    c_audiencia(numero).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                Else
                    c_audiencia(numero).setBackgroundColor(Colores.controlBackgroundNormal)
                End If
            End If

        Else
            ' A plain click clears every plane's selection and row color before the clicked plane
            ' gets its flipped value.
            For k = 1 To project.numeroDePlanos
                project.plano(k).setSelected(False)
                c_audiencia(k).setBackgroundColor(Colores.controlBackgroundNormal)
            Next
            project.plano(numero).setSelected(nuevovalor)
            If project.plano(numero).isSelected Then
                c_audiencia(numero).setBackgroundColor(Colores.controlBackgroundSeleccionado)
            Else
                c_audiencia(numero).setBackgroundColor(Colores.controlBackgroundNormal)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gray-highlight move as for speakers, using the audience rows and
    ''' ultimoControlUtilizadoAudiencias.
    ''' </summary>
    Public Shared Sub setUltimoControlUtilizadoAudiencias(ByVal numero As Integer)
        If ultimoControlUtilizadoAudiencias <> 0 Then
            Dim c As Color
            c = SystemColors.Control
            c_audiencia(ultimoControlUtilizadoAudiencias).setBackgroundColor(c)
        End If
        c_audiencia(numero).setBackgroundColor(Color.Gray)
        ultimoControlUtilizadoAudiencias = numero

    End Sub
    ''' <summary>
    ''' Same gray-highlight move for the microphone rows, where 0 again means nothing highlighted.
    ''' </summary>
    Public Shared Sub setUltimoControlUtilizadoMics(ByVal numero As Integer)
        If ultimoControlUtilizadoMics <> 0 Then
            Dim c As Color
            c = SystemColors.Control
            c_mic(ultimoControlUtilizadoMics).setBackgroundColor(c)
        End If
        c_mic(numero).setBackgroundColor(Color.Gray)
        ultimoControlUtilizadoMics = numero

    End Sub
    ''' <summary>
    ''' Creates a fresh row for each speaker from 1 to numeroDeSpeakers, replacing any row already
    ''' in those slots, and binds and fills it.
    ''' </summary>
    Public Shared Sub inicializa_controles_speaker()
        Dim memoriadeControlesestaceptado As Boolean
        memoriadeControlesestaceptado = Config.controles_deshabilitados

        Config.controles_deshabilitados = True

        For i = 1 To project.numeroDeSpeakers
            c_speaker(i) = New Control_Speaker
            c_speaker(i).recibe_speaker(project.speaker(i))
            c_speaker(i).actualizar()
        Next

        ' Restores the flag exactly as it was found, so nested builders do not clear a flag an
        ' outer caller raised.
        Config.controles_deshabilitados = memoriadeControlesestaceptado
    End Sub

    ''' <summary>
    ''' Builds the layer rows the same way. Each row is initialized from its layer, then filled.
    ''' </summary>
    Public Shared Sub inicializa_controles_layers()

        Dim memoriadeControlesestaceptado As Boolean

        memoriadeControlesestaceptado = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        For i = 1 To project.numeroDeLayers
            c_layer(i) = New ControlLayer_
            c_layer(i).inicializar(project.layer(i))
            c_layer(i).actualizar()
        Next


        Config.controles_deshabilitados = memoriadeControlesestaceptado
    End Sub

    ''' <summary>
    ''' After the flag is restored, the speaker list refreshes through controlSpeakers.
    ''' </summary>
    Public Shared Sub actualiza_controles_speaker()
        Dim memoriadeControlesestaceptado As Boolean
        memoriadeControlesestaceptado = Config.controles_deshabilitados

        Config.controles_deshabilitados = True
        For i = 1 To project.numeroDeSpeakers
        Next
        Config.controles_deshabilitados = memoriadeControlesestaceptado

        controlSpeakers.actualizarControles()
    End Sub

    ''' <summary>
    ''' Records the outgoing project's counts, then reduces it to one line array and an empty mesh
    ''' before another project's data is read into it.
    ''' </summary>
    Shared Sub preparacion_cambio_de_project()
        memoria_de_numero_de_speakers = project.numeroDeSpeakers
        memoria_de_numero_de_mics = project.numeroDeMics
        memoria_de_numero_de_audiencias = project.numeroDePlanos
        ' A file gives only what it holds: the line arrays and the drawing's triangles of the
        ' project before go, as with New. The DirectFM_002 reader reads both anew.
        project.numeroDeLineArrays = 1
        project.lineArray(1).reset()
        project.dibujo.mesh.resetMesh()
    End Sub
    ''' <summary>
    ''' Stores project_ as the shared project. Only empty slots get new rows bound to their item, so
    ''' rows that already exist are not rebound or refreshed here, and they are not added to the
    ''' list views either.
    ''' </summary>
    Public Shared Sub adaptarse_a_project(ByVal project_ As Projecto)
        project = project_
        ' A project with more items than before gets hidden rows for the new ones; the readers
        ' place them with ubica_control_*_por_numero.
        For i = 1 To project.numeroDeSpeakers
            ' Indices that go past the old count meet Nothing slots. This holds unless an earlier,
            ' larger project already filled them.
            If c_speaker(i) Is Nothing Then
                c_speaker(i) = New Control_Speaker
                c_speaker(i).recibe_speaker(project.speaker(i))
            End If
        Next
        For i = 1 To project.numeroDeMics
            If c_mic(i) Is Nothing Then
                c_mic(i) = New Control_Microfono
                c_mic(i).setMic(project.mic(i))
            End If
        Next
        For i = 1 To project.numeroDePlanos
            If c_audiencia(i) Is Nothing Then
                c_audiencia(i) = New ControlAudiencia
                c_audiencia(i).setAudiencia(project.plano(i))
            End If
        Next
        controlSpeakers.adaptarseAProject(project_)
        controlAudiencias.adaptarseAProject(project_)
        controlMics.adaptarseAProject(project_)
        ' The line-array panel and the side view show the project's first line array.
        c_linearray_inicial.setLineArray(project.lineArray(1))
        controlSideView.lineArrayExterno = project.lineArray(1)
        controlSideView.dibujaElMundo()

    End Sub

    ''' <summary>
    ''' Creates, binds and fills one microphone row per mic, overwriting slots 1 to numeroDeMics.
    ''' </summary>
    Public Shared Sub inicializa_controles_mics()
        Dim memoriadeControlesestaceptado As Boolean
        memoriadeControlesestaceptado = Config.controles_deshabilitados

        Config.controles_deshabilitados = True
        For i = 1 To project.numeroDeMics
            c_mic(i) = New Control_Microfono
            c_mic(i).setMic(project.mic(i))
            c_mic(i).actualizar()
        Next

        Config.controles_deshabilitados = memoriadeControlesestaceptado
    End Sub
    ''' <summary>
    ''' Refreshes the existing layer rows without rebinding them. It needs
    ''' inicializa_controles_layers to have built a row for every current layer.
    ''' </summary>
    Public Shared Sub actualiza_controles_layers()
        Dim memoriadeControlesestaceptado As Boolean
        memoriadeControlesestaceptado = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For i = 1 To project.numeroDeLayers
            c_layer(i).actualizar()
        Next
        Config.controles_deshabilitados = memoriadeControlesestaceptado
    End Sub
    ''' <summary>
    ''' After a layer change, this refreshes the layer rows and then the layer shown on every
    ''' speaker and audience row.
    ''' </summary>
    Public Shared Sub actualiza_controles_layers_EN_ELEMENTOS()

        Dim memoriadeControlesestaceptado As Boolean
        memoriadeControlesestaceptado = Config.controles_deshabilitados
        Config.controles_deshabilitados = True


        For i = 1 To project.numeroDeLayers
            c_layer(i).actualizar()
        Next

        For i = 1 To project.numeroDeSpeakers
            c_speaker(i).actualizar_layer()
        Next

        For i = 1 To project.numeroDePlanos
            c_audiencia(i).actualizar_layer()
        Next
        Config.controles_deshabilitados = memoriadeControlesestaceptado
    End Sub
    ''' <summary>
    ''' Rebinds and refreshes every mic row after the mic list has refreshed. The project may have
    ''' replaced its mic objects, so each row is pointed at project.mic(i) again.
    ''' </summary>
    Public Shared Sub actualiza_controles_mics()
        Dim memoriadeControlesestaceptado As Boolean
        memoriadeControlesestaceptado = Config.controles_deshabilitados

        Config.controles_deshabilitados = True
        controlMics.actualizarControles()

        For i = 1 To project.numeroDeMics
            c_mic(i).setMic(project.mic(i))
            c_mic(i).actualizar()
        Next
        Config.controles_deshabilitados = memoriadeControlesestaceptado
    End Sub
    ''' <summary>
    ''' Creates, binds and fills one audience row per plane, overwriting slots 1 to numeroDePlanos.
    ''' </summary>
    Public Shared Sub inicializa_controles_audiencias()
        Dim memoriadeControlesestaceptado As Boolean
        memoriadeControlesestaceptado = Config.controles_deshabilitados

        Config.controles_deshabilitados = True
        For i = 1 To project.numeroDePlanos
            c_audiencia(i) = New ControlAudiencia
            c_audiencia(i).setAudiencia(project.plano(i))
            c_audiencia(i).actualizar()
        Next
        Config.controles_deshabilitados = memoriadeControlesestaceptado
    End Sub
    ''' <summary>
    ''' Refreshes the audience list, then rebinds each row to its plane and refreshes it, as
    ''' actualiza_controles_mics does for mics.
    ''' </summary>
    Public Shared Sub actualiza_controles_audiencias()
        Dim memoriadeControlesestaceptado As Boolean
        memoriadeControlesestaceptado = Config.controles_deshabilitados

        Config.controles_deshabilitados = True
        controlAudiencias.actualizarControles()

        For i = 1 To project.numeroDePlanos
            c_audiencia(i).setAudiencia(project.plano(i))
            c_audiencia(i).actualizar()
        Next
        Config.controles_deshabilitados = memoriadeControlesestaceptado
    End Sub
    ''' <summary>
    ''' Builds the row at index numeroDeSpeakers, so the project must already hold the new speaker
    ''' and its raised count. For example, going from 4 to 5 speakers fills c_speaker(5) and adds
    ''' row 5 to the list.
    ''' </summary>
    Public Shared Sub añade_controles_para_speakers(ByVal numero_de_controles_nuevos As Integer)

        c_speaker(project.numeroDeSpeakers) = New Control_Speaker
        c_speaker(project.numeroDeSpeakers).recibe_speaker(project.speaker(project.numeroDeSpeakers))
        c_speaker(project.numeroDeSpeakers).actualizar()
        controlSpeakers.añadeFila(project.numeroDeSpeakers)

    End Sub

    ''' <summary>
    ''' Builds the row at index numeroDeMics, so the new mic must already be counted in the project.
    ''' </summary>
    Public Shared Sub añade_controles_para_mics(ByVal numero_de_controles_nuevos As Integer)

        c_mic(project.numeroDeMics) = New Control_Microfono
        c_mic(project.numeroDeMics).setMic(project.mic(project.numeroDeMics))
        c_mic(project.numeroDeMics).actualizar()
        controlMics.añadeFila(project.numeroDeMics)

    End Sub
    ''' <summary>
    ''' Builds the row at index numeroDePlanos and appends it to the audience list. The project must
    ''' already count the new plane.
    ''' </summary>
    Public Shared Sub añade_controles_para_audiencias(ByVal numero_de_controles_nuevos As Integer)
        c_audiencia(project.numeroDePlanos) = New ControlAudiencia
        c_audiencia(project.numeroDePlanos).setAudiencia(project.plano(project.numeroDePlanos))
        c_audiencia(project.numeroDePlanos).actualizar()
        controlAudiencias.añadeFila(project.numeroDePlanos)
    End Sub

    ''' <summary>
    ''' Only the speaker rows are hidden here.
    ''' </summary>
    Shared Sub esconde_todo()
        esconde_controles_speakers()

    End Sub

    ''' <summary>
    ''' Hides the crossover, model, process, rotation and location panels of each speaker row from 1
    ''' to numeroDeSpeakers.
    ''' </summary>
    Shared Sub esconde_controles_speakers()
        For i = 1 To project.numeroDeSpeakers
            c_speaker(i).panelcrossover.Visible = False
            c_speaker(i).panelmodelo.Visible = False
            c_speaker(i).panelprocess.Visible = False
            c_speaker(i).panelrotacion.Visible = False
            c_speaker(i).panelubicacion.Visible = False
        Next
    End Sub


End Class
