Partial Public Class Models
    Public Shared numero_de_modelos_speaker As Integer
    Public Shared numeroDeModelosDeBumper As Integer
    Public Shared NUMERO_DE_SPEAKERS_OCULTOS = 12
    ''' <summary>
    ''' Upper bound 100 gives 101 slots, indexes 0 to 100.
    ''' </summary>
    Public Shared speakerModel(100) As Model
    Public Shared modeloUtilitario As Model = New Model("util")
    Public Shared modeloDeBumper(5) As BumperModel

    Public Shared Sub _Inicializar()


        ' Both counters go back to zero before loading, so a repeat call refills the arrays from
        ' the start instead of appending.
        numero_de_modelos_speaker = 0
        numeroDeModelosDeBumper = 0

        ' Only these two brand values load any models.
        If Config.marca = "ixdezo" Then
            ixdezo_ola2600()
            ixdezo_ola2800()
            ixdezo_olb602()
            ixdezo_olb1202()
            ixdezo_opsb3500()
            ixdezo_opb3600x()
            ixdezo_opb3800x()
            ixdezo_ols1118_subDeLineArray()
            ixdezo_ola2060()
            ixdezo_ols4800_subDeLineArray()
            ixdezo_ols8500_subDeLineArray()
            ixdezo_opb404x()
            ixdezo_opsb3200x()
            ixdezo_opsb3504x()
            ixdezo_opsb7500x()
            ixdezo_opsb7800x()
            ixdezo_opsb8500x()
            ixdezo_opsb8800x()
            ixdezo_opsb3804x()
        ElseIf Config.marca = "dalnomex" Then
            kendo()
            bajoBrataro1()
        End If

        tirar_cajas_para_atras()
        ' Runs after the loaders because setMaxSpls adds offsets to the loaded figures; running it
        ' a second time without reloading would add them twice.
        setMaxSpls()

    End Sub 'End Sub _Inicializar

    ''' <summary>
    ''' These are absolute values, and several names are set more than once; the later line wins, so
    ''' BC218 ends at 141.6, SH25 at 137 and OS115 at 133.
    ''' </summary>
    Public Shared Sub subePorotos()
        getModelByName("BC218").setMaxSpl(146.6)
        getModelByName("BC218").setMaxSpl(146.6)
        getModelByName("BC415").setMaxSpl(151)
        getModelByName("BC412").setMaxSpl(147)
        getModelByName("DBH218").setMaxSpl(145.3)
        getModelByName("TH MINI").setMaxSpl(133)
        getModelByName("TH212 Side").setMaxSpl(140.7)
        getModelByName("TH412").setMaxSpl(141.3)
        getModelByName("TH118").setMaxSpl(142)
        getModelByName("TH115").setMaxSpl(139)
        getModelByName("TH50").setMaxSpl(126.5)
        getModelByName("SM80").setMaxSpl(122)
        getModelByName("SM60M").setMaxSpl(119.3)
        getModelByName("OS115").setMaxSpl(130)
        getModelByName("SH DFA").setMaxSpl(110)
        getModelByName("SH25").setMaxSpl(131)
        getModelByName("SH60").setMaxSpl(127)
        getModelByName("J3-94").setMaxSpl(141.5)
        getModelByName("SH50 2").setMaxSpl(126)
        getModelByName("SH50 3").setMaxSpl(126.5)
        getModelByName("SH60 2").setMaxSpl(131)
        getModelByName("SH60 3").setMaxSpl(130)
        getModelByName("SH69 2").setMaxSpl(128)
        getModelByName("SH69 3").setMaxSpl(129)
        getModelByName("SH46 2").setMaxSpl(136)
        getModelByName("SH46 3").setMaxSpl(136)
        getModelByName("SH25 2").setMaxSpl(145)
        getModelByName("SH25 3").setMaxSpl(130)
        getModelByName("SM60_2").setMaxSpl(140)
        getModelByName("SM60_3").setMaxSpl(125.5)
        getModelByName("SH50").setMaxSpl(128)
        getModelByName("SH60").setMaxSpl(127)
        getModelByName("SH64").setMaxSpl(135)
        getModelByName("SH25").setMaxSpl(137)
        getModelByName("SH MICRO").setMaxSpl(114)
        getModelByName("SH DFA").setMaxSpl(114)
        getModelByName("J1").setMaxSpl(148)
        getModelByName("J2").setMaxSpl(138.5)
        getModelByName("J4").setMaxSpl(152.1)
        getModelByName("J5 Caleb").setMaxSpl(155)
        getModelByName("J6").setMaxSpl(147.9)
        getModelByName("SBH20LF").setMaxSpl(127.6)
        getModelByName("OS115").setMaxSpl(133)
        getModelByName("SM100").setMaxSpl(119)
        getModelByName("SM100B").setMaxSpl(122)
        getModelByName("SM60F").setMaxSpl(125)
        getModelByName("SM80").setMaxSpl(128)
        getModelByName("TH50").setMaxSpl(124.5)
        getModelByName("TH115 MINI").setMaxSpl(129.6)
        getModelByName("TH115").setMaxSpl(134)
        getModelByName("TH118").setMaxSpl(137)
        getModelByName("TH812").setMaxSpl(143)
        getModelByName("TH412").setMaxSpl(135.3)
        getModelByName("TH112").setMaxSpl(130)
        getModelByName("TH212 End").setMaxSpl(136.2)
        getModelByName("TH212 Side").setMaxSpl(136.7)
        getModelByName("DBH218").setMaxSpl(141.3)
        getModelByName("BC412").setMaxSpl(140)
        getModelByName("BC415").setMaxSpl(147)
        getModelByName("BC218").setMaxSpl(141.6)
        getModelByName("BC418").setMaxSpl(148.1)
        getModelByName("SH60 2").setMaxSpl(130)
        getModelByName("SH25 2").setMaxSpl(151)
        getModelByName("SH25 3").setMaxSpl(136)
        getModelByName("SM60_2").setMaxSpl(139)
        getModelByName("SM60_3").setMaxSpl(124.5)

    End Sub

    ''' <summary>
    ''' Every adjustment here is relative to the current value, so it must run exactly once per
    ''' load. Other brands are left unchanged.
    ''' </summary>
    Public Shared Sub setMaxSpls()
        If Config.marca = "ixdezo" Then
            With CType(getModelByName("OLB602"), Model)
                .setMaxSpl(.getMaxSpl + 4.2)
            End With
            With CType(getModelByName("OLB1202.5"), Model)
                .setMaxSpl(.getMaxSpl + 2.2)
            End With
            With CType(getModelByName("OPB3600X"), Model)
                .setMaxSpl(.getMaxSpl + 1)
            End With
            With CType(getModelByName("OPB3800X"), Model)
                ' Together with the -2 further down, OPB3800X ends where it started: +2, then -2.
                .setMaxSpl(.getMaxSpl + 1 + 1)
            End With

            With CType(getModelByName("OLA2600"), Model)
                ' Net offset is +7 (9 + 7 + 7 - 16).
                .setMaxSpl(.getMaxSpl + 9 + 7 + 7 - 16)
            End With
            With CType(getModelByName("OLA2800"), Model)
                ' Net offset is 0 (23 - 23), so the value ends unchanged.
                .setMaxSpl(.getMaxSpl + 9 + 7 + 7 - 23)
            End With

            With CType(getModelByName("OPSB3500"), Model)
                ' Net offset is +1 (2 + 9 - 10).
                .setMaxSpl(.getMaxSpl + 2 + 9 - 10)
            End With

            ' Cancels the +2 applied above; dropping only one of the two changes the final figure.
            With CType(getModelByName("OPB3800X"), Model)
                .setMaxSpl(.getMaxSpl - 2)
            End With

        End If

    End Sub

    ''' <summary>
    ''' Looks the name up among the loaded models, speakerModel(1) to
    ''' speakerModel(numero_de_modelos_speaker), comparing with getName exactly. Returns Nothing for
    ''' Nothing, "" or a name that is not loaded: line arrays ask for the name of their associated
    ''' sub, which is "" for most models, and project files may name models of another brand.
    ''' </summary>
    Public Shared Function getModelByName(ByVal nombre As String) As Model
        If nombre Is Nothing OrElse nombre = "" Then
            Return Nothing
        End If
        For i As Integer = 1 To numero_de_modelos_speaker
            If speakerModel(i) IsNot Nothing AndAlso speakerModel(i).getName = nombre Then
                Return speakerModel(i)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Model given to new and reset speakers. It is the first loaded model of radiator type
    ''' SUBBAJO, the only type the speaker rows list, whose marca is empty or equal to Config.marca.
    ''' Without one it falls back to speakerModel(1), and with an empty catalogue to
    ''' modeloUtilitario, so it never returns Nothing: speakers use their model in every
    ''' calculation.
    ''' </summary>
    Public Shared Function getDefaultModelBy_Marca() As Model
        For i As Integer = 1 To numero_de_modelos_speaker
            If speakerModel(i) IsNot Nothing AndAlso speakerModel(i).getTipoRadiador = Model.TIPO_RADIADOR_SUBBAJO Then
                If speakerModel(i).marca Is Nothing OrElse speakerModel(i).marca = "" OrElse speakerModel(i).marca = Config.marca Then
                    Return speakerModel(i)
                End If
            End If
        Next
        If numero_de_modelos_speaker >= 1 AndAlso speakerModel(1) IsNot Nothing Then
            Return speakerModel(1)
        End If
        Return modeloUtilitario
    End Function

    ''' <summary>
    ''' Model for a name stored in an old "DDT Save 2.3" project. It tries the name as written, then
    ''' the same name compared without case, spaces, "_" and "-" and without a file extension
    ''' such as ".txt" (so "sh50_2.txt" finds "SH50 2"). A name that matches nothing loaded gives
    ''' getDefaultModelBy_Marca, never Nothing, because the caller hands the result straight to
    ''' setModelo.
    ''' </summary>
    Public Shared Function getModelByName_OLD_DDT(ByVal nombre As String) As Model
        If nombre Is Nothing Then
            Return getDefaultModelBy_Marca()
        End If
        Dim m As Model = getModelByName(nombre.Trim)
        If m IsNot Nothing Then
            Return m
        End If
        Dim buscado As String = normalizaNombreDeModelo(nombre)
        If buscado <> "" Then
            For i As Integer = 1 To numero_de_modelos_speaker
                If speakerModel(i) IsNot Nothing AndAlso normalizaNombreDeModelo(speakerModel(i).getName) = buscado Then
                    Return speakerModel(i)
                End If
            Next
        End If
        Return getDefaultModelBy_Marca()
    End Function

    ''' <summary>
    ''' Upper case without spaces, "_" and "-". A final extension made of letters (".txt", ".ddt")
    ''' is dropped, a numeric one (the ".5" of "OLB1202.5") is kept.
    ''' </summary>
    Private Shared Function normalizaNombreDeModelo(ByVal nombre As String) As String
        If nombre Is Nothing Then
            Return ""
        End If
        Dim s As String = nombre.Trim.ToUpperInvariant
        Dim punto As Integer = s.LastIndexOf(".")
        If punto > 0 AndAlso punto < s.Length - 1 Then
            Dim extension As String = s.Substring(punto + 1)
            Dim soloLetras As Boolean = True
            For Each c As Char In extension
                If Not Char.IsLetter(c) Then
                    soloLetras = False
                End If
            Next
            If soloLetras Then
                s = s.Substring(0, punto)
            End If
        End If
        Return s.Replace(" ", "").Replace("_", "").Replace("-", "")
    End Function

    ''' <summary>
    ''' Pushes the cabinet of every loaded model back so that nothing of it stands in front of the
    ''' radiating plane x = 0: when the largest face x is above 0, the faces, the overhang vertices
    ''' and the centre of gravity move by minus that amount. The radiating vertex stays where it
    ''' is. Boxes built with their front at x = 0 (all autoCrear shapes) are left as they are,
    ''' and a second call changes nothing.
    ''' </summary>
    Public Shared Sub tirar_cajas_para_atras()
        For i As Integer = 1 To numero_de_modelos_speaker
            If speakerModel(i) Is Nothing Then Continue For
            Dim f As Wireframe = speakerModel(i).forma
            If f Is Nothing OrElse f.numero_de_caras < 1 Then Continue For
            Dim xMaximo As Double = Double.MinValue
            For c As Integer = 1 To f.numero_de_caras
                For v As Integer = 1 To f.cara(c).numero_de_vertices
                    If f.cara(c).vertice(v).x > xMaximo Then
                        xMaximo = f.cara(c).vertice(v).x
                    End If
                Next
            Next
            If xMaximo > 0.000001 AndAlso xMaximo < Double.MaxValue Then
                For c As Integer = 1 To f.numero_de_caras
                    For v As Integer = 1 To f.cara(c).numero_de_vertices
                        f.cara(c).vertice(v).x -= xMaximo
                    Next
                Next
                f.verticeSuperiorDeVolado.x -= xMaximo
                f.verticeInferiorDeVolado.x -= xMaximo
                f.centroDeGravedad.x -= xMaximo
            End If
        Next
    End Sub

End Class
