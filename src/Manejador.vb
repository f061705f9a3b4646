''' <summary>
''' Keeps shared registries of the open 2D plan views, OpenGL sound-field views, frequency-response
''' views and SPL bars, and passes redraw and recalculation requests to every registered one.
''' Windows join through the recibe_ methods, which put them in the next slot and give them that
''' slot number as their identification. The destruye_ methods close the gap left by a removed
''' entry. While boolean_dibujador_en_pantalla is True, variacion_en_Mics and variacion_en_sistema
''' return at once. variacion_en_BARRA_spl goes on to call variacion_en_sistema.
''' </summary>
Public Class Manejador
    Public Shared ultimaVentana3dOcupada As SoundField_Open_Gl
    Public Shared numero_MAXIMO_de_soundField2d_plan As Integer = 5
    Public Shared numero_MAXIMO_de_soundField_opengl As Integer = 10
    Public Shared numero_MAXIMO_de_respuesta As Integer = 5
    Public Shared numero_MAXIMO_de_barras_spl As Integer = 5

    ''' <summary>
    ''' Each array's upper bound equals its maximum, so it has slots 0 to maximum. Only slots 1 to
    ''' the matching numero_de_ counter are used; slot 0 stays empty.
    ''' </summary>
    Public Shared soundField2d_plan(numero_MAXIMO_de_soundField2d_plan) As SoundField2d_planview
    Public Shared soundField_opengl(numero_MAXIMO_de_soundField_opengl) As SoundField_Open_Gl
    Public Shared respuesta(numero_MAXIMO_de_respuesta) As Respuesta_de_frecuencia
    Public Shared barra_spl(numero_MAXIMO_de_barras_spl) As BarraSpl

    Public Shared numero_de_soundField2d_plan As Integer = 0
    Public Shared numero_de_soundField_opengl As Integer = 0
    Public Shared numero_de_respuesta As Integer = 0
    Public Shared numero_de_barras_spl As Integer = 0
    Public Shared boolean_dibujador_en_pantalla As Boolean = False
    Public Shared numeroDeUltimaVentana3dOcupada As Integer = 1
    ''' <summary>
    ''' This is the only registrar that checks capacity: once 5 bars are held, any further bar is
    ''' ignored without a message.
    ''' </summary>
    Public Shared Sub recibe_barra_spl(ByVal barra As BarraSpl)
        If numero_de_barras_spl >= numero_MAXIMO_de_barras_spl Then
            Exit Sub
        End If

        ' The counter is raised before the store, so the first bar lands in slot 1 and gets
        ' identification 1.
        numero_de_barras_spl += 1
        barra_spl(numero_de_barras_spl) = New BarraSpl
        ' After this assignment the slot holds the caller's own object, which then receives its
        ' slot number.
        barra_spl(numero_de_barras_spl) = barra
        barra_spl(numero_de_barras_spl).set_numero_de_identificacion(numero_de_barras_spl)


    End Sub

    ''' <summary>
    ''' n is a 1-based slot of soundField_opengl. Both the number and the window in that slot are
    ''' stored.
    ''' </summary>
    Public Shared Sub setUltimaVentana3dOcupada(ByVal n As Integer)
        numeroDeUltimaVentana3dOcupada = n
        ultimaVentana3dOcupada = soundField_opengl(n)
    End Sub

    Public Shared Sub recibe_respuesta_de_frecuencia(ByVal respuesta_ As Respuesta_de_frecuencia)

        numero_de_respuesta += 1
        respuesta(numero_de_respuesta) = New Respuesta_de_frecuencia
        respuesta(numero_de_respuesta) = respuesta_
        respuesta(numero_de_respuesta).set_numero_de_identificacion(numero_de_respuesta)
    End Sub

    Public Shared Sub recibe_soundField_2d_simple_plan(ByVal campo2d As SoundField2d_planview)

        numero_de_soundField2d_plan += 1
        soundField2d_plan(numero_de_soundField2d_plan) = New SoundField2d_planview
        soundField2d_plan(numero_de_soundField2d_plan) = campo2d
        soundField2d_plan(numero_de_soundField2d_plan).set_numero_de_identificacion(numero_de_soundField2d_plan)
    End Sub

    Public Shared Sub recibe_soundField_opengl(ByVal canvas As SoundField_Open_Gl)

        numero_de_soundField_opengl += 1
        soundField_opengl(numero_de_soundField_opengl) = New SoundField_Open_Gl
        soundField_opengl(numero_de_soundField_opengl) = canvas
        soundField_opengl(numero_de_soundField_opengl).set_numero_de_identificacion(numero_de_soundField_opengl)

    End Sub

    ''' <summary>
    ''' Refreshes the controls of five dialogs so that they show the values of the newly loaded
    ''' project.
    ''' </summary>
    Public Shared Sub actualizaVentanasPorCambioDeProyecto()
        Dialogo_atenuacionAire.actualizarControles()
        Dialogo_BarraSPL.actualizarControles()
        Dialogo_globalCrossover.actualizarControles()
        Dialogo_preferencias.actualizarControles()
        Dialogo_Precios.actualizarControles()
    End Sub

    ''' <summary>
    ''' Saves Config.controles_deshabilitados and raises it while each view's auto_paint and its
    ''' Auto checkbox are cleared, then restores the saved value. Code that reads the flag therefore
    ''' sees the controls as disabled while the checkboxes change.
    ''' </summary>
    Public Shared Sub apagaAuto()
        Dim ex1 As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = 1
        Dim ix As Integer
        For ix = 1 To numero_de_soundField_opengl
            soundField_opengl(ix).auto_paint = 0 : soundField_opengl(ix).checkboxAutoDeContainer.Checked = 0
        Next
        For ix = 1 To numero_de_soundField2d_plan
            soundField2d_plan(ix).auto_paint = 0 : soundField2d_plan(ix).checkboxAutoDeContainer.Checked = 0
        Next
        Config.controles_deshabilitados = ex1

    End Sub

    Public Shared Sub variacion_en_BARRA_spl()
        Dim ix As Integer
        For ix = 1 To numero_de_barras_spl
            barra_spl(ix).PintaBarraSpl()
        Next
        variacion_en_sistema()

    End Sub

    ''' <summary>
    ''' There is no boolean_dibujador_en_pantalla check here. The 2D views are drawn with False for
    ''' both arguments. Each OpenGL view has auto_paint cleared for the draw and refresh and then
    ''' put back, so its own setting is kept.
    ''' </summary>
    Public Shared Sub variacion_de_dibujo()
        For a = 1 To numero_de_soundField2d_plan
            soundField2d_plan(a).DIBUJA_EL_MUNDO(False, False)
        Next
        For a = 1 To numero_de_soundField_opengl
            Dim autoPaint As Boolean = soundField_opengl(a).auto_paint
            soundField_opengl(a).auto_paint = 0
            soundField_opengl(a).dibuja_EL_MUNDO()
            soundField_opengl(a).Refresh()
            soundField_opengl(a).auto_paint = autoPaint
        Next

    End Sub

    ''' <summary>
    ''' Only the 2D plan views are redrawn, and each one is passed its own auto_paint.
    ''' </summary>
    Public Shared Sub actualizaPorCambioUnidad()

        For a = 1 To numero_de_soundField2d_plan
            soundField2d_plan(a).DIBUJA_EL_MUNDO(soundField2d_plan(a).auto_paint, False)
        Next

    End Sub

    Public Shared Sub variacion_en_Mics()
        If boolean_dibujador_en_pantalla = True Then
            Exit Sub
        End If

        For a = 1 To numero_de_soundField2d_plan
            soundField2d_plan(a).DIBUJA_EL_MUNDO(soundField2d_plan(a).auto_paint, False)
        Next
        For a = 1 To numero_de_soundField_opengl
            soundField_opengl(a).Refresh()
        Next
        For a = 1 To numero_de_respuesta
            respuesta(a).dibuja_respuesta()
        Next


    End Sub

    Public Shared Sub texturaReemplazada()
        For a = 1 To numero_de_soundField_opengl
            soundField_opengl(a).texturaCargadaLocalmente = 0
        Next

    End Sub

    ''' <summary>
    ''' Only views with auto_paint set recalculate their field, but every view is refreshed. After
    ''' the views come the response graphs, and then the price dialog if it is showing.
    ''' </summary>
    Public Shared Sub variacion_en_sistema()
        Dim ix As Integer
        If boolean_dibujador_en_pantalla Then Exit Sub

        For ix = 1 To numero_de_soundField_opengl
            If soundField_opengl(ix).auto_paint Then
                soundField_opengl(ix).Calcula_campo_sonoro()
            End If
            soundField_opengl(ix).Refresh()
        Next
        For ix = 1 To numero_de_respuesta
            respuesta(ix).dibuja_respuesta()
        Next

        If Dialogo_Precios.Visible Then
            Dialogo_Precios.actualizarControles()
        End If


    End Sub

    ''' <summary>
    ''' Same loop as the first one in variacion_en_sistema, but without the
    ''' boolean_dibujador_en_pantalla check.
    ''' </summary>
    Public Shared Sub variacionEnAudiencias()
        Dim ix As Integer

        For ix = 1 To numero_de_soundField_opengl
            If soundField_opengl(ix).auto_paint Then
                soundField_opengl(ix).Calcula_campo_sonoro()
            End If
            soundField_opengl(ix).Refresh()
        Next

    End Sub

    ''' <summary>
    ''' Removes an entry by shifting later entries down one slot and lowering the count. With count
    ''' 3 and index 2, slot 2 takes slot 3's window and the count becomes 2. The old last slot still
    ''' holds its reference. index is not checked against the count.
    ''' </summary>
    Public Shared Sub destruye_plan2d(ByVal index As Integer)
        Dim i As Integer
        For i = index To numero_de_soundField2d_plan - 1
            soundField2d_plan(i) = soundField2d_plan(i + 1)
        Next
        numero_de_soundField2d_plan -= 1
    End Sub

    Public Shared Sub destruye_opengl(ByVal index As Integer)
        Dim i As Integer
        For i = index To numero_de_soundField_opengl - 1
            soundField_opengl(i) = soundField_opengl(i + 1)
        Next
        numero_de_soundField_opengl -= 1
    End Sub

    Public Shared Sub destruye_respuesta(ByVal index As Integer)
        Dim i As Integer
        For i = index To numero_de_respuesta - 1
            respuesta(i) = respuesta(i + 1)
        Next
        numero_de_respuesta -= 1
    End Sub

End Class

''' <summary>
''' Shows a message box with the text "hola".
''' </summary>
Public Class mensaje
    Public Shared Sub hola()
        MsgBox("hola")
    End Sub
End Class
