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

End Class
