''' <summary>
''' Holds a whole sound-system project in fixed-size 1-based arrays of speakers, mics, audience
''' surfaces, layers and line arrays, each paired with a live count of how many leading slots are in
''' use. The constructor fills the slots up to the default counts, and almost every method loops
''' from 1 to those counts, so each count must never exceed the populated slots or the array bounds.
''' The authorization methods combine on, mute, solo and layer state into each element's autorizado
''' flag, which the price, weight and SPL routines then read. Copy, paste, swap, delete and reset
''' work by pushing values through setters into existing objects rather than by replacing them.
''' </summary>
<Serializable()>
Public Class Projecto

    ''' <summary>
    ''' Hard caps that size the arrays below; a VB array declared with N has indices 0..N, and slot
    ''' 0 stays unused because every loop starts at 1.
    ''' </summary>
    Public verdadero_maximo_de_speakers As Integer = 200
    Public verdadero_maximo_de_mics As Integer = 50
    Public verdadero_maximo_de_audiencias As Integer = 200
    Public verdadero_maximo_de_layers As Integer = 50

    ''' <summary>
    ''' Starting counts used by the constructor, resetLayers and projectRESET; each must stay at or
    ''' below the matching cap.
    ''' </summary>
    Public numero_por_defecto_de_speakers As Integer = 100
    Public numero_por_defecto_de_mics As Integer = 10
    Public numero_por_defecto_de_audiencias As Integer = 20
    Public numero_por_defecto_de_layers As Integer = 20


    ''' <summary>
    ''' Field initializers run in declaration order, so these copy the defaults declared above;
    ''' moving them above those fields would leave them at 0.
    ''' </summary>
    Public numeroDeSpeakers As Integer = numero_por_defecto_de_speakers
    Public numeroDeMics As Integer = numero_por_defecto_de_mics
    Public numeroDePlanos As Integer = numero_por_defecto_de_audiencias
    Public numeroDeLayers As Integer = numero_por_defecto_de_layers

    ''' <summary>
    ''' Sized by the cap, not the live count, so there are 201 slots for 200 surfaces; only slots
    ''' 1..numeroDePlanos are guaranteed to hold objects.
    ''' </summary>
    Public plano(verdadero_maximo_de_audiencias) As Superficie_de_audiencia

    Public speaker(verdadero_maximo_de_speakers) As Speakers
    Public mic(verdadero_maximo_de_mics) As Microfono
    Public layer(verdadero_maximo_de_layers) As Layer_

    ''' <summary>
    ''' Number of valid entries in idDeSpeakerCopiado; it is set by
    ''' copiarMultiplesCajasSeleccionadas, read by pegarMultiplesCajasCopiadas and zeroed by
    ''' projectRESET.
    ''' </summary>
    Public numeroDeSpeakersCopiados As Integer = 0
    ''' <summary>
    ''' Holds the ids of copied speakers from slot 1 upwards.
    ''' </summary>
    Public idDeSpeakerCopiado(verdadero_maximo_de_speakers) As Integer

    Public datos As datosProyecto
    ''' <summary>
    ''' Used only when the lineArray field is initialized, so changing it later does not resize the
    ''' array.
    ''' </summary>
    Public numeroMaximoDeLineArrays As Integer = 20
    Public numeroDeLineArrays As Integer = 0
    Public lineArray(numeroMaximoDeLineArrays) As Line_array
    Public textura As WireframeParaTextura
    Private global_crossover As Cross_over
    Public dibujo As Dibujo_de_direct
    ''' <summary>
    ''' Derived flag, rebuilt by revisionDeSolos from speaker and surface solo states.
    ''' </summary>
    Public soloActivado As Boolean = False
    ''' <summary>
    ''' Written by instalaUnSpeakerEnPunto so callers can learn which slot it filled.
    ''' </summary>
    Public idDeUltimoSpeakerInstaladoAlVuelo As Integer = 0

    ''' <summary>
    ''' Shared across all instances; these hold the source slot indices that
    ''' copyPasteSpeakerMultiple and copyPasteAudienciaMultiple copy from.
    ''' </summary>
    Public Shared copiedSpeaker As Integer = 0
    Public Shared copiedAudience As Integer = 0


    Public Sub New()

        ' Global crossover defaults to 100 Hz Linkwitz-Riley at 24 dB/oct; projectRESET rebuilds
        ' exactly the same object.
        global_crossover = New Cross_over(100, Cross_over.TYPE_LINKWITZ_RILEY, Cross_over.SLOPE_24dB_OCT)
        datos = New datosProyecto
        textura = New WireframeParaTextura


        ' The shared back-reference is set before any speaker is built, so speaker code that reads
        ' Speakers.project during or after construction sees this project.
        Speakers.project = Me

        ' Only the default number of slots is filled; higher slots stay Nothing until
        ' añadeUnSpeaker or setNumero_maximo_de_speaker creates them.
        For n As Integer = 1 To numeroDeSpeakers
            speaker(n) = New Speakers(n)
        Next
        For n As Integer = 1 To numeroDeMics
            mic(n) = New Microfono
            ' Every new mic starts with its image at x = 10.
            mic(n).image.setUbicacion_X(10)
        Next
        For n As Integer = 1 To numeroDePlanos
            plano(n) = New Superficie_de_audiencia
            plano(n).setNumeroDeId(n)
            plano(n).actualizar_puntos()
            ' The first ten surfaces take the mic colour palette by index, so surface 3 gets
            ' coloresDeMics(3); the rest share one default colour, and projectRESET repeats this
            ' rule.
            If n <= 10 Then
                plano(n).setColor(Colores.coloresDeMics(n))
            Else
                plano(n).setColor(Colores.audienciasColorPorDefecto)
            End If
            plano(n).project = Me
        Next
        ' Layers must exist before resetLayers runs, because it turns each one on and names it.
        For n As Integer = 1 To numeroDeLayers
            layer(n) = New Layer_
        Next
        resetLayers()
        dibujo = New Dibujo_de_direct



        ' At least one line array is always created so lineArray(1) exists for projectRESET, which
        ' calls lineArray(1).reset; it starts switched off.
        crearNuevoLineArray()
        lineArray(1).setOn(False)

    End Sub
    ''' <summary>
    ''' Appends the boxes and subs of every active line array after the ordinary speakers so that
    ''' loops over 1..numeroDeSpeakers, such as authorization and SPL, include them. Example: 100
    ''' speakers plus one active array of 8 boxes and 2 subs fill slots 101 to 110 and raise the
    ''' count to 110. It must be undone by quitarCajasLineArray_paraCalculos with the same arrays,
    ''' on states and box counts, and the total has to stay within verdadero_maximo_de_speakers.
    ''' </summary>
    Public Sub añadirCajasLineArray_paraCalculos()
        For nl As Integer = 1 To numeroDeLineArrays
            If lineArray(nl).isOn() Then
                For nc As Integer = 1 To lineArray(nl).numeroDeCajas
                    numeroDeSpeakers += 1
                    speaker(numeroDeSpeakers) = New Speakers(numeroDeSpeakers)
                    ' The slot ends up referring to the line array's own box object, so any change
                    ' made through speaker(n) acts on that box.
                    speaker(numeroDeSpeakers) = lineArray(nl).caja(nc)
                Next
                For ns As Integer = 1 To lineArray(nl).numeroDeSubs
                    numeroDeSpeakers += 1
                    speaker(numeroDeSpeakers) = New Speakers(numeroDeSpeakers)
                    speaker(numeroDeSpeakers) = lineArray(nl).subbajo(ns)
                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Lowers the count by the same total that añadirCajasLineArray_paraCalculos added; the
    ''' appended slots keep their references but fall outside the loops.
    ''' </summary>
    Public Sub quitarCajasLineArray_paraCalculos()
        For nl As Integer = 1 To numeroDeLineArrays
            If lineArray(nl).isOn() Then
                For nc As Integer = 1 To lineArray(nl).numeroDeCajas
                    numeroDeSpeakers -= 1
                Next
                For ns As Integer = 1 To lineArray(nl).numeroDeSubs
                    numeroDeSpeakers -= 1
                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' The new array goes to the next index, is named after it (the third becomes "Line Array 3")
    ''' and gets the first speaker model; the index must stay within numeroMaximoDeLineArrays.
    ''' </summary>
    Public Sub crearNuevoLineArray()
        numeroDeLineArrays += 1
        Dim num As Integer = numeroDeLineArrays
        lineArray(num) = New Line_array
        lineArray(num).nombre = "Line Array " & CStr(num)
        lineArray(num).recibeModeloCajas(Models.speakerModel(1))
    End Sub
    ''' <summary>
    ''' Removes line array n; the later ones move down one place.
    ''' </summary>
    Public Sub borrarLineArray(n As Integer)
        ' Example: with 3 arrays, deleting 1 moves array 2 into slot 1 and array 3 into slot 2,
        ' clears slot 3 and leaves a count of 2; the moved arrays keep their old names.
        For i As Integer = n To numeroDeLineArrays - 1
            lineArray(i) = lineArray(i + 1)
        Next
        lineArray(numeroDeLineArrays) = Nothing
        numeroDeLineArrays -= 1
    End Sub
    ''' <summary>
    ''' Only selected speakers are reset, and solo state is re-derived afterwards so soloActivado
    ''' agrees with whatever the resets left behind.
    ''' </summary>
    Public Sub resetASpeakersSeleccionados()
        For nsp As Integer = 1 To Me.numeroDeSpeakers
            If speaker(nsp).isSelected Then
                speaker(nsp).resetSpeaker()
            End If
        Next
        Me.revisionDeSolos()
    End Sub

    ''' <summary>
    ''' Same pattern as resetASpeakersSeleccionados, applied to selected audience surfaces.
    ''' </summary>
    Public Sub resetAAudienciasSeleccionadas()
        For na As Integer = 1 To Me.numeroDePlanos
            If plano(na).isSelected Then
                plano(na).resetAudiencia()
            End If
        Next
        Me.revisionDeSolos()
    End Sub

    ''' <summary>
    ''' Declared without a type, so it returns Object holding a Double. It refreshes authorization
    ''' first, so speakers that are off, muted, not soloed while some solo exists, or on a hidden
    ''' layer are not priced.
    ''' </summary>
    Public Function getPrecioTotal()
        Dim precioTotal = 0.0
        autorizacionDeCajas()
        For n As Integer = 1 To numeroDeSpeakers
            If speaker(n).autorizado = True Then
                precioTotal += speaker(n).getModel.getPrecio()
            End If
        Next
        Return precioTotal
    End Function
    ''' <summary>
    ''' Same filter as getPrecioTotal, summing each authorized speaker's model weight in kg.
    ''' </summary>
    Public Function getPesoTotal()
        Dim pesoTotal = 0.0
        autorizacionDeCajas()
        For n As Integer = 1 To numeroDeSpeakers
            If speaker(n).autorizado = True Then
                pesoTotal += speaker(n).getModel.getPesoKg()
            End If
        Next
        Return pesoTotal
    End Function
    ''' <summary>
    ''' Copies the source surface's settings into the destination object one field at a time, so the
    ''' destination keeps its own identity and id. The final actualizar_puntos rebuilds its geometry
    ''' from the copied values.
    ''' </summary>
    Public Sub copyPasteAudiencia(numeroOrigen As Integer, numeroDestino As Integer)
        Dim copiedAud As Superficie_de_audiencia = plano(numeroOrigen)
        Dim pasteAud As Superficie_de_audiencia = plano(numeroDestino)
        pasteAud.setOn(copiedAud.isOn)
        pasteAud.setSolo(copiedAud.getSolo)
        pasteAud.setUbicacion_X(copiedAud.ubicacion.x)
        pasteAud.setUbicacion_Y(copiedAud.ubicacion.y)
        pasteAud.setUbicacion_Z(copiedAud.ubicacion.z)
        pasteAud.setNombre(copiedAud.nombre)
        pasteAud.setColorR(copiedAud.colorR)
        pasteAud.setColorG(copiedAud.colorG)
        pasteAud.setColorB(copiedAud.colorB)
        pasteAud.setRotacion(copiedAud.getRotacion)
        pasteAud.setAlfa(copiedAud.getAlfa())
        pasteAud.setL(copiedAud.L)
        pasteAud.setAncho1(copiedAud.ancho1)
        pasteAud.setAncho2(copiedAud.ancho2)
        pasteAud.locked_anchos = copiedAud.locked_anchos
        pasteAud.setLayer(copiedAud.getLayer())
        pasteAud.actualizar_puntos()
    End Sub

    ''' <summary>
    ''' Translates every switched-on element by subtracting (x, y, z), so that point becomes the new
    ''' origin. Example: a speaker at (5, 3, 0) after moveOriginTo(2, 1, 0) sits at (3, 2, 0).
    ''' Elements that are off do not move.
    ''' </summary>
    Public Sub moveOriginTo(x As Double, y As Double, z As Double)
        Dim p1 As New punto3d
        p1.x = x
        p1.y = y
        p1.z = z

        With Me
            For n As Integer = 1 To .numeroDeSpeakers
                If .speaker(n).isOn Then
                    .speaker(n).forma.setUbicacion_X(.speaker(n).forma.getUbicacionX() - p1.x)
                    .speaker(n).forma.setUbicacion_Y(.speaker(n).forma.getUbicacionY() - p1.y)
                    .speaker(n).forma.setUbicacion_Z(.speaker(n).forma.getUbicacionZ() - p1.z)
                    .speaker(n).actualizar_wireframe()
                End If
            Next n

            For n As Integer = 1 To .numeroDeMics
                If .mic(n).isOn Then
                    .mic(n).image.setUbicacion_X(.mic(n).image.ubicacion.x - p1.x)
                    .mic(n).image.setUbicacion_Y(.mic(n).image.ubicacion.y - p1.y)
                    .mic(n).image.setUbicacion_Z(.mic(n).image.ubicacion.z - p1.z)
                    .mic(n).image.actualizar_puntos()
                End If
            Next n

            For n As Integer = 1 To .numeroDePlanos
                If .plano(n).isOn Then
                    .plano(n).setUbicacion_X(.plano(n).ubicacion.x - p1.x)
                    .plano(n).setUbicacion_Y(.plano(n).ubicacion.y - p1.y)
                    .plano(n).setUbicacion_Z(.plano(n).ubicacion.z - p1.z)
                    .plano(n).actualizar_puntos()
                End If
            Next n

            For n As Integer = 1 To .numeroDeLineArrays
                If .lineArray(n).isOn Then
                    .lineArray(n).ubicacion.x -= p1.x
                    .lineArray(n).ubicacion.y -= p1.y
                    .lineArray(n).ubicacion.z -= p1.z
                    .lineArray(n).actualizarPuntos()
                End If
            Next n
            For n As Integer = 1 To .dibujo.numero_de_lineas
                ' Line vertices are rebuilt as stored endpoint minus offset instead of being
                ' decremented, so p1 and p2 stay untouched and a later call replaces this shift
                ' rather than adding to it.
                .dibujo.linea(n).vertice1.x = .dibujo.linea(n).p1.x - p1.x
                .dibujo.linea(n).vertice1.y = .dibujo.linea(n).p1.y - p1.y
                .dibujo.linea(n).vertice1.z = .dibujo.linea(n).p1.z - p1.z
                .dibujo.linea(n).vertice2.x = .dibujo.linea(n).p2.x - p1.x
                .dibujo.linea(n).vertice2.y = .dibujo.linea(n).p2.y - p1.y
                .dibujo.linea(n).vertice2.z = .dibujo.linea(n).p2.z - p1.z
            Next n
            ' Mesh triangle corners, indexed 1 to 3, are decremented in place, so repeated calls
            ' accumulate here.
            For n As Integer = 1 To .dibujo.mesh.numeroDeTriangulos
                For m As Integer = 1 To 3
                    .dibujo.mesh.tr(n).p(m).x -= p1.x
                    .dibujo.mesh.tr(n).p(m).y -= p1.y
                    .dibujo.mesh.tr(n).p(m).z -= p1.z
                Next
            Next

            ' Refreshes the drawing after both lines and mesh have moved.
            dibujo.actualizarPuntos()
            ' The texture is shifted only when one is loaded, and only in x and y.
            If .textura.texturaIsCargada = True Then
                .textura.ubicacion.x = .textura.ubicacion.x - p1.x
                .textura.ubicacion.y = .textura.ubicacion.y - p1.y
                .textura.actualizarPuntos()
            End If
        End With


    End Sub
    Public Sub resetSelectedSpeakers()
        For n As Integer = 1 To numeroDeSpeakers
            speaker(n).setSelected(False)
        Next
    End Sub
    ''' <summary>
    ''' Stores the slot numbers of selected speakers in ascending order from index 1. The count is
    ''' written only when a selected speaker is found, so with nothing selected the previous count
    ''' stays.
    ''' </summary>
    Public Sub copiarMultiplesCajasSeleccionadas()
        Dim cont = 0
        For n As Integer = 1 To numeroDeSpeakers
            If speaker(n).isSelected Then
                cont += 1
                numeroDeSpeakersCopiados = cont
                idDeSpeakerCopiado(cont) = n
            End If
        Next
    End Sub
    Public Sub selectAllSpeakers(b As Boolean)
        For n As Integer = 1 To numeroDeSpeakers
            speaker(n).setSelected(b)
        Next
    End Sub

    ''' <summary>
    ''' Pastes the copied set around a stored floor point. It averages the copied speakers'
    ''' positions into a centroid, then gives each copy a new slot placed at
    ''' datosModoPuntoPiso.pMemoria plus its x/y offset from that centroid, keeping the source z.
    ''' Example: copies at x = 0 and x = 4 give a centroid of 2 and offsets of -2 and +2, so with
    ''' pMemoria.x = 10 they land at 8 and 12. At least one copied speaker is needed because the
    ''' averages divide by the count.
    ''' </summary>
    Public Sub pegarMultiplesCajasCopiadas()
        Dim centroActualDeGravedadDeTodasLasCajasCopiadas As New punto3d
        Dim puntoReferencia As New punto3d
        For n As Integer = 1 To Me.numeroDeSpeakersCopiados
            puntoReferencia.x += speaker(idDeSpeakerCopiado(n)).forma.getUbicacionX()
            puntoReferencia.y += speaker(idDeSpeakerCopiado(n)).forma.getUbicacionY()
            puntoReferencia.z += speaker(idDeSpeakerCopiado(n)).forma.getUbicacionZ()
        Next
        puntoReferencia.x = puntoReferencia.x / numeroDeSpeakersCopiados
        puntoReferencia.y = puntoReferencia.y / numeroDeSpeakersCopiados
        puntoReferencia.z = puntoReferencia.z / numeroDeSpeakersCopiados
        ' Se ha determinado el punto de referencia...
        Dim diferenciaARef As New punto3d
        ' Deselects everything first so that only the pasted speakers end up selected.
        Call resetSelectedSpeakers()



        Dim p As New punto3d
        For n As Integer = 1 To numeroDeSpeakersCopiados
            Dim spk As Integer = idDeSpeakerCopiado(n)
            diferenciaARef.x = Me.speaker(spk).forma.getUbicacionX() - puntoReferencia.x
            diferenciaARef.y = Me.speaker(spk).forma.getUbicacionY() - puntoReferencia.y
            diferenciaARef.z = Me.speaker(spk).forma.getUbicacionZ() - puntoReferencia.z
            ' Se determinan las diferencias de distancia para cada speaker....
            instalaUnSpeakerEnPunto(centroActualDeGravedadDeTodasLasCajasCopiadas, 0)
            Dim nuevoSpk As Integer = Me.idDeUltimoSpeakerInstaladoAlVuelo
            p.x = datosModoPuntoPiso.pMemoria.x + diferenciaARef.x
            p.y = datosModoPuntoPiso.pMemoria.y + diferenciaARef.y
            ' Height is taken from the source speaker, not from the reference point.
            p.z = speaker(spk).forma.getUbicacionZ()
            ' copyPasteSpeaker also copies the source position, so the setUbicacion that follows
            ' is what actually places the copy; reversing the two lines would leave it on top of
            ' the original.
            Me.copyPasteSpeaker(spk, nuevoSpk)
            speaker(nuevoSpk).forma.setUbicacion(p)
            speaker(nuevoSpk).actualizar_wireframe()
            speaker(nuevoSpk).setSelected(True)
        Next


    End Sub
    ''' <summary>
    ''' Copies every user-facing setting from one slot to another while keeping the destination
    ''' object. Crossover frequency, order and type go into the destination's existing local
    ''' crossover, so later edits to one speaker's crossover do not affect the other. Solo is copied
    ''' too, which is why solo state is re-derived at the end.
    ''' </summary>
    Public Sub copyPasteSpeaker(numeroOrigen As Integer, numeroDestino As Integer)
        Dim copiedSpk As Speakers = speaker(numeroOrigen)
        Dim pasteSpk As Speakers = speaker(numeroDestino)

        pasteSpk.setOn(copiedSpk.isOn)
        pasteSpk.setSolo(copiedSpk.getSolo)
        pasteSpk.setMute(copiedSpk.getMute)
        pasteSpk.setPolarity(copiedSpk.getPolarity)
        pasteSpk.forma.setUbicacion_X(copiedSpk.forma.getUbicacionX())
        pasteSpk.forma.setUbicacion_Y(copiedSpk.forma.getUbicacionY())
        pasteSpk.forma.setUbicacion_Z(copiedSpk.forma.getUbicacionZ())
        pasteSpk.setModelo(copiedSpk.getModel)
        pasteSpk.forma.setRotacion_x(copiedSpk.forma.getRotacion_x())
        pasteSpk.forma.setRotacion_y(copiedSpk.forma.getRotacion_y())
        pasteSpk.forma.setRotacion_z(copiedSpk.forma.getRotacion_z())
        pasteSpk.setGain(copiedSpk.getGain())
        pasteSpk.setDelay(copiedSpk.getDelay)
        pasteSpk.set_crossover_On(copiedSpk.getCrossoverIsOn)
        pasteSpk.setUseGlobalCrossover(copiedSpk.isUseGlobalCrossover)
        Dim spkLocalCrossover As Cross_over = pasteSpk.get_local_crossover
        Dim copiedSpkLocalCrossover As Cross_over = copiedSpk.get_local_crossover
        spkLocalCrossover.setFreq_de_corte(copiedSpkLocalCrossover.getFreq_de_corte)
        spkLocalCrossover.setOrden(copiedSpkLocalCrossover.getOrden)
        spkLocalCrossover.setType(copiedSpkLocalCrossover.getTipo)
        pasteSpk.setLayer(copiedSpk.getLayer())
        pasteSpk.actualizar_wireframe()
        revisionDeSolos()

    End Sub
    ''' <summary>
    ''' Applies the shared copiedSpeaker source to every selected speaker; if the source itself is
    ''' selected it is copied onto itself.
    ''' </summary>
    Public Sub copyPasteSpeakerMultiple()
        For n As Integer = 1 To numeroDeSpeakers
            If speaker(n).isSelected Then
                Me.copyPasteSpeaker(copiedSpeaker, n)
            End If
        Next
    End Sub
    Public Sub copyPasteAudienciaMultiple()
        For n As Integer = 1 To numeroDePlanos
            If plano(n).isSelected Then
                Me.copyPasteAudiencia(copiedAudience, n)
            End If
        Next
    End Sub
    ''' <summary>
    ''' True when any speaker or surface is soloed; mic solos are not counted.
    ''' </summary>
    Public Sub revisionDeSolos()
        soloActivado = False
        For n As Integer = 1 To numeroDeSpeakers
            If speaker(n).getSolo() Then
                Me.soloActivado = True
            End If
        Next
        For n As Integer = 1 To numeroDePlanos
            If plano(n).getSolo() Then
                Me.soloActivado = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Replaces slots 1..n with fresh speakers and zeroes the shared creation counter, discarding
    ''' their previous state; slots above n are left as they were.
    ''' </summary>
    Public Sub setNumero_maximo_de_speaker(n As Integer)
        numeroDeSpeakers = n
        Speakers.numero_de_speakers_creados = 0
        For i As Integer = 1 To n
            speaker(i) = New Speakers(i)
        Next
    End Sub
    ''' <summary>
    ''' Same pattern as setNumero_maximo_de_speaker, applied to mics and their shared counter.
    ''' </summary>
    Public Sub setNumero_maximo_de_mics(n As Integer)
        numeroDeMics = n
        Microfono.numero_de_microfonos_creados = 0
        For i As Integer = 1 To n
            mic(i) = New Microfono
        Next
    End Sub
    ''' <summary>
    ''' Creates fresh surfaces in slots 1..n and sets only their ids.
    ''' </summary>
    Public Sub setNumero_maximo_de_audiencias(n As Integer)
        numeroDePlanos = n
        For i As Integer = 1 To n
            plano(i) = New Superficie_de_audiencia
            plano(i).setNumeroDeId(i)
        Next
    End Sub
    ''' <summary>
    ''' Returns the global crossover as Object; callers must cast it to Cross_over.
    ''' </summary>
    Public Function getCrossover()
        Return Me.global_crossover
    End Function
    ''' <summary>
    ''' Works in two passes because a single solo anywhere changes every speaker's result. Each
    ''' speaker starts authorized and loses it if it is off, muted, unsoloed while any solo exists,
    ''' or on a switched-off layer. Example: three speakers on, only speaker 2 soloed, so only
    ''' speaker 2 ends up authorized. A speaker's layer number must point to a populated layer slot.
    ''' </summary>
    Public Sub autorizacionDeCajas()
        Dim hayAlgunSolo As Boolean = False
        For n As Integer = 1 To numeroDeSpeakers
            If speaker(n).getSolo Then
                hayAlgunSolo = True
            End If
        Next
        For n As Integer = 1 To numeroDeSpeakers
            speaker(n).autorizado = True
            If speaker(n).isOn = False Then
                speaker(n).autorizado = False
            End If
            If speaker(n).mute Then
                speaker(n).autorizado = False
            End If
            If hayAlgunSolo Then
                If speaker(n).getSolo = False Then
                    speaker(n).autorizado = False
                End If
            End If
            If layer(speaker(n).getLayer).isOn = False Then
                speaker(n).autorizado = False
            End If
        Next

    End Sub
    ''' <summary>
    ''' Restores the layer count to the default, then switches those layers on and names them "Layer
    ''' 1", "Layer 2" and so on; slots above the default are not touched.
    ''' </summary>
    Public Sub resetLayers()
        numeroDeLayers = numero_por_defecto_de_layers
        For n As Integer = 1 To numeroDeLayers
            layer(n).setOn(True)
            layer(n).setNombre("Layer " & CStr(n))

        Next
    End Sub
    ''' <summary>
    ''' Arguments map in order to name, number, client, address, author, date and comments.
    ''' </summary>
    Public Sub setData(d1 As String, d2 As String, d3 As String, d4 As String, d5 As String, d6 As String, d7 As String)
        datos.projectName = d1
        datos.projectNumber = d2
        datos.projectClient = d3
        datos.projectAddress = d4
        datos.projectCreatedBy = d5
        datos.projectDate = d6
        datos.projectComments = d7
    End Sub

    ''' <summary>
    ''' Mic rules follow speaker authorization without mute or layer checks. In addition, a mic
    ''' within 0.1 coordinate units of any switched-on speaker is excluded, whether or not that
    ''' speaker is authorized.
    ''' </summary>
    Public Sub autorizacionDeMicrofonos()
        Dim hayAlgunSolo As Boolean = False
        For n As Integer = 1 To numeroDeMics
            If mic(n).getSolo Then
                hayAlgunSolo = True
            End If
        Next
        For n As Integer = 1 To numeroDeMics
            mic(n).autorizado = True
            If mic(n).isOn = False Then
                mic(n).autorizado = False
            End If
            If hayAlgunSolo Then
                If mic(n).getSolo = False Then
                    mic(n).autorizado = False
                End If
            End If
            For m As Integer = 1 To numeroDeSpeakers
                If speaker(m).isOn Then
                    If distancia_3d(mic(n).image.ubicacion, speaker(m).forma.ubicacion) < 0.1 Then
                        mic(n).autorizado = False
                    End If
                End If
            Next m
        Next

    End Sub
    ''' <summary>
    ''' The layer test reads the layer table of acceso.project rather than Me.layer, so it gives
    ''' results for this project only when acceso.project is this instance.
    ''' </summary>
    Public Sub autorizacionDeSuperficies()
        Dim hayAlgunSolo As Boolean = False
        For n As Integer = 1 To numeroDePlanos
            If plano(n).getSolo Then
                hayAlgunSolo = True
            End If
        Next
        For n As Integer = 1 To numeroDePlanos
            plano(n).autorizado = True
            If plano(n).isOn = False Then
                plano(n).autorizado = False
            End If
            If hayAlgunSolo Then
                If plano(n).getSolo = False Then
                    plano(n).autorizado = False
                End If
            End If
            If acceso.project.layer(plano(n).getLayer).isOn = False Then
                plano(n).autorizado = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Swaps the copied settings of speakers a and b through two temporary snapshot speakers. Both
    ''' snapshots are taken before either slot is written, because writing b's values into a first
    ''' would destroy a's values. Crossover values are copied into each speaker's own local
    ''' crossover object rather than swapping references.
    ''' </summary>
    Public Sub intercambiarSpeaker(a As Integer, b As Integer)
        Dim spk1 As New Speakers(1)
        Dim spk2 As New Speakers(1)
        spk1.setOn(Me.speaker(a).isOn)
        spk1.setSolo(Me.speaker(a).getSolo)
        spk1.setMute(Me.speaker(a).getMute)
        spk1.setPolarity(Me.speaker(a).getPolarity)
        spk1.forma.setUbicacion_X(Me.speaker(a).forma.getUbicacionX())
        spk1.forma.setUbicacion_Y(Me.speaker(a).forma.getUbicacionY())
        spk1.forma.setUbicacion_Z(Me.speaker(a).forma.getUbicacionZ())
        spk1.setModelo(Me.speaker(a).getModel)
        spk1.forma.setRotacion_x(Me.speaker(a).forma.getRotacion_x())
        spk1.forma.setRotacion_y(Me.speaker(a).forma.getRotacion_y())
        spk1.forma.setRotacion_z(Me.speaker(a).forma.getRotacion_z())
        spk1.setGain(Me.speaker(a).getGain())
        spk1.setDelay(Me.speaker(a).getDelay)
        spk1.set_crossover_On(Me.speaker(a).getCrossoverIsOn)
        spk1.setUseGlobalCrossover(Me.speaker(a).isUseGlobalCrossover)
        Dim spk1lc As Cross_over = spk1.get_local_crossover
        Dim spklc As Cross_over = speaker(a).get_local_crossover
        spk1lc.setFreq_de_corte(spklc.getFreq_de_corte)
        spk1lc.setOrden(spklc.getOrden)
        spk1lc.setType(spklc.getTipo)
        spk1.setLayer(Me.speaker(a).getLayer)
        spk1.actualizar_wireframe()

        spk2.setOn(Me.speaker(b).isOn)
        spk2.setSolo(Me.speaker(b).getSolo)
        spk2.setMute(Me.speaker(b).getMute)
        spk2.setPolarity(Me.speaker(b).getPolarity)
        spk2.forma.setUbicacion_X(Me.speaker(b).forma.getUbicacionX())
        spk2.forma.setUbicacion_Y(Me.speaker(b).forma.getUbicacionY())
        spk2.forma.setUbicacion_Z(Me.speaker(b).forma.getUbicacionZ())
        spk2.setModelo(Me.speaker(b).getModel)
        spk2.forma.setRotacion_x(Me.speaker(b).forma.getRotacion_x())
        spk2.forma.setRotacion_y(Me.speaker(b).forma.getRotacion_y())
        spk2.forma.setRotacion_z(Me.speaker(b).forma.getRotacion_z())
        spk2.setGain(Me.speaker(b).getGain())
        spk2.setDelay(Me.speaker(b).getDelay)
        spk2.set_crossover_On(Me.speaker(b).getCrossoverIsOn)
        spk2.setUseGlobalCrossover(Me.speaker(b).isUseGlobalCrossover)
        ' The crossover variables are reused here for b's snapshot: the first refers to spk2's
        ' crossover, the second to speaker b's.
        spk1lc = spk2.get_local_crossover
        spklc = Me.speaker(b).get_local_crossover
        spk1lc.setFreq_de_corte(spklc.getFreq_de_corte)
        spk1lc.setOrden(spklc.getOrden)
        spk1lc.setType(spklc.getTipo)
        spk2.setLayer(Me.speaker(b).getLayer)
        spk2.actualizar_wireframe()

        Me.speaker(a).setOn(spk2.isOn)
        Me.speaker(a).setSolo(spk2.getSolo)
        Me.speaker(a).setMute(spk2.getMute)
        Me.speaker(a).setPolarity(spk2.getPolarity)
        Me.speaker(a).forma.setUbicacion_X(spk2.forma.getUbicacionX())
        Me.speaker(a).forma.setUbicacion_Y(spk2.forma.getUbicacionY())
        Me.speaker(a).forma.setUbicacion_Z(spk2.forma.getUbicacionZ())
        Me.speaker(a).setModelo(spk2.getModel)
        Me.speaker(a).forma.setRotacion_x(spk2.forma.getRotacion_x())
        Me.speaker(a).forma.setRotacion_y(spk2.forma.getRotacion_y())
        Me.speaker(a).forma.setRotacion_z(spk2.forma.getRotacion_z())
        Me.speaker(a).setGain(spk2.getGain())
        Me.speaker(a).setDelay(spk2.getDelay)
        Me.speaker(a).set_crossover_On(spk2.getCrossoverIsOn)
        Me.speaker(a).setUseGlobalCrossover(spk2.isUseGlobalCrossover)
        spk1lc = Me.speaker(a).get_local_crossover
        spklc = spk2.get_local_crossover
        spk1lc.setFreq_de_corte(spklc.getFreq_de_corte)
        spk1lc.setOrden(spklc.getOrden)
        spk1lc.setType(spklc.getTipo)
        Me.speaker(a).setLayer(spk2.getLayer)
        Me.speaker(a).actualizar_wireframe()

        Me.speaker(b).setOn(spk1.isOn)
        Me.speaker(b).setSolo(spk1.getSolo)
        Me.speaker(b).setMute(spk1.getMute)
        Me.speaker(b).setPolarity(spk1.getPolarity)
        Me.speaker(b).forma.setUbicacion_X(spk1.forma.getUbicacionX())
        Me.speaker(b).forma.setUbicacion_Y(spk1.forma.getUbicacionY())
        Me.speaker(b).forma.setUbicacion_Z(spk1.forma.getUbicacionZ())
        Me.speaker(b).setModelo(spk1.getModel)
        Me.speaker(b).forma.setRotacion_x(spk1.forma.getRotacion_x())
        Me.speaker(b).forma.setRotacion_y(spk1.forma.getRotacion_y())
        Me.speaker(b).forma.setRotacion_z(spk1.forma.getRotacion_z())
        Me.speaker(b).setGain(spk1.getGain())
        Me.speaker(b).setDelay(spk1.getDelay)
        Me.speaker(b).set_crossover_On(spk1.getCrossoverIsOn)
        Me.speaker(b).setUseGlobalCrossover(spk1.isUseGlobalCrossover)
        spk1lc = Me.speaker(b).get_local_crossover
        spklc = spk1.get_local_crossover
        spk1lc.setFreq_de_corte(spklc.getFreq_de_corte)
        spk1lc.setOrden(spklc.getOrden)
        spk1lc.setType(spklc.getTipo)
        Me.speaker(b).setLayer(spk1.getLayer)
        Me.speaker(b).actualizar_wireframe()

    End Sub
    ''' <summary>
    ''' Deletes by shifting the settings of each later speaker down one slot with copyPasteSpeaker,
    ''' then shrinking the count. Example: with 5 speakers, deleting 2 copies 3 into 2, 4 into 3 and
    ''' 5 into 4, leaving a count of 4; the old slot 5 keeps its state outside the count.
    ''' </summary>
    Public Sub deleteSpeaker(n As Integer)
        For a As Integer = n To numeroDeSpeakers - 1
            Me.copyPasteSpeaker(a + 1, a)
        Next
        Me.numeroDeSpeakers = numeroDeSpeakers - 1
        revisionDeSolos()
    End Sub

    ''' <summary>
    ''' Returns the project to defaults by rewriting existing objects in place rather than creating
    ''' new ones, so every slot up to each default count must already exist. Shared creation
    ''' counters are set to the default counts to match.
    ''' </summary>
    Public Sub projectRESET()
        Me.soloActivado = False

        Me.numeroDeSpeakers = Me.numero_por_defecto_de_speakers
        Speakers.numero_de_speakers_creados = numero_por_defecto_de_speakers
        For nSpeaker As Integer = 1 To Me.numeroDeSpeakers
            speaker(nSpeaker).setOn(False)
            speaker(nSpeaker).forma.setUbicacion(0, 0, 0)
            speaker(nSpeaker).forma.setRotacion_x(0)
            speaker(nSpeaker).forma.setRotacion_y(0)
            speaker(nSpeaker).forma.setRotacion_z(0)
            speaker(nSpeaker).setDelay(0)
            speaker(nSpeaker).setGain(0)
            speaker(nSpeaker).setModelo(Models.getDefaultModelBy_Marca())
            ' A temporary crossover built with 100 Hz and zero type and order serves only as the
            ' source of default values copied into the speaker's own crossover.
            Dim c As New Cross_over(100, 0, 0)
            Dim lc As Cross_over = speaker(nSpeaker).get_local_crossover
            lc.setFreq_de_corte(c.getFreq_de_corte)
            lc.setOrden(c.getOrden)
            lc.setType(c.getTipo)
            speaker(nSpeaker).set_crossover_On(True)
            speaker(nSpeaker).setUseGlobalCrossover(True)
            speaker(nSpeaker).setMute(False)
            speaker(nSpeaker).setSolo(False)
            speaker(nSpeaker).setPolarity(False)
            speaker(nSpeaker).setLayer(1)
            speaker(nSpeaker).setSelected(False)
        Next
        global_crossover = New Cross_over(100, Cross_over.TYPE_LINKWITZ_RILEY, Cross_over.SLOPE_24dB_OCT)
        Me.numeroDeMics = Me.numero_por_defecto_de_mics
        Microfono.numero_de_microfonos_creados = numero_por_defecto_de_mics
        For nmic As Integer = 1 To Me.numeroDeMics
            mic(nmic).image.setUbicacionXYZ(0, 0, 0)
            mic(nmic).setOn(False)
            mic(nmic).setSolo(False)
            mic(nmic).setDefaultColor()

        Next

        Me.numeroDePlanos = Me.numero_por_defecto_de_audiencias
        For nPlano As Integer = 1 To Me.numeroDePlanos
            plano(nPlano).setOn(False)
            plano(nPlano).setSolo(False)
            plano(nPlano).setUbicacionXYZ(0, 0, 0)
            plano(nPlano).setL(20)
            plano(nPlano).setAncho1(20)
            plano(nPlano).setAncho2(20)
            plano(nPlano).setAlfa(0)
            plano(nPlano).setRotacion(0)
            plano(nPlano).setNombre("")
            plano(nPlano).setTransparent(False)
            If nPlano <= 10 Then
                plano(nPlano).setColor(Colores.coloresDeMics(nPlano))
            Else
                plano(nPlano).setColor(Colores.audienciasColorPorDefecto)
            End If
            plano(nPlano).setLayer(1)
        Next

        ' Only the first line array is kept; later slots are not cleared but fall outside the
        ' count.
        Me.numeroDeLineArrays = 1
        lineArray(1).reset()
        Me.dibujo.resetDrawing()
        resetLayers()
        Me.datos.reset()
        apagaTexturas()
        Me.numeroDeSpeakersCopiados = 0
    End Sub

    ''' <summary>
    ''' Returns the first surface that is off and sits exactly at the origin, or -1 when none
    ''' qualifies; the result is typed Object.
    ''' </summary>
    Public Function determinaSiguienteAudienciaDisponible()
        Dim resultado As Integer = -1
        Dim condicion As Boolean = False
        For a As Integer = 1 To numeroDePlanos
            If plano(a).isOFF And plano(a).ubicacion.x = 0 And plano(a).ubicacion.y = 0 And plano(a).ubicacion.z = 0 Then
                resultado = a
                Exit For
            End If
        Next
        Return resultado
    End Function
    ''' <summary>
    ''' Same test for speakers; instalaUnSpeakerEnPunto uses it to find a reusable slot.
    ''' </summary>
    Public Function determinaSiguienteSpeakerDisponible()
        Dim resultado As Integer = -1
        Dim condicion As Boolean = False
        For a As Integer = 1 To numeroDeSpeakers
            If speaker(a).isOFF And speaker(a).forma.getUbicacionX() = 0 And speaker(a).forma.getUbicacionY() = 0 And speaker(a).forma.getUbicacionZ() = 0 Then
                resultado = a
                Exit For
            End If
        Next
        Return resultado
    End Function
    ''' <summary>
    ''' Reuses the first free slot or, when none is free, appends one through añadeUnSpeaker and
    ''' takes the new last index. It then places the speaker, rotates it around z, switches it on,
    ''' refreshes the UI control with the same index and records the slot.
    ''' </summary>
    Public Sub instalaUnSpeakerEnPunto(p As punto3d, rotacion As Double)
        Dim spk As Integer
        Dim condicion As Boolean = False
        spk = determinaSiguienteSpeakerDisponible()
        If spk = -1 Then
            añadeUnSpeaker()
            spk = numeroDeSpeakers
        End If
        With Me
            .speaker(spk).forma.setUbicacion(p)
            .speaker(spk).forma.setRotacion_z(rotacion)
            .speaker(spk).actualizar_wireframe()
            .speaker(spk).setOn(True)
            Controles.c_speaker(spk).actualizar()
            .idDeUltimoSpeakerInstaladoAlVuelo = spk
        End With
    End Sub
    Public Sub apagaTexturas()
        textura.resetTEXTURA()
    End Sub

    ''' <summary>
    ''' Returns the SPL at a point for one frequency by adding every authorized speaker's
    ''' contribution as a phasor, so opposite phases cancel. With smoothing, it averages the
    ''' magnitudes at f, f·2^(±1/12) and f·2^(±2/12), which are semitone steps; at 1000 Hz these are
    ''' about 1059.5, 943.9, 1122.5 and 890.9. It reads autorizado as already set, so
    ''' autorizacionDeCajas must have run first.
    ''' </summary>
    Public Function calculaSplLentoPara_R_F(punto As punto3d, frecuencia As Double, isSmooth As Boolean)
        Dim porcentaje As Double = 1.0 / 12.0
        Dim factor As Double = 2 ^ porcentaje
        Dim f(5) As Double

        f(0) = frecuencia
        f(1) = f(0) * factor
        f(2) = f(0) / factor
        f(3) = f(0) * factor ^ 2
        f(4) = f(0) / factor ^ 2

        Dim numeroFrecuencias As Integer = 0
        ' Without smoothing the loop below runs once, for f(0) only.
        If isSmooth Then numeroFrecuencias = 4

        Dim F_actual As Double
        Dim amplitud As Double
        Dim real As Double
        Dim imaginario As Double
        Dim suma = 0.0
        Dim SPL As Double
        For m As Integer = 0 To numeroFrecuencias
            F_actual = f(m)
            ' Each frequency is clamped to the 20 Hz to 16 kHz range before use.
            If F_actual < 20 Then F_actual = 20
            If F_actual > 16000 Then F_actual = 16000

            For n As Integer = 1 To numeroDeSpeakers
                If speaker(n).autorizado = True Then
                    ' calcula_spl_3d_lento leaves its results in the speaker's amplitud and
                    ' angulo_de_fase, which the next two lines read.
                    speaker(n).calcula_spl_3d_lento(punto, F_actual)
                    imaginario += speaker(n).amplitud * Math.Sin(speaker(n).angulo_de_fase)
                    real += speaker(n).amplitud * Math.Cos(speaker(n).angulo_de_fase)
                End If
            Next
            ' The magnitude of the summed phasor is added for this frequency, then both components
            ' are cleared so the next frequency starts from zero.
            suma += Math.Sqrt(real ^ 2 + imaginario ^ 2)
            imaginario = 0
            real = 0
        Next

        ' Plain average of magnitudes over the 1 or 5 frequencies used.
        amplitud = suma / (numeroFrecuencias + 1)
        suma = 0

        ' Results below 1 dB, meaning amplitudes below about 1.122, are floored to 0; a zero
        ' amplitude gives negative infinity, which is floored to 0 as well.
        SPL = 20 * Math.Log10(amplitud)
        If SPL < 1 Then SPL = 0

        ' The signal-type adjustment is added after the floor, so it applies even when the SPL was
        ' floored to 0.
        SPL += reduccionPorSignalType

        Return SPL

    End Function

End Class
