' Models one loudspeaker placed in a 3D scene and computes the amplitude and phase it contributes
' at a given point. Each instance holds its placement and shape in the wireframe forma, its own
' settings (gain, delay, mute, polarity, crossover) and a Model that supplies the directivity
' pattern, frequency response and maximum SPL. There are two calculation paths. The fast path
' needs calcula_constantes_para_generador to run first; it fills per-band constant arrays, and
' calcula_spl_3d_rapido then reads them for each point and ISO band. The slow paths
' calcula_spl_3d_lento and calcula_spl_3d_lento2 interpolate the model directly for any frequency
' f1. Every path leaves its results in the public fields amplitud, angulo_de_fase and
' reduccion_angulo, and the shared project supplies the crossover when the global one is selected.
Imports OpenTK

<Serializable()> Public Class Speakers
    ''' <summary>
    ''' Shared by all speakers, it is read only when use_global_crossover is set, so it must be
    ''' assigned before any calculation on such a speaker.
    ''' </summary>
    Public Shared project As Projecto
    ''' <summary>
    ''' On/off flag, False for a new speaker; isOn returns it and isOFF returns its negation.
    ''' </summary>
    Public estado As Boolean = False
    Dim numero_propio As Integer = 0
    Public forma As Wireframe
    Dim solo As Boolean
    Public mute As Boolean
    Dim inverted_polarity As Boolean
    Dim polarity_value As Double
    Dim mute_value As Double
    Dim gain As Double
    Dim delay As Double
    Dim group As Integer
    Dim crossover_on As Boolean
    Dim use_global_crossover As Boolean
    ''' <summary>
    ''' Crossover owned by this speaker, used only when use_global_crossover is False; resetSpeaker
    ''' and the set…CrossoverPropio methods change it in place rather than replacing it.
    ''' </summary>
    Public local_crossover As Cross_over
    Dim layer As Integer = 1
    Dim reduccion_de_crossover As Double
    Dim selected As Boolean = False
    Public Shared numero_de_speakers_creados As Integer = 0
    Public Shared numero_de_subbajos_creados As Integer = 0
    ''' <summary>
    ''' Excluded from serialization, so a deserialized speaker has modelo = Nothing until setModelo
    ''' is called, and every calculation method dereferences it.
    ''' </summary>
    <NonSerialized>
    Public modelo As Model

    Public nombre_modelo As String
    Public autorizado As Boolean
    Public reduccion_angulo As Double
    Public distancia As Double
    Public amplitud As Double
    Public reduccion_de_frecuencia As Double
    Public angulo_de_fase As Double
    Public boleano_permitido_generar_segun_angulo_de_incidencia As Boolean = True
    ''' <summary>
    ''' Overwritten by each calcula_spl_3d_* call with the air loss for the current point and
    ''' frequency, or 0 when Config.atenuacionDelAire is off.
    ''' </summary>
    Public atenuacionDelAire As Double = 0
    ''' <summary>
    ''' These arrays hold indices 0 to 31, but calcula_constantes_para_generador fills only 1 to 31,
    ''' one entry per ISO band index, so index 0 stays at 0.
    ''' </summary>
    Public constante_gain(31) As Double
    Public constante_reduccion_frecuencia(31) As Double
    Public constante_multiplicada_para_amplitud(31) As Double
    Public constante_para_suma_angulo_fase(31) As Double
    Public constante_para_multiplicacion_angulo_fase(31) As Double
    Public constante_numero_de_frecuencia(31) As Integer
    Public constante_reduccion_crossover(31) As Double
    ''' <summary>
    ''' 20 when phase is used and 10 when it is not; it is shared by every dB-to-linear conversion
    ''' of the fast path, so it must match the fase_activada later passed to calcula_spl_3d_rapido.
    ''' </summary>
    Public constante_divisor As Double

    ''' <summary>
    ''' A new speaker starts off, unmuted and not soloed, with 0 dB gain and 0 ms delay, the
    ''' crossover disabled and the default model; miNumero becomes the id returned by getId.
    ''' </summary>
    Public Sub New(ByVal miNumero As Integer)
        estado = False
        forma = New Wireframe()
        solo = False
        mute = False
        inverted_polarity = False
        gain = 0
        delay = 0
        group = 0
        crossover_on = False
        use_global_crossover = False
        ' The local crossover defaults to 20 Hz, Linkwitz-Riley, 24 dB/oct, and these are the
        ' values resetSpeaker later copies back.
        local_crossover = New Cross_over(20, Cross_over.TYPE_LINKWITZ_RILEY, Cross_over.SLOPE_24dB_OCT)
        autorizado = True
        numero_propio = miNumero
        modelo = Models.getDefaultModelBy_Marca()
    End Sub

    Sub setModelo(ByVal modelo_ As Model)
        modelo = modelo_
    End Sub

    Function getLayer()
        Return layer
    End Function

    Sub setLayer(ByVal valor As Integer)
        layer = valor
    End Sub

    Sub setSelected(ByVal s As Boolean)
        selected = s
    End Sub

    Function isSelected()
        Return selected
    End Function

    Sub setGain(ByVal g As Double)
        gain = g
    End Sub

    Function getGain()
        Return gain
    End Function

    Sub setDelay(ByVal d As Double)
        delay = d
    End Sub

    Function getDelay()
        Return delay
    End Function

    Sub set_crossover_On(ByVal b As Boolean)
        crossover_on = b
    End Sub

    ''' <summary>
    ''' Builds a throwaway speaker so that the defaults come from the constructor, sets that
    ''' speaker's model to Models.speakerModel(1), then copies its state onto this instance; the id
    ''' and layer of this instance are kept.
    ''' </summary>
    Sub resetSpeaker()
        Dim speakerAux As New Speakers(1)
        speakerAux.setModelo(Models.speakerModel(1))
        setOn(speakerAux.isOn())
        setSolo(speakerAux.getSolo())
        setMute(speakerAux.getMute())
        setPolarity(speakerAux.getPolarity())
        forma.setUbicacion_X(speakerAux.forma.getUbicacionX())
        forma.setUbicacion_Y(speakerAux.forma.getUbicacionY())
        forma.setUbicacion_Z(speakerAux.forma.getUbicacionZ())
        ' Only the model reference changes here; the faces of forma are copied from the model by
        ' actualizar_wireframe.
        setModelo(speakerAux.getModel())
        forma.setRotacion_x(speakerAux.forma.getRotacion_x())
        forma.setRotacion_y(speakerAux.forma.getRotacion_y())
        forma.setRotacion_z(speakerAux.forma.getRotacion_z())
        setGain(speakerAux.getGain())
        setDelay(speakerAux.getDelay())
        set_crossover_On(speakerAux.getCrossoverIsOn())
        setUseGlobalCrossover(speakerAux.isUseGlobalCrossover())
        ' The existing crossover object is edited field by field, so any code holding a reference
        ' to it sees the reset values.
        Dim myCrossover As Cross_over = Me.get_local_crossover()
        Dim crossoverCopy As Cross_over = speakerAux.get_local_crossover()
        myCrossover.setFreq_de_corte(crossoverCopy.getFreq_de_corte())
        myCrossover.setOrden(crossoverCopy.getOrden())
        myCrossover.setType(crossoverCopy.getTipo())
        setSelected(False)
    End Sub

    Function isUseGlobalCrossover()
        Return use_global_crossover
    End Function


    Function getInvertedPolarityBoolean()
        Return inverted_polarity
    End Function

    ''' <summary>
    ''' True means inverted, which makes the calculations add π to the phase.
    ''' </summary>
    Sub setPolarity(ByVal b As Boolean)
        inverted_polarity = b
    End Sub

    ''' <summary>
    ''' Returns the live object, so changes made through the result apply to this speaker.
    ''' </summary>
    Function get_local_crossover()
        Return local_crossover
    End Function

    Sub setUseGlobalCrossover(ByVal b As Boolean)
        use_global_crossover = b
    End Sub

    Function getForma()
        Return forma
    End Function

    Sub setOn(ByVal encendido As Boolean)
        estado = encendido
    End Sub

    Function getId()
        Return numero_propio
    End Function

    Function getMute()
        Return mute
    End Function

    Function getCrossoverIsOn()
        Return crossover_on
    End Function

    Function getSolo()
        Return solo
    End Function

    Function get_mute()
        Return mute
    End Function

    Function getModel()
        Return modelo
    End Function

    ''' <summary>
    ''' Returns the same field as getInvertedPolarityBoolean.
    ''' </summary>
    Function getPolarity()
        Return inverted_polarity
    End Function

    ''' <summary>
    ''' Affects only the local crossover, which the calculations ignore while use_global_crossover
    ''' is True.
    ''' </summary>
    Sub setFreqCrossoverPropio(ByVal frec As Double)
        local_crossover.setFreq_de_corte(frec)
    End Sub

    Sub setOrdenCrossoverPropio(ByVal orden As Integer)
        local_crossover.setOrden(orden)
    End Sub

    Sub setTipoCrossoverPropio(ByVal tipo As Integer)
        local_crossover.setType(tipo)
    End Sub

    Sub setMute(ByVal m As Boolean)
        mute = m
    End Sub

    Sub setSolo(ByVal m As Boolean)
        solo = m
    End Sub

    ''' <summary>
    ''' Copies the model's geometry into this speaker's wireframe: face count, per-face vertices
    ''' (from vertice into p), laser vector, radiating point, the two rigging points and the centre
    ''' of gravity.
    ''' </summary>
    Sub actualizar_wireframe()
        Me.forma.numero_de_caras = Me.modelo.forma.numero_de_caras
        ' Faces and vertices are 1-based, and forma.cara and p must already be large enough to
        ' hold the model's counts.
        For i = 1 To Me.modelo.forma.numero_de_caras
            Me.forma.cara(i).numero_de_vertices = Me.modelo.forma.cara(i).numero_de_vertices

            For j = 1 To Me.modelo.forma.cara(i).numero_de_vertices
                Me.forma.cara(i).p(j).x = Me.modelo.forma.cara(i).vertice(j).x
                Me.forma.cara(i).p(j).y = Me.modelo.forma.cara(i).vertice(j).y
                Me.forma.cara(i).p(j).z = Me.modelo.forma.cara(i).vertice(j).z
            Next
        Next

        Me.forma.p_vector_laser.x = Me.modelo.forma.vector_laser.x
        Me.forma.p_vector_laser.y = Me.modelo.forma.vector_laser.y
        Me.forma.p_vector_laser.z = Me.modelo.forma.vector_laser.z

        Me.forma.p_radiante.x = Me.modelo.forma.vertice_radiante.x
        Me.forma.p_radiante.y = Me.modelo.forma.vertice_radiante.y
        Me.forma.p_radiante.z = Me.modelo.forma.vertice_radiante.z

        Me.forma.pInferiorDeVolado.setPoint3d(Me.modelo.forma.verticeInferiorDeVolado)
        Me.forma.pSuperiorDeVolado.setPoint3d(Me.modelo.forma.verticeSuperiorDeVolado)

        Me.forma.centroDeGravedad.x = Me.modelo.forma.centroDeGravedad.x
        Me.forma.centroDeGravedad.y = Me.modelo.forma.centroDeGravedad.y
        Me.forma.centroDeGravedad.z = Me.modelo.forma.centroDeGravedad.z

        ' Runs last, so it sees every point copied above.
        Me.forma.actualizar_puntos()
    End Sub

    ''' <summary>
    ''' Fast per-point calculation for one ISO band index (1 to 31), using the constants prepared by
    ''' calcula_constantes_para_generador. The same index selects both the ISO frequency and the
    ''' model's pattern row, so the two tables are taken to share band numbering. The local
    ''' distancia hides the field of the same name, and this method leaves that field unchanged.
    ''' </summary>
    Sub calcula_spl_3d_rapido(ByVal p As punto3d, ByVal indice_frecuencia As Integer, ByVal fase_activada As Boolean)

        Dim f1 As Double
        Dim distancia As Double
        Dim ubicacion_speaker_matrix As New punto3d
        Dim p_interno As New punto3d
        ubicacion_speaker_matrix.x = Me.forma.ubicacion.x
        ubicacion_speaker_matrix.y = Me.forma.ubicacion.y
        ubicacion_speaker_matrix.z = Me.forma.ubicacion.z
        distancia = funciones.distancia3d(p, ubicacion_speaker_matrix)
        ' The air loss is added in dB to the angle reduction below, so its sign comes from
        ' Calculador.
        If Config.atenuacionDelAire Then
            atenuacionDelAire = Calculador.atenuacion_por_aire(Constantes.get_frecuencia_iso(indice_frecuencia), Config.temperatura, Config.humedad, distancia)
        Else
            atenuacionDelAire = 0
        End If
        ' These three calls must run in this order: the angles written into forma feed
        ' obtiene_indices_yaw_roll, and the fields it sets are read right after.
        Me.forma.obtiene_angulo_roll(p, ubicacion_speaker_matrix)
        Me.forma.obtiene_angulo_yaw(p, ubicacion_speaker_matrix)
        Me.forma.obtiene_indices_yaw_roll()

        Dim angulo_roll As Double
        Dim angulo_yaw As Double
        Dim medio_aux1 As Double
        Dim medio_aux2 As Double
        Dim reduccion_de_frecuencia_inferior As Double
        Dim reduccion_de_frecuencia_superior As Double
        Dim spl_relativo_a_cero_grados As Double
        Dim reduccion_a_cero_grados_inferior As Double
        Dim reduccion_a_cero_grados_superior As Double
        Dim reduccionInferiorInferior As Double
        Dim reduccionInferiorSuperior As Double
        Dim reduccionSuperiorInferior As Double
        Dim reduccionSuperiorSuperior As Double
        Dim indiceRollInferior As Double
        Dim indiceRollSuperior As Double
        Dim indiceYawInferior As Double
        Dim indiceYawSuperior As Double

        ' The four pattern samples at the grid corners around the point: roll lower/upper crossed
        ' with yaw lower/upper.
        reduccionInferiorInferior = modelo.patron(indice_frecuencia, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_inferior)
        reduccionInferiorSuperior = modelo.patron(indice_frecuencia, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_superior)
        reduccionSuperiorInferior = modelo.patron(indice_frecuencia, Me.forma.indice_roll_superior, Me.forma.indice_yaw_inferior)
        reduccionSuperiorSuperior = modelo.patron(indice_frecuencia, Me.forma.indice_roll_superior, Me.forma.indice_yaw_superior)
        angulo_roll = Me.forma.angulo_roll
        angulo_yaw = Me.forma.angulo_yaw

        ' Pattern indices become degrees because the pattern is sampled every 5 degrees; index 2
        ' is 10°.
        indiceRollInferior = Me.forma.indice_roll_inferior * 5
        indiceRollSuperior = Me.forma.indice_roll_superior * 5
        indiceYawInferior = Me.forma.indice_yaw_inferior * 5
        indiceYawSuperior = Me.forma.indice_yaw_superior * 5

        ' Bilinear interpolation, first along yaw and then along roll. Example: yaw 12° between
        ' 10° and 15° gives (2·upper + 3·lower)/5, which is 0.4 of the upper sample and 0.6 of the
        ' lower one.
        medio_aux1 = ((angulo_yaw - indiceYawInferior) * reduccionInferiorSuperior + (indiceYawSuperior - angulo_yaw) * reduccionInferiorInferior) / 5
        medio_aux2 = ((angulo_yaw - indiceYawInferior) * reduccionSuperiorSuperior + (indiceYawSuperior - angulo_yaw) * reduccionSuperiorInferior) / 5
        spl_relativo_a_cero_grados = ((angulo_roll - indiceRollInferior) * medio_aux2 + (indiceRollSuperior - angulo_roll) * medio_aux1) / 5
        Me.reduccion_angulo = spl_relativo_a_cero_grados
        ' With phase, 10^(dB/20)/r gives a field amplitude. Without phase, 10^(dB/10)/r² gives a
        ' power-like value that is summed without phase. Example: a −6 dB angle loss at r = 2
        ' gives factor 10^-0.3/2 ≈ 0.25 in the first case and 10^-0.6/4 ≈ 0.063 in the second.
        If fase_activada Then
            Me.amplitud = constante_multiplicada_para_amplitud(indice_frecuencia) * 10 ^ ((reduccion_angulo + atenuacionDelAire) / constante_divisor) / distancia
        Else
            Me.amplitud = constante_multiplicada_para_amplitud(indice_frecuencia) * 10 ^ ((reduccion_angulo + atenuacionDelAire) / constante_divisor) / (distancia * distancia)
        End If

        ' Phase equals 2πf·d/c plus the per-band offset for polarity and delay, split into a
        ' multiplier and an addend so that only distance changes from point to point.
        Me.angulo_de_fase = constante_para_multiplicacion_angulo_fase(indice_frecuencia) * distancia + constante_para_suma_angulo_fase(indice_frecuencia)
    End Sub

    ''' <summary>
    ''' Precomputes for every ISO band index 1 to 31 the linear gain, response and crossover factor
    ''' and the phase terms, so calcula_spl_3d_rapido needs only distance and angles. It must run
    ''' again after any change to gain, delay, mute, polarity, crossover or model, and with the same
    ''' fase_activada that the fast calls will use.
    ''' </summary>
    Sub calcula_constantes_para_generador(ByVal fase_activada As Boolean)
        Dim freq As Double
        Dim indice_frecuencia As Integer
        Dim crossoverAUsar As Cross_over

        If inverted_polarity Then
            polarity_value = Math.PI
        Else
            polarity_value = 0
        End If

        ' The global crossover is fetched whenever use_global_crossover is set, even if
        ' crossover_on is False, so project must not be Nothing in that case.
        If use_global_crossover Then
            crossoverAUsar = project.getCrossover()
        Else
            crossoverAUsar = local_crossover
        End If

        reduccion_de_crossover = crossoverAUsar.get_Attenuation(freq, modelo.getTipoRadiador)
        If fase_activada Then
            constante_divisor = 20
        Else
            constante_divisor = 10
        End If

        ' freq is the ISO centre frequency of the band. With the crossover off its attenuation is
        ' 0 dB for every band.
        For indice_frecuencia = 1 To 31
            freq = Constantes.get_frecuencia_iso(indice_frecuencia)
            If crossover_on Then
                reduccion_de_crossover = crossoverAUsar.get_Attenuation(freq, modelo.getTipoRadiador)
            Else
                reduccion_de_crossover = 0
            End If
            ' The dB terms add in the exponent. Example: maxSpl 120, gain −3 and crossover −3 give
            ' 114 dB, which is 10^5.7 ≈ 5.0e5 with divisor 20, or 10^11.4 with divisor 10.
            constante_gain(indice_frecuencia) = 10 ^ ((modelo.getMaxSpl + gain + reduccion_de_crossover) / constante_divisor)
            reduccion_de_frecuencia = modelo.reduccion_frecuencia(indice_frecuencia)
            constante_reduccion_frecuencia(indice_frecuencia) = 10 ^ (reduccion_de_frecuencia / constante_divisor)
            constante_multiplicada_para_amplitud(indice_frecuencia) = constante_gain(indice_frecuencia) * constante_reduccion_frecuencia(indice_frecuencia)
            ' Muting zeroes the band multiplier, so every amplitude from the fast path is 0 while
            ' the phase terms are still computed.
            If mute Then
                constante_multiplicada_para_amplitud(indice_frecuencia) = 0
            End If
            ' The phase per metre is 2πf/c, and the delay in milliseconds adds 2πf·delay/1000.
            ' Example: 1 ms at 1000 Hz adds 2π, one full cycle.
            constante_para_multiplicacion_angulo_fase(indice_frecuencia) = (freq * 2 * Math.PI / Constantes.velocidad_del_sonido)
            constante_para_suma_angulo_fase(indice_frecuencia) = polarity_value + (freq * 2 * Math.PI * delay / 1000)

        Next
    End Sub

    ''' <summary>
    ''' Returns the negation of estado.
    ''' </summary>
    Function isOFF()
        If estado = False Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Slow calculation for any frequency f1; it has the same steps and results as
    ''' calcula_spl_3d_lento below. It interpolates the model's response and pattern between the two
    ''' model frequencies around f1 and between pattern angles, sums everything in dB, then converts
    ''' to a linear amplitude. It also recomputes the crossover and polarity itself, so it does not
    ''' depend on calcula_constantes_para_generador.
    ''' </summary>
    Sub calcula_spl_3d_lento2(ByVal puntoactual As punto3d, ByVal f1 As Double)
        Dim distanciaDelPuntoAlSpeaker As Double
        Dim puntoActual3d As New punto3d
        puntoActual3d.x = puntoactual.x
        puntoActual3d.y = puntoactual.y
        puntoActual3d.z = puntoactual.z
        Dim indice_fr_inferior As Integer
        Dim indice_fr_superior As Integer
        Dim limite_de_frecuencia_inferior As Double
        Dim limite_de_frecuencia_superior As Double
        Dim referenciaGradosYaw As Double 'representan los puntos que corresponden al spl conocido
        Dim referenciaGradosRoll As Double
        Dim yaw_inferior As Integer
        Dim yaw_superior As Integer
        Dim r1 As Double
        Dim r2 As Double
        Dim r3 As Double
        Dim r4 As Double
        Dim r5 As Double
        Dim r6 As Double
        Dim r7 As Double
        Dim r8 As Double
        Dim r As Double 'resultado final que se resta a l aamplitud
        Dim n As Double 'son los valores limite comprendidos entre yaw superior e inferior
        Dim m As Double
        Dim ls As Double
        Dim li As Double
        Dim numero As Double
        Dim indice_de_crossover As Integer
        Dim indice_crossover_inferior As Integer
        Dim indice_crossover_superior As Integer
        Dim indice_roll As Integer
        Dim indice_yaw As Integer
        Dim indice_roll_inferior As Integer
        Dim indice_roll_superior As Integer
        Dim indice_yaw_inferior As Integer
        Dim indice_yaw_superior As Integer
        Dim indiceRollInferior As Double
        Dim indiceRollSuperior As Double
        Dim indiceYawInferior As Double
        Dim indiceYawSuperior As Double
        Dim crossoverAUsar As Cross_over
        Dim delta_frecuencias As Double
        Dim spl_ponderado_crossover As Double

        ' The crossover is applied only when crossover_on is set, and project is needed only when
        ' it is combined with use_global_crossover.
        If Me.crossover_on Then

            If use_global_crossover Then
                crossoverAUsar = project.getCrossover()
            Else
                crossoverAUsar = local_crossover
            End If
            Me.reduccion_de_crossover = crossoverAUsar.get_Attenuation(f1, Me.modelo.getTipoRadiador)
        Else
            Me.reduccion_de_crossover = 0
        End If

        'aqui encuentro entre que frecuencia estoy
        Dim i As Integer
        ' Finds the model interval with frequencia(i) < f1 ≤ frequencia(i+1). If f1 lies at or
        ' below the first model frequency or above the last, no interval matches and both indices
        ' stay 0.
        For i = 1 To modelo.get_numero_de_frecuencias - 1
            If ((f1 > modelo.frecuencia(i) And f1 <= modelo.frecuencia(i + 1))) Then
                li = Me.modelo.frecuencia(i + 1)
                ls = Me.modelo.frecuencia(i)
                indice_fr_superior = i + 1
                indice_fr_inferior = i
            End If
        Next

        'ahora lo interpolo
        delta_frecuencias = (modelo.frecuencia(indice_fr_superior) - modelo.frecuencia(indice_fr_inferior))
        ' Linear interpolation in frequency. Example: model points 1000 and 1250 Hz with f1 = 1100
        ' give (100·upper + 150·lower)/250, which is 0.4 of the upper value and 0.6 of the lower
        ' one.
        Me.reduccion_de_frecuencia = (f1 - modelo.frecuencia(indice_fr_inferior)) * modelo.reduccion_frecuencia(indice_fr_superior) + (modelo.frecuencia(indice_fr_superior) - f1) * modelo.reduccion_frecuencia(indice_fr_inferior)
        Me.reduccion_de_frecuencia = Me.reduccion_de_frecuencia / delta_frecuencias

        Dim p_remoto As New punto3d
        Dim ubicacion_del_speaker As New punto3d
        Dim punto_origen_del_vector As New punto3d
        Dim angulo_yaw As Double
        Dim angulo_yaw_trasladado As Double
        Dim angulo_roll As Double
        Dim angulo_roll_trasladado As Double
        Dim angulo_aux As Double

        ubicacion_del_speaker.x = Me.forma.ubicacion.x
        ubicacion_del_speaker.y = Me.forma.ubicacion.y
        ubicacion_del_speaker.z = Me.forma.ubicacion.z

        distanciaDelPuntoAlSpeaker = funciones.distancia3d(puntoActual3d, ubicacion_del_speaker)
        If Config.atenuacionDelAire Then
            atenuacionDelAire = Calculador.atenuacion_por_aire(f1, Config.temperatura, Config.humedad, distanciaDelPuntoAlSpeaker)
        Else
            atenuacionDelAire = 0
        End If
        ' Sets the angles and indices in forma that the pattern lookups below read, so these calls
        ' must come first.
        Me.forma.obtiene_angulo_roll(puntoActual3d, ubicacion_del_speaker)
        Me.forma.obtiene_angulo_yaw(puntoActual3d, ubicacion_del_speaker)
        Me.forma.obtiene_indices_yaw_roll()
        'cuando necesitemos mas velocidad conviene calcular unas arrays con las constantes que se multiplican

        r1 = Me.modelo.patron(indice_fr_superior, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_inferior)
        r2 = Me.modelo.patron(indice_fr_superior, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_superior)
        r3 = Me.modelo.patron(indice_fr_superior, Me.forma.indice_roll_superior, Me.forma.indice_yaw_inferior)
        r4 = Me.modelo.patron(indice_fr_superior, Me.forma.indice_roll_superior, Me.forma.indice_yaw_superior)

        ' r1 to r4 are the four angle corners at the upper model frequency, and r5 to r8 are the
        ' same corners at the lower one.
        r5 = Me.modelo.patron(indice_fr_inferior, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_inferior)
        r6 = Me.modelo.patron(indice_fr_inferior, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_superior)
        r7 = Me.modelo.patron(indice_fr_inferior, Me.forma.indice_roll_superior, Me.forma.indice_yaw_inferior)
        r8 = Me.modelo.patron(indice_fr_inferior, Me.forma.indice_roll_superior, Me.forma.indice_yaw_superior)

        angulo_roll = Me.forma.angulo_roll
        angulo_yaw = Me.forma.angulo_yaw
        indiceRollInferior = Me.forma.indice_roll_inferior * 5
        indiceRollSuperior = Me.forma.indice_roll_superior * 5
        indiceYawInferior = Me.forma.indice_yaw_inferior * 5
        indiceYawSuperior = Me.forma.indice_yaw_superior * 5
        ' r is the bilinear angle interpolation at the upper frequency, using the 5-degree grid.
        m = ((angulo_yaw - indiceYawInferior) * r2 + (indiceYawSuperior - angulo_yaw) * (r1)) / 5
        n = ((angulo_yaw - indiceYawInferior) * r4 + (indiceYawSuperior - angulo_yaw) * (r3)) / 5
        r = ((angulo_roll - indiceRollInferior) * n + (indiceRollSuperior - angulo_roll) * (m)) / 5

        ' m, ls and li are reused here for the same interpolation at the lower frequency, which
        ' overwrites the values the frequency search stored in ls and li.
        m = ((angulo_yaw - indiceYawInferior) * r6 + (indiceYawSuperior - angulo_yaw) * (r5)) / 5
        ls = ((angulo_yaw - indiceYawInferior) * r8 + (indiceYawSuperior - angulo_yaw) * (r7)) / 5
        li = ((angulo_roll - indiceRollInferior) * ls + (indiceRollSuperior - angulo_roll) * (m)) / 5

        'interpolamos ahora por frecuencia
        delta_frecuencias = (modelo.frecuencia(indice_fr_superior) - modelo.frecuencia(indice_fr_inferior))
        ' Blends the two angle results with the same frequency weights used for
        ' reduccion_de_frecuencia.
        Me.reduccion_angulo = (f1 - modelo.frecuencia(indice_fr_inferior)) * r + (modelo.frecuencia(indice_fr_superior) - f1) * li
        Me.reduccion_angulo = Me.reduccion_angulo / delta_frecuencias

        ' Every term is in dB and spreading is −20·log10(d). Example: maxSpl 120 at d = 10 with
        ' every other term 0 gives 100 dB.
        Me.amplitud = Me.modelo.getMaxSpl + Me.reduccion_angulo + Me.reduccion_de_frecuencia + Me.reduccion_de_crossover + Me.atenuacionDelAire + Me.gain - (20 * Math.Log10(distanciaDelPuntoAlSpeaker))
        'pasamos el log a amplitud
        Me.amplitud = 10 ^ (Me.amplitud / 20)

        ' Mute is applied after the conversion, so the amplitude is exactly 0 while the phase is
        ' still produced.
        If Me.mute Then
            Me.amplitud = 0
        End If

        'la distancia y la reduccion de tiempo no dependen del cambio de fase, van en el tiempo, la frecuencia y el angulo de fase dependen
        If Me.inverted_polarity Then
            polarity_value = Math.PI
        Else
            polarity_value = 0
        End If
        ' The delay becomes extra path length c·delay/1000 and is divided by the wavelength c/f1.
        ' Example: 1 ms at 500 Hz adds π, plus π more when polarity is inverted.
        Me.angulo_de_fase = polarity_value + (distanciaDelPuntoAlSpeaker + Constantes.velocidad_del_sonido * Me.delay / 1000) * 2 * Math.PI / (Constantes.velocidad_del_sonido / f1)

    End Sub

    ''' <summary>
    ''' Same algorithm as calcula_spl_3d_lento2: frequency interpolation of the model response,
    ''' bilinear angle interpolation at the two bracketing model frequencies, dB summation, then
    ''' conversion to a linear amplitude and phase left in the public fields.
    ''' </summary>
    Sub calcula_spl_3d_lento(ByVal puntoactual As punto3d, ByVal f1 As Double)
        Dim distanciaDelPuntoAlSpeaker As Double
        Dim puntoActual3d As New punto3d
        puntoActual3d.x = puntoactual.x
        puntoActual3d.y = puntoactual.y
        puntoActual3d.z = puntoactual.z
        Dim indice_fr_inferior As Integer
        Dim indice_fr_superior As Integer
        Dim limite_de_frecuencia_inferior As Double
        Dim limite_de_frecuencia_superior As Double
        Dim referenciaGradosYaw As Double 'representan los puntos que corresponden al spl conocido
        Dim referenciaGradosRoll As Double
        Dim yaw_inferior As Integer
        Dim yaw_superior As Integer
        Dim r1 As Double
        Dim r2 As Double
        Dim r3 As Double
        Dim r4 As Double
        Dim r5 As Double
        Dim r6 As Double
        Dim r7 As Double
        Dim r8 As Double
        Dim r As Double 'resultado final que se resta a l aamplitud
        Dim n As Double 'son los valores limite comprendidos entre yaw superior e inferior
        Dim m As Double
        Dim ls As Double
        Dim li As Double
        Dim numero As Double
        Dim indice_de_crossover As Integer
        Dim indice_crossover_inferior As Integer
        Dim indice_crossover_superior As Integer
        Dim indice_roll As Integer
        Dim indice_yaw As Integer
        Dim indice_roll_inferior As Integer
        Dim indice_roll_superior As Integer
        Dim indice_yaw_inferior As Integer
        Dim indice_yaw_superior As Integer
        Dim indiceRollInferior As Double
        Dim indiceRollSuperior As Double
        Dim indiceYawInferior As Double
        Dim indiceYawSuperior As Double
        Dim crossoverAUsar As Cross_over
        Dim delta_frecuencias As Double
        Dim spl_ponderado_crossover As Double

        If Me.crossover_on Then

            If use_global_crossover Then
                crossoverAUsar = project.getCrossover()
            Else
                crossoverAUsar = local_crossover
            End If
            Me.reduccion_de_crossover = crossoverAUsar.get_Attenuation(f1, Me.modelo.getTipoRadiador)
        Else
            Me.reduccion_de_crossover = 0
        End If

        'aqui encuentro entre que frecuencia estoy
        Dim i As Integer
        ' The loop stops at get_numero_de_frecuencias − 1, so frecuencia(i + 1) never goes past
        ' the last model entry.
        For i = 1 To modelo.get_numero_de_frecuencias - 1
            If ((f1 > modelo.frecuencia(i) And f1 <= modelo.frecuencia(i + 1))) Then
                li = Me.modelo.frecuencia(i + 1)
                ls = Me.modelo.frecuencia(i)
                indice_fr_superior = i + 1
                indice_fr_inferior = i
            End If
        Next

        'ahora lo interpolo
        delta_frecuencias = (modelo.frecuencia(indice_fr_superior) - modelo.frecuencia(indice_fr_inferior))
        Me.reduccion_de_frecuencia = (f1 - modelo.frecuencia(indice_fr_inferior)) * modelo.reduccion_frecuencia(indice_fr_superior) + (modelo.frecuencia(indice_fr_superior) - f1) * modelo.reduccion_frecuencia(indice_fr_inferior)
        Me.reduccion_de_frecuencia = Me.reduccion_de_frecuencia / delta_frecuencias

        Dim p_remoto As New punto3d
        Dim ubicacion_del_speaker As New punto3d
        Dim punto_origen_del_vector As New punto3d
        Dim angulo_yaw As Double
        Dim angulo_yaw_trasladado As Double
        Dim angulo_roll As Double
        Dim angulo_roll_trasladado As Double
        Dim angulo_aux As Double

        ubicacion_del_speaker.x = Me.forma.ubicacion.x
        ubicacion_del_speaker.y = Me.forma.ubicacion.y
        ubicacion_del_speaker.z = Me.forma.ubicacion.z

        ' When the point coincides with the speaker position the distance is 0, and Log10(0) in
        ' the amplitude sum below yields negative infinity, which makes the amplitude infinite.
        distanciaDelPuntoAlSpeaker = funciones.distancia3d(puntoActual3d, ubicacion_del_speaker)

        If Config.atenuacionDelAire Then
            atenuacionDelAire = Calculador.atenuacion_por_aire(f1, Config.temperatura, Config.humedad, distanciaDelPuntoAlSpeaker)
        Else
            atenuacionDelAire = 0
        End If

        Me.forma.obtiene_angulo_roll(puntoActual3d, ubicacion_del_speaker)
        Me.forma.obtiene_angulo_yaw(puntoActual3d, ubicacion_del_speaker)
        Me.forma.obtiene_indices_yaw_roll()
        'cuando necesitemos mas velocidad conviene calcular unas arrays con las constantes que se multiplican

        r1 = Me.modelo.patron(indice_fr_superior, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_inferior)
        r2 = Me.modelo.patron(indice_fr_superior, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_superior)
        r3 = Me.modelo.patron(indice_fr_superior, Me.forma.indice_roll_superior, Me.forma.indice_yaw_inferior)
        r4 = Me.modelo.patron(indice_fr_superior, Me.forma.indice_roll_superior, Me.forma.indice_yaw_superior)

        r5 = Me.modelo.patron(indice_fr_inferior, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_inferior)
        r6 = Me.modelo.patron(indice_fr_inferior, Me.forma.indice_roll_inferior, Me.forma.indice_yaw_superior)
        r7 = Me.modelo.patron(indice_fr_inferior, Me.forma.indice_roll_superior, Me.forma.indice_yaw_inferior)
        r8 = Me.modelo.patron(indice_fr_inferior, Me.forma.indice_roll_superior, Me.forma.indice_yaw_superior)

        angulo_roll = Me.forma.angulo_roll
        angulo_yaw = Me.forma.angulo_yaw
        indiceRollInferior = Me.forma.indice_roll_inferior * 5
        indiceRollSuperior = Me.forma.indice_roll_superior * 5
        indiceYawInferior = Me.forma.indice_yaw_inferior * 5
        indiceYawSuperior = Me.forma.indice_yaw_superior * 5
        m = ((angulo_yaw - indiceYawInferior) * r2 + (indiceYawSuperior - angulo_yaw) * (r1)) / 5
        n = ((angulo_yaw - indiceYawInferior) * r4 + (indiceYawSuperior - angulo_yaw) * (r3)) / 5
        r = ((angulo_roll - indiceRollInferior) * n + (indiceRollSuperior - angulo_roll) * (m)) / 5

        m = ((angulo_yaw - indiceYawInferior) * r6 + (indiceYawSuperior - angulo_yaw) * (r5)) / 5
        ls = ((angulo_yaw - indiceYawInferior) * r8 + (indiceYawSuperior - angulo_yaw) * (r7)) / 5
        li = ((angulo_roll - indiceRollInferior) * ls + (indiceRollSuperior - angulo_roll) * (m)) / 5

        'interpolamos ahora por frecuencia
        delta_frecuencias = (modelo.frecuencia(indice_fr_superior) - modelo.frecuencia(indice_fr_inferior))
        Me.reduccion_angulo = (f1 - modelo.frecuencia(indice_fr_inferior)) * r + (modelo.frecuencia(indice_fr_superior) - f1) * li
        Me.reduccion_angulo = Me.reduccion_angulo / delta_frecuencias

        ' Unlike the fast path, the spreading here is always 1/r in field terms, whatever the
        ' phase setting.
        Me.amplitud = Me.modelo.getMaxSpl + Me.reduccion_angulo + Me.reduccion_de_frecuencia + Me.reduccion_de_crossover + Me.atenuacionDelAire + Me.gain - (20 * Math.Log10(distanciaDelPuntoAlSpeaker))
        'pasamos el log a amplitud
        Me.amplitud = 10 ^ (Me.amplitud / 20)

        If Me.mute Then
            Me.amplitud = 0
        End If

        'la distancia y la reduccion de tiempo no dependen del cambio de fase, van en el tiempo, la frecuencia y el angulo de fase dependen
        If Me.inverted_polarity Then
            polarity_value = Math.PI
        Else
            polarity_value = 0
        End If
        ' Uses the same formula as calcula_spl_3d_lento2, so the two methods give identical phases
        ' for the same point and f1.
        Me.angulo_de_fase = polarity_value + (distanciaDelPuntoAlSpeaker + Constantes.velocidad_del_sonido * Me.delay / 1000) * 2 * Math.PI / (Constantes.velocidad_del_sonido / f1)

    End Sub

    ''' <summary>
    ''' Returns estado, so a new speaker reports False until setOn(True).
    ''' </summary>
    Function isOn()
        Return estado
    End Function

End Class
