''' <summary>
''' A dialog that nudges one speaker of the project in small steps along the speaker's own axes. The
''' speaker number lives in the shared datosModoAjustePosicionSpeaker.nDeSpeakerActual, which the
''' numeric control writes and every move handler reads. Each direction button builds a one-axis
''' offset scaled by incremento, Config.unidad_de_medida and a factor of 0.1 when fine is checked,
''' then passes it to mueveElSpeaker. That method rotates the offset into the speaker's orientation
''' and shifts its location. Closing the dialog puts the last used 3D window back into normal mode.
''' </summary>
Public Class Dialogo_modo_ajuste_ubicacion_speaker

    ''' <summary>
    ''' Multiplied into every offset and only assigned here, so each click moves one unit, or a
    ''' tenth of one with fine checked.
    ''' </summary>
    Dim incremento As Double = 1

    ''' <summary>
    ''' Setting Value can raise the ValueChanged handler below, which does nothing while
    ''' Config.controles_deshabilitados is True.
    ''' </summary>
    Sub actualizarControles()
        nDeSpeaker_NumericUpDown4.Value = datosModoAjustePosicionSpeaker.nDeSpeakerActual

    End Sub


    Private Sub Dialogo_modo_ajuste_ubicacion_speaker_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub NumericUpDown4_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nDeSpeaker_NumericUpDown4.ValueChanged

        ' Skips the handler while controls are being filled programmatically.
        If Config.controles_deshabilitados = True Then Return
        Dim ns As Integer = nDeSpeaker_NumericUpDown4.Value


        ' Clamps to 1..project.numeroDeSpeakers. For example, 9 with 8 speakers becomes 8. A
        ' speaker that is off only triggers a warning, and its number is still stored below.
        If ns < 1 Then
            nDeSpeaker_NumericUpDown4.Value = 1
            ns = 1
        ElseIf ns > project.numeroDeSpeakers Then
            nDeSpeaker_NumericUpDown4.Value = project.numeroDeSpeakers
            ns = project.numeroDeSpeakers
        ElseIf project.speaker(ns).isOFF Then
            MsgBox("That speaker is turned off")
        End If


        datosModoAjustePosicionSpeaker.nDeSpeakerActual = ns


        variacion_en_sistema()
    End Sub

    Private Sub x_NumericUpDown1_ValueChanged(sender As System.Object, e As System.EventArgs)


    End Sub


    ''' <summary>
    ''' Every move handler checks this first and, when the speaker is off, shows a message and moves
    ''' nothing.
    ''' </summary>
    Private Function revisaSiSpeakerEstaApagado()
        Return project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).isOFF
    End Function

    Private Sub forward_Click(sender As System.Object, e As System.EventArgs) Handles forward.Click

        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Return
        End If


        Dim p As New punto3d
        Dim r As Double = 1

        ' Worked example: if Config.unidad_de_medida were 100, a fine step would be 1 * 100 * 0.1
        ' = 10 along x.
        If fine.Checked Then r = 0.1

        p.x = incremento * Config.unidad_de_medida * r

        mueveElSpeaker(p)

    End Sub

    ''' <summary>
    ''' p is in the speaker's local axes. Rotating by x, then y, then z turns it into a world
    ''' offset, so "forward" follows the speaker's facing. The order matters because rotations don't
    ''' commute.
    ''' </summary>
    Private Sub mueveElSpeaker(p As punto3d)

        With project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma

            p = rotar_en_x(p, .getRotacion_x)
            p = rotar_en_y(p, .getRotacion_y)
            p = rotar_en_z(p, .getRotacion_z)

            .setUbicacion_X(.getUbicacionX + p.x)
            .setUbicacion_Y(.getUbicacionY + p.y)
            .setUbicacion_Z(.getUbicacionZ + p.z)

            ' Recomputes the shape's points from the new location before the system is notified
            ' and the controls are refreshed.
            .actualizar_puntos()
        End With


        variacion_en_sistema()
        actualiza_controles_speaker()
    End Sub

    Private Sub backwards_Click(sender As System.Object, e As System.EventArgs) Handles backwards.Click

        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Return
        End If

        Dim p As New punto3d
        Dim r As Double = 1

        If fine.Checked Then r = 0.1
        ' Axis signs across the buttons: forward is +x, left is +y, right is -y, up is +z and down
        ' is -z.
        p.x = -incremento * Config.unidad_de_medida * r

        mueveElSpeaker(p)

    End Sub

    Private Sub right_Button2_Click(sender As System.Object, e As System.EventArgs) Handles right_Button2.Click

        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Return
        End If

        Dim p As New punto3d
        Dim r As Double = 1

        If fine.Checked Then r = 0.1

        p.y = -incremento * Config.unidad_de_medida * r

        mueveElSpeaker(p)

    End Sub

    Private Sub leftButton1_Click(sender As System.Object, e As System.EventArgs) Handles leftButton1.Click

        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Return
        End If

        Dim p As New punto3d
        Dim r As Double = 1

        If fine.Checked Then r = 0.1

        p.y = incremento * Config.unidad_de_medida * r

        mueveElSpeaker(p)

    End Sub

    Private Sub UpButton4_Click(sender As System.Object, e As System.EventArgs) Handles UpButton4.Click
        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Return
        End If

        Dim p As New punto3d
        Dim r As Double = 1

        If fine.Checked Then r = 0.1
        p.z = incremento * Config.unidad_de_medida * r
        mueveElSpeaker(p)
    End Sub

    Private Sub DownButton3_Click(sender As System.Object, e As System.EventArgs) Handles DownButton3.Click
        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Return
        End If

        Dim p As New punto3d
        Dim r As Double = 1

        If fine.Checked Then r = 0.1
        p.z = -incremento * Config.unidad_de_medida * r
        mueveElSpeaker(p)

    End Sub

    ''' <summary>
    ''' Returns the 3D view to normal mode and redraws it when the dialog closes.
    ''' </summary>
    Private Sub Dialogo_modo_ajuste_ubicacion_speaker_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ultimaVentana3dOcupada.andate_A_MODO_NORMAL()
        ultimaVentana3dOcupada.Refresh()

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Reads the control directly rather than the shared field, and moves the view behind the
        ' speaker only when that speaker is on.
        Dim n As Integer = nDeSpeaker_NumericUpDown4.Value
        If project.speaker(n).isOn Then
            ultimaVentana3dOcupada.irHaciaAtrasDelParlanteParaAjusteFino(nDeSpeaker_NumericUpDown4.Value)
        Else
            MsgBox("That speaker is turned off")
        End If
    End Sub
End Class
