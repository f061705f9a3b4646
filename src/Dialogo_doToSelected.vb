''' <summary>
''' Applies edits to every project speaker whose isSelected is true: model, layer, on, mute, solo,
''' position steps, per-axis rotation steps, group rotation and group tilt about the selection's
''' centroid, plus copy, paste and select or deselect all. inicializar has to run before any
''' handler, since it stores acceso.project in the project field and fills the model and layer
''' lists. Each handler walks speakers 1 through numeroDeSpeakers and changes only the selected
''' ones. Where geometry changed it calls actualizar_wireframe, then it refreshes through
''' Controles.actualiza_controles_speaker and reports the change. Config.controles_deshabilitados is
''' shared state: while it is true, the list and checkbox handlers and several buttons return
''' without doing anything.
''' </summary>
Public Class Dialogo_doToSelected
    ''' <summary>
    ''' Assigned only in inicializar; every handler reads speakers through it, so inicializar must
    ''' be called before the dialog is used.
    ''' </summary>
    Dim project As Projecto

    ''' <summary>
    ''' Saves the current disable flag and raises it while the lists are rebuilt, so any
    ''' selection-change events raised by Items.Clear or Items.Add exit early instead of editing
    ''' speakers. It then restores the saved value rather than False, so a caller that had already
    ''' disabled controls keeps them disabled.
    ''' </summary>
    Public Sub inicializar()
        Dim estado0 As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        project = acceso.project
        With jModelos
            jModelos.Items.Clear()
            ' Models are numbered from 1, so list row k-1 shows model k. The model handler looks
            ' models up again by the displayed name, not by row.
            For i = 1 To Models.numero_de_modelos_speaker
                jModelos.Items.Add(Models.speakerModel(i).getName)
            Next
        End With
        jLayers.Items.Clear()
        ' Layers are also numbered from 1, so list row 0 holds layer 1;
        ' jLayers_SelectedIndexChanged relies on this when it adds 1 back.
        For i = 1 To acceso.project.numeroDeLayers
            jLayers.Items.Add(acceso.project.layer(i).getNombre)
        Next
        Config.controles_deshabilitados = estado0
    End Sub

    ''' <summary>
    ''' Takes the chosen model's name from the combo text and assigns Models.getModelByName of that
    ''' name to each selected speaker. It then rebuilds that speaker's wireframe.
    ''' </summary>
    Private Sub jModelos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jModelos.SelectedIndexChanged
        If Config.controles_deshabilitados Then Exit Sub
        Dim stringModelo As String = jModelos.Text
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).setModelo(Models.getModelByName(stringModelo))
                project.speaker(i).actualizar_wireframe()
            End If
        Next
        variacionEnSistema()
        Controles.actualiza_controles_speaker()
    End Sub

    ''' <summary>
    ''' Builds a new punto3d from the step, so the caller's vector is never scaled. Each component
    ''' is multiplied by factor and Config.unidad_de_medida and added to every selected speaker's
    ''' location. Example: Button1 passes x = 1; with jFine checked and unidad_de_medida u, each
    ''' selected speaker moves 0.1·u along x, and 1·u when it is unchecked.
    ''' </summary>
    Public Sub mover(ByVal p_ As punto3d)
        Dim p As New punto3d, factor As Double
        p.x = p_.x
        p.y = p_.y
        p.z = p_.z
        factor = 1
        If jFine.Checked Then factor = 0.1
        p.x = p.x * factor * Config.unidad_de_medida
        p.y = p.y * factor * Config.unidad_de_medida
        p.z = p.z * factor * Config.unidad_de_medida
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).forma.setUbicacion_X(project.speaker(i).forma.getUbicacionX + p.x)
                project.speaker(i).forma.setUbicacion_Y(project.speaker(i).forma.getUbicacionY + p.y)
                project.speaker(i).forma.setUbicacion_Z(project.speaker(i).forma.getUbicacionZ + p.z)
                project.speaker(i).actualizar_wireframe()
            End If
        Next
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub


    ''' <summary>
    ''' Turns the selected speakers as one group about the vertical line through their mean x and y.
    ''' Each offset from that centre goes through Calculador.rotar_en_z with valor and is added
    ''' back, and valor is also added to the speaker's own z rotation so headings turn with
    ''' positions. Z coordinates are untouched, and rotacionZ here is only a count of selected
    ''' speakers. Example: speakers at (0,0) and (2,0) give centre (1,0) and offsets of -1 and +1.
    ''' </summary>
    Public Sub rotarGrupo(ByVal valor As Double)
        Dim p As New punto3d, po As New punto3d, rotacionZ As Double
        rotacionZ = 0
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                po.x = po.x + project.speaker(i).forma.getUbicacionX
                po.y = po.y + project.speaker(i).forma.getUbicacionY
                rotacionZ += 1
            End If
        Next
        ' With nothing selected the count is zero, so the division, the edits and the refresh
        ' calls are all skipped.
        If rotacionZ > 0 Then
            po.x = po.x / rotacionZ : po.y = po.y / rotacionZ
            For i = 1 To project.numeroDeSpeakers
                If project.speaker(i).isSelected Then
                    p.x = project.speaker(i).forma.getUbicacionX - po.x
                    p.y = project.speaker(i).forma.getUbicacionY - po.y
                    p = Calculador.rotar_en_z(p, valor)
                    project.speaker(i).forma.setUbicacion_X(p.x + po.x)
                    project.speaker(i).forma.setUbicacion_Y(p.y + po.y)
                    project.speaker(i).forma.setRotacion_z(project.speaker(i).forma.getRotacion_z + valor)
                    project.speaker(i).actualizar_wireframe()
                End If
            Next
            Controles.actualiza_controles_speaker()
            variacionEnSistema()
        End If
    End Sub
    ''' <summary>
    ''' Forwards to Manejador.variacion_en_sistema; most handlers call it after they change
    ''' speakers.
    ''' </summary>
    Public Sub variacionEnSistema()
        Manejador.variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Buttons 1 to 6 each build a unit step on one axis (1 and 2 for plus and minus x, 4 and 3 for
    ''' y, 6 and 5 for z) and leave the scaling to mover.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim p As New punto3d
        p.x = 1
        mover(p)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim p As New punto3d
        p.x = -1
        mover(p)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim p As New punto3d
        p.y = 1
        mover(p)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim p As New punto3d
        p.y = -1
        mover(p)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim p As New punto3d
        p.z = 1
        mover(p)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim p As New punto3d
        p.z = -1
        mover(p)
    End Sub

    ''' <summary>
    ''' Copy and paste are both handled by the project itself, but only pegar refreshes the controls
    ''' and reports a change afterwards.
    ''' </summary>
    Public Sub copiar()
        project.copiarMultiplesCajasSeleccionadas()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        copiar()
    End Sub

    Public Sub pegar()
        project.pegarMultiplesCajasCopiadas()
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        pegar()
    End Sub

    ''' <summary>
    ''' Puts Manejador.ultimaVentana3dOcupada into SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO
    ''' and reports the change; no speaker is edited here.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Manejador.ultimaVentana3dOcupada.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO)
        variacionEnSistema()
    End Sub

    ''' <summary>
    ''' Gives every selected speaker the checkbox state, so a selection with mixed on and off states
    ''' ends up uniform.
    ''' </summary>
    Private Sub jOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jOn.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        Dim activo As Boolean = jOn.Checked
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).setOn(activo)
            End If
        Next
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    ''' <summary>
    ''' Flips mute separately for each speaker instead of setting one shared value. With one muted
    ''' and one unmuted speaker selected, a click swaps their states rather than matching them.
    ''' Button10 does the same for solo.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If Config.controles_deshabilitados Then Exit Sub
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).setMute(Not project.speaker(i).getMute)
            End If
        Next
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If Config.controles_deshabilitados Then Exit Sub
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).setSolo(Not project.speaker(i).getSolo)
            End If
        Next
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    ''' <summary>
    ''' Buttons 12 and 16 step each selected speaker's own z rotation by +5 or -5, or by ±1 when
    ''' jFineRotationZ is checked. Unlike rotarGrupo, they leave locations where they are. Buttons
    ''' 13 and 14 do the same to the y rotation, using jFineRotationY for the fine step.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If Config.controles_deshabilitados Then Exit Sub
        Dim valor As Double = 5
        If jFineRotationZ.Checked Then valor = 1
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).forma.setRotacion_z(project.speaker(i).forma.getRotacion_z + valor)
                project.speaker(i).actualizar_wireframe()
            End If
        Next
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If Config.controles_deshabilitados Then Exit Sub
        Dim valor As Double = -5
        If jFineRotationZ.Checked Then valor = -1
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).forma.setRotacion_z(project.speaker(i).forma.getRotacion_z + valor)
                project.speaker(i).actualizar_wireframe()
            End If
        Next
        Controles.actualiza_controles_speaker()
        variacionEnSistema()

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If Config.controles_deshabilitados Then Exit Sub
        Dim valor As Double = 5
        If jFineRotationY.Checked Then valor = 1
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).forma.setRotacion_y(project.speaker(i).forma.getRotacion_y + valor)
                project.speaker(i).actualizar_wireframe()
            End If
        Next
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If Config.controles_deshabilitados Then Exit Sub
        Dim valor As Double = -5
        If jFineRotationY.Checked Then valor = -1
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).forma.setRotacion_y(project.speaker(i).forma.getRotacion_y + valor)
                project.speaker(i).actualizar_wireframe()
            End If
        Next
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    Private Sub jLayers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jLayers.SelectedIndexChanged
        If Config.controles_deshabilitados Then Exit Sub
        ' SelectedIndex counts from 0 and layers from 1, so row 0 assigns layer 1. With no row
        ' selected, SelectedIndex is -1 and the value passed on is 0.
        Dim seleccionado As Integer = jLayers.SelectedIndex + 1
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then project.speaker(i).setLayer(seleccionado)
        Next
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    Private Sub Panel6_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

    ''' <summary>
    ''' Button17 selects every speaker and Button15 deselects every speaker, each followed by a
    ''' refresh. Neither one checks the disable flag.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        project.selectAllSpeakers(True)
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        project.selectAllSpeakers(False)
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub

    ''' <summary>
    ''' Group rotation steps: Button18 turns by -5 and Button19 by +5, or by ±1 when
    ''' jCheckFineGroupRotation is checked. Button20 and Button21 choose the tilt step the same way
    ''' from jCheckFineGroupInclination.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim valor As Double = -5
        If jCheckFineGroupRotation.Checked Then valor = -1
        rotarGrupo(valor)
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim valor As Double = 5
        If jCheckFineGroupRotation.Checked Then valor = 1
        rotarGrupo(valor)
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim valor As Double = 5
        If jCheckFineGroupInclination.Checked Then valor = 1
        inclinarGrupo(valor)
    End Sub

    ''' <summary>
    ''' Tilts the selected speakers together about their centroid, using the average z rotation of
    ''' the selection as the heading of the tilt axis. For each speaker it tilts the orientation
    ''' vectors pEscuadraX and pEscuadraY and recovers z, y and x rotation angles from the tilted
    ''' vectors. It then moves the speaker's location by the same tilt about the centroid. Nothing
    ''' changes if no speaker is selected or if any selected speaker lies farther than rangoMaximo
    ''' from the centroid.
    ''' </summary>
    Private Sub inclinarGrupo(ByVal valor As Double)
        Dim puntoCentro As New punto3d, conteo As Double = 0
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                puntoCentro.x += project.speaker(i).forma.getUbicacionX
                puntoCentro.y += project.speaker(i).forma.getUbicacionY
                puntoCentro.z += project.speaker(i).forma.getUbicacionZ
                conteo += 1
            End If
        Next
        If conteo <> 0 Then
            puntoCentro.x /= conteo
            puntoCentro.y /= conteo
            puntoCentro.z /= conteo
        Else
            Exit Sub
        End If
        ' ************ se comprueba que todos los speakers estan mas o menos cerca del punto medio, sino deja de ejecutarse
        Dim rangoMaximo As Double = 3
        Dim confirmado As Boolean = True
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                If Calculador.distancia_3d(puntoCentro, project.speaker(i).forma.getUbicacion) > rangoMaximo Then confirmado = False
            End If
        Next
        If Not confirmado Then
            Exit Sub
        End If
        ' se capta la rotacion zeta for avarage
        Dim rotacionZ As Double, contador As Double = 0
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                contador += 1
                rotacionZ += project.speaker(i).forma.getRotacion_z
            End If
        Next
        ' contador cannot be zero here, because the earlier exit already caught an empty
        ' selection. Example: z rotations of 10 and 30 average to 20, and that heading is used for
        ' every speaker.
        rotacionZ /= contador
        ' se copia el grupo de speakers y se rota
        Dim groupCopia As New Speakers(10)
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                groupCopia.forma.pEscuadraX.setPoint3d(project.speaker(i).forma.pEscuadraX)
                groupCopia.forma.pEscuadraY.setPoint3d(project.speaker(i).forma.pEscuadraY)
                groupCopia.forma.pEscuadraZ.setPoint3d(project.speaker(i).forma.pEscuadraZ)
                'un Point 0:0:0 para hacer los calculos con inclinacion de 0
                groupCopia.forma.pEscuadraX.x = project.speaker(i).forma.pEscuadraX.x - project.speaker(i).forma.ubicacion.x
                groupCopia.forma.pEscuadraX.y = project.speaker(i).forma.pEscuadraX.y - project.speaker(i).forma.ubicacion.y
                groupCopia.forma.pEscuadraX.z = project.speaker(i).forma.pEscuadraX.z - project.speaker(i).forma.ubicacion.z
                groupCopia.forma.pEscuadraY.x = project.speaker(i).forma.pEscuadraY.x - project.speaker(i).forma.ubicacion.x
                groupCopia.forma.pEscuadraY.y = project.speaker(i).forma.pEscuadraY.y - project.speaker(i).forma.ubicacion.y
                groupCopia.forma.pEscuadraY.z = project.speaker(i).forma.pEscuadraY.z - project.speaker(i).forma.ubicacion.z
                'se rota (valor) en sus propios ejes de rotacion
                groupCopia.forma.pEscuadraX = Calculador.rotar_en_z(groupCopia.forma.pEscuadraX, -rotacionZ)
                groupCopia.forma.pEscuadraY = Calculador.rotar_en_z(groupCopia.forma.pEscuadraY, -rotacionZ)
                groupCopia.forma.pEscuadraX = Calculador.rotar_en_y(groupCopia.forma.pEscuadraX, valor)
                groupCopia.forma.pEscuadraY = Calculador.rotar_en_y(groupCopia.forma.pEscuadraY, valor)
                groupCopia.forma.pEscuadraX = Calculador.rotar_en_z(groupCopia.forma.pEscuadraX, rotacionZ)
                groupCopia.forma.pEscuadraY = Calculador.rotar_en_z(groupCopia.forma.pEscuadraY, rotacionZ)
                'Se calcula el angulo de inclinacion sobre su origen de coordenadas sin alterar
                Dim i_x, i_y As Double
                ' The heading is read from the horizontal direction of the tilted X vector through
                ' Atan2(y, x), then passed through Calculador.sexagesimal in the same way as every
                ' angle below before it is stored.
                i_x = groupCopia.forma.pEscuadraX.x
                i_y = groupCopia.forma.pEscuadraX.y
                Dim resultado As Double = Calculador.sexagesimal(Math.Atan2(i_y, i_x))
                Dim rotacionZSpeaker As Double = resultado
                'se rota la copia para ver si esta cuadrado el spin
                Dim rotaZu As New punto3d, rotaZv As New punto3d
                rotaZu.setPoint3d(groupCopia.forma.pEscuadraX)
                rotaZv.setPoint3d(groupCopia.forma.pEscuadraY)
                ' Undoing that heading, and then the inclination found from Atan2(z, x), brings
                ' the X vector back to its reference direction. What remains of the Y vector in
                ' the y-z plane is read as the spin, and its sign is flipped before it is stored
                ' as the x rotation.
                rotaZu = Calculador.rotar_en_z(rotaZu, -resultado)
                rotaZv = Calculador.rotar_en_z(rotaZv, -resultado)
                ' se calcula la inclinacion de cada speaker
                resultado = Calculador.sexagesimal(Math.Atan2(rotaZu.z, rotaZu.x))
                Dim rotacionYSpeaker As Double = resultado
                rotaZu = Calculador.rotar_en_y(rotaZu, -resultado)
                rotaZv = Calculador.rotar_en_y(rotaZv, -resultado)
                ' ahora se encuentra el spin 
                resultado = -(Calculador.sexagesimal(Math.Atan2(rotaZv.z, rotaZv.y)))
                Dim rotacionXSpeaker As Double = resultado
                ' se le asigna la rotacion zeta con el angulo original y luego se le calcula la posicion final
                project.speaker(i).forma.setRotacion_x(rotacionXSpeaker)
                project.speaker(i).forma.setRotacion_y(rotacionYSpeaker)
                project.speaker(i).forma.setRotacion_z(rotacionZSpeaker)

                ' The location gets the same centroid-relative treatment as the vectors: shift it
                ' to the centroid, undo the heading, tilt by valor, restore the heading and shift
                ' back. The fields are edited directly, and actualizar_wireframe then redraws the
                ' speaker from the new values.
                project.speaker(i).forma.ubicacion.x -= puntoCentro.x
                project.speaker(i).forma.ubicacion.y -= puntoCentro.y
                project.speaker(i).forma.ubicacion.z -= puntoCentro.z
                project.speaker(i).forma.ubicacion = Calculador.rotar_en_z(project.speaker(i).forma.ubicacion, -rotacionZ)
                project.speaker(i).forma.ubicacion = Calculador.rotar_en_y(project.speaker(i).forma.ubicacion, valor)
                project.speaker(i).forma.ubicacion = Calculador.rotar_en_z(project.speaker(i).forma.ubicacion, rotacionZ)
                project.speaker(i).forma.ubicacion.x += puntoCentro.x
                project.speaker(i).forma.ubicacion.y += puntoCentro.y
                project.speaker(i).forma.ubicacion.z += puntoCentro.z
                project.speaker(i).actualizar_wireframe()
            End If
        Next
        Controles.actualiza_controles_speaker()
        Manejador.variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Decomposes speaker 1's pEscuadraX and pEscuadraY with the same Atan2 steps as inclinarGrupo.
    ''' It shows the Consola form and writes the stored and the calculated z rotation, inclination
    ''' and spin side by side in Consola.TextBox1. It reads speaker 1 whether or not it is selected,
    ''' and it changes no speaker.
    ''' </summary>
    Private Sub inclinarGrupoFUNCIONA(ByVal valor As Double)
        Dim groupCopia As Speakers = project.speaker(1)
        Consola.Visible = True
        Dim resultado As String = "px es " & groupCopia.forma.pEscuadraX.x & "   y py es " & groupCopia.forma.pEscuadraX.y & vbNewLine
        Dim pox As Double = groupCopia.forma.pEscuadraX.x
        Dim poy As Double = groupCopia.forma.pEscuadraX.y
        resultado += "rotacionZ de la caja ES : " & groupCopia.forma.getRotacion_z & vbNewLine
        Dim result1 As Double = Calculador.sexagesimal(Math.Atan2(poy, pox))
        resultado += "rotacionZ de la caja calculada : " & result1 & vbNewLine
        Dim rotaZu As New punto3d, rotaZv As New punto3d
        rotaZu.setPoint3d(groupCopia.forma.pEscuadraX)
        rotaZv.setPoint3d(groupCopia.forma.pEscuadraY)

        rotaZu = Calculador.rotar_en_z(rotaZu, -result1)
        rotaZv = Calculador.rotar_en_z(rotaZv, -result1)

        result1 = Calculador.sexagesimal(Math.Atan2(rotaZu.z, rotaZu.x))
        resultado += vbNewLine
        resultado += "inclinacion real: " & groupCopia.forma.getRotacion_y & vbNewLine
        resultado += "inclinacion calc: " & result1 & vbNewLine

        rotaZu = Calculador.rotar_en_y(rotaZu, -result1)
        rotaZv = Calculador.rotar_en_y(rotaZv, -result1)

        result1 = -(Calculador.sexagesimal(Math.Atan2(rotaZv.z, rotaZv.y)))
        resultado += "spin real: " & groupCopia.forma.getRotacion_x & vbNewLine & "spin calc: " & result1 & vbNewLine
        Consola.TextBox1.Text = resultado
    End Sub

    ''' <summary>
    ''' Moves only the locations of the selected speakers, using the same centroid, heading and tilt
    ''' steps and the same empty-selection and rangoMaximo checks as inclinarGrupo, then calls
    ''' actualizar_puntos. After that it sets each location to 0,0,0 and subtracts the average
    ''' heading from the z rotation. It reports the change without calling
    ''' Controles.actualiza_controles_speaker.
    ''' </summary>
    Private Sub inclinarGrupo2(ByVal valor As Double)
        Dim puntoCentro As New punto3d, conteo As Double = 0
        '                           ************ ES EL CENTRO PUNTO CENTRO
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                puntoCentro.x += project.speaker(i).forma.getUbicacionX
                puntoCentro.y += project.speaker(i).forma.getUbicacionY
                puntoCentro.z += project.speaker(i).forma.getUbicacionZ
                conteo += 1
            End If
        Next
        If conteo <> 0 Then
            puntoCentro.x /= conteo
            puntoCentro.y /= conteo
            puntoCentro.z /= conteo
        Else
            Exit Sub
        End If
        ' ************ se comprueba que todos los speakers estan mas o menos cerca del punto medio, sino deja de ejecutarse
        Dim rangoMaximo As Double = 3
        Dim confirmado As Boolean = True
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                If Calculador.distancia_3d(puntoCentro, project.speaker(i).forma.getUbicacion) > rangoMaximo Then confirmado = False
            End If
        Next
        If Not confirmado Then
            Exit Sub
        End If
        ' se capta la rotacion zeta for avarage
        Dim rotacionZ As Double, contador As Double = 0
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                contador += 1
                rotacionZ += project.speaker(i).forma.getRotacion_z
            End If
        Next
        rotacionZ /= contador
        ' se copia el grupo de speakers y se rota hacia el punto cero del sistema
        Dim groupCopia As New punto3d
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                groupCopia.setPoint3d(project.speaker(i).forma.getUbicacion)
                groupCopia.x -= puntoCentro.x
                groupCopia.y -= puntoCentro.y
                groupCopia.z -= puntoCentro.z
                groupCopia = Calculador.rotar_en_z(groupCopia, -rotacionZ)
                groupCopia = Calculador.rotar_en_y(groupCopia, valor)
                groupCopia = Calculador.rotar_en_z(groupCopia, rotacionZ)
                groupCopia.x += puntoCentro.x
                groupCopia.y += puntoCentro.y
                groupCopia.z += puntoCentro.z
                project.speaker(i).forma.ubicacion.x = groupCopia.x
                project.speaker(i).forma.ubicacion.y = groupCopia.y
                project.speaker(i).forma.ubicacion.z = groupCopia.z
                project.speaker(i).forma.actualizar_puntos()
                groupCopia.setPoint3d(project.speaker(i).forma.getUbicacion)
                project.speaker(i).forma.setUbicacion(0, 0, 0)
                project.speaker(i).forma.setRotacion_z(project.speaker(i).forma.getRotacion_z - rotacionZ)

            End If
        Next
        Manejador.variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Finds the selected speaker with the greatest z; because altoMaximo starts at -1000, only
    ''' speakers above that height can be chosen. It then shifts every selected speaker by that
    ''' speaker's location, calls actualizar_puntos, and refreshes only when a speaker was found.
    ''' </summary>
    Private Sub inclinarGrupoOLD(ByVal valor As Double)
        Dim speakerTope As Integer = 0, altoMaximo As Double = -1000
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                If project.speaker(i).forma.getUbicacionZ > altoMaximo Then
                    speakerTope = i
                    altoMaximo = project.speaker(i).forma.getUbicacionZ
                End If
            End If
        Next
        Dim puntoPivot As New punto3d
        If speakerTope > 0 Then
            Dim j As Integer = speakerTope
            puntoPivot = project.speaker(j).forma.getUbicacion
            For i = 1 To project.numeroDeSpeakers
                If project.speaker(i).isSelected Then
                    project.speaker(i).forma.setUbicacion_X(project.speaker(i).forma.getUbicacionX - puntoPivot.x)
                    project.speaker(i).forma.setUbicacion_Y(project.speaker(i).forma.getUbicacionY - puntoPivot.y)
                    project.speaker(i).forma.setUbicacion_Z(project.speaker(i).forma.getUbicacionZ - puntoPivot.z)
                    project.speaker(i).forma.actualizar_puntos()
                End If
            Next
            Controles.actualiza_controles_speaker()
            variacionEnSistema()
        End If
    End Sub


    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim valor As Double = -5
        If jCheckFineGroupInclination.Checked Then valor = -1
        inclinarGrupo(valor)
    End Sub

    ''' <summary>
    ''' Closing the dialog clears the selection of every speaker, then refreshes the controls and
    ''' reports the change.
    ''' </summary>
    Private Sub Dialogo_doToSelected_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        project.selectAllSpeakers(False)
        Controles.actualiza_controles_speaker()
        variacionEnSistema()
    End Sub


    Private Sub Dialogo_doToSelected_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
