''' <summary>
''' The rules under every calculation: Calculador's rotations and distances, the SPL to colour
''' scale of the views and the level reduction of the signal type.
''' </summary>
Public Class CalculoBaseTests

    Private Shared Sub IgualPunto(x As Double, y As Double, z As Double, p As punto3d)
        Assert.Equal(x, p.x, 9)
        Assert.Equal(y, p.y, 9)
        Assert.Equal(z, p.z, 9)
    End Sub

    <Fact>
    Public Sub LasRotacionesGiranUnCuartoDeVueltaSobreSuEjeYSeDeshacenEnOrdenInverso()
        ' z and y add the angle in their plane, x subtracts it; the axis coordinate stays.
        IgualPunto(0, 3, 5, Calculador.rotar_en_z(New punto3d(3, 0, 5), 90))
        IgualPunto(0, 2, 3, Calculador.rotar_en_y(New punto3d(3, 2, 0), 90))
        IgualPunto(7, 0, -3, Calculador.rotar_en_x(New punto3d(7, 3, 0), 90))

        ' Wireframe turns by x, y, z and finds the angle to a point by undoing z (as 360 - z), y, x.
        Dim p As New punto3d(1.5, -2, 0.7)
        Dim girado = Calculador.rotar_en_z(Calculador.rotar_en_y(Calculador.rotar_en_x(p, 30), -50), 120)
        Dim vuelta = Calculador.rotar_en_x(Calculador.rotar_en_y(Calculador.rotar_en_z(girado, 360 - 120), 50), -30)
        IgualPunto(1.5, -2, 0.7, vuelta)
        IgualPunto(1.5, -2, 0.7, p)
    End Sub

    <Fact>
    Public Sub LaDistanciaEsEuclidiaYNuncaCeroEntrePuntosCoincidentes()
        Assert.Equal(13.0, Calculador.distancia_3d(New punto3d(1, 2, 3), New punto3d(4, 6, 15)), 9)
        Assert.Equal(13.0, funciones.distancia3d(1, 2, 3, 4, 6, 15), 9)
        ' The level falls with the log of the distance, so a speaker at the point must not give 0.
        Assert.Equal(0.0001, Calculador.distancia_3d(New punto3d(2, 2, 2), New punto3d(2, 2, 2)))
        Assert.Equal(0.0001, funciones.distancia3d(2, 2, 2, 2, 2, 2))
    End Sub

    <Fact>
    Public Sub LaEscalaDeColoresVaDelAzulAlRojoSobreElRangoDinamico()
        EnUI(Sub()
                 Dim minimo = Config.minimoSplParaColores
                 Dim rango = Config.rangoDinamicoParaListaDeColoresSPL
                 Try
                     Config.minimoSplParaColores = 40
                     Config.rangoDinamicoParaListaDeColoresSPL = 60
                     ' inicializar stretched the 476 base colours over 976 slots.
                     Assert.Equal(976, Colores_de_spl.numeroDeColorMaximo2)
                     Assert.Equal(488, CInt(Colores_de_spl.get_indice_de_color_from_spl(70)))
                     Assert.Equal(1, CInt(Colores_de_spl.get_indice_de_color_from_spl(40)))
                     Assert.Equal(976, CInt(Colores_de_spl.get_indice_de_color_from_spl(100)))
                     ' Below the minimum the darkest blue, above minimum + range the darkest red.
                     Assert.Equal(Colores_de_spl.color_spl(0).ToArgb, CType(Colores_de_spl.get_color_from_spl(12), Color).ToArgb)
                     Assert.Equal(Colores_de_spl.color_spl(475).ToArgb, CType(Colores_de_spl.get_color_from_spl(150), Color).ToArgb)
                     Assert.Equal(255, CType(Colores_de_spl.get_color_from_spl(55), Color).A)
                 Finally
                     Config.minimoSplParaColores = minimo
                     Config.rangoDinamicoParaListaDeColoresSPL = rango
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub RedondearAMultiplosDeDbDaElMismoColorATodoElEscalon()
        EnUI(Sub()
                 Dim minimo = Config.minimoSplParaColores
                 Dim rango = Config.rangoDinamicoParaListaDeColoresSPL
                 Try
                     Config.minimoSplParaColores = 40
                     Config.rangoDinamicoParaListaDeColoresSPL = 60
                     Colores_de_spl.redondearAMultiploDB = True
                     Colores_de_spl.multiplodBParaRedondear = 5
                     Dim escalon = CInt(Colores_de_spl.get_indice_de_color_from_spl(65))
                     Assert.Equal(407, escalon)
                     Assert.Equal(escalon, CInt(Colores_de_spl.get_indice_de_color_from_spl(67.4)))
                     Assert.Equal(escalon, CInt(Colores_de_spl.get_indice_de_color_from_spl(62.6)))
                 Finally
                     Colores_de_spl.redondearAMultiploDB = False
                     Colores_de_spl.multiplodBParaRedondear = 1
                     Config.minimoSplParaColores = minimo
                     Config.rangoDinamicoParaListaDeColoresSPL = rango
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub ElTipoDeSenalRebajaElNivelYUnTipoDesconocidoDejaLaRebajaAnterior()
        EnUI(Sub()
                 Dim tipo = Config.SignalType
                 Try
                     Config.setSignalType(Config.SIGNAL_TYPE_PROGRAM_FLAG)
                     Assert.Equal(-3, CInt(Config.reduccionPorSignalType))
                     Config.setSignalType(Config.SIGNAL_TYPE_CONTINOUS_FLAG)
                     Assert.Equal(-6, CInt(Config.reduccionPorSignalType))
                     Config.setSignalType(7)
                     Assert.Equal(7, Config.SignalType)
                     Assert.Equal(-6, CInt(Config.reduccionPorSignalType))
                     Config.setSignalType(Config.SIGNAL_TYPE_PEAK_FLAG)
                     Assert.Equal(0, CInt(Config.reduccionPorSignalType))
                 Finally
                     Config.setSignalType(tipo)
                 End Try
             End Sub)
    End Sub
End Class
