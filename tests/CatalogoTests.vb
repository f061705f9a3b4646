''' <summary>
''' The speaker-model catalogue: what the program loads at its start, and the readers
''' that bring model data and bumper meshes into the places the calculation and the view read.
''' </summary>
Public Class CatalogoTests

    ''' <summary>
    ''' A free slot above the catalogue for the readers to fill; getModelByName never looks there.
    ''' </summary>
    Private Const ranura As Integer = 100

    ''' <summary>
    ''' Model data in the compact layout UTILITARIO's Button13 writes: reduction of band f is -f,
    ''' pattern of band f at yaw y is f * 100 + y; with the max SPL line first when given.
    ''' </summary>
    Private Shared Function TextoCompacto(maxSpl As String) As IO.StringReader
        Dim s As New Text.StringBuilder
        If maxSpl IsNot Nothing Then s.AppendLine(maxSpl)
        For f = 1 To 31
            s.AppendLine((-f).ToString)
        Next
        For f = 1 To 31
            For y = 0 To 72
                s.AppendLine((f * 100 + y).ToString)
            Next
        Next
        Return New IO.StringReader(s.ToString)
    End Function

    ''' <summary>
    ''' The bands, rolls and yaws that Speakers reads as modelo.reduccion_frecuencia(f) and
    ''' modelo.patron(f, roll, yaw); the compact row goes to every roll.
    ''' </summary>
    Private Shared Sub DatosCompactosEn(m As Model)
        Assert.Equal(-1.0, m.reduccion_frecuencia(1))
        Assert.Equal(-31.0, m.reduccion_frecuencia(31))
        Assert.Equal(100.0, m.patron(1, 0, 0))
        Assert.Equal(572.0, m.patron(5, 36, 72))
        Assert.Equal(3140.0, m.patron(31, 18, 40))
    End Sub

    <Fact>
    Public Sub ElCatalogoDeArranqueTraeLosModelosDeLaMarcaEnSuOrdenConSusMaximos()
        EnUI(Sub()
                 Dim nombres = {"OLA2600", "OLA2800", "OLB602", "OLB1202.5", "OPSB3500", "OPB3600X", "OPB3800X",
                                "OLS1118", "OLA2060", "OLS4800", "OLS8500", "OPB404X", "OPSB3200X", "OPSB3504X",
                                "OPSB7500X", "OPSB7800X", "OPSB8500X", "OPSB8800X", "OPSB3804X"}
                 Assert.Equal("ixdezo", Config.marca)
                 Assert.Equal(nombres.Length, Models.numero_de_modelos_speaker)
                 For i = 1 To nombres.Length
                     Assert.Equal(nombres(i - 1), CStr(Models.speakerModel(i).getName))
                 Next
                 ' setMaxSpls adds its offsets once on top of the loaders' figures.
                 Dim maximos As New Dictionary(Of String, Double) From {
                     {"OLA2600", 105}, {"OLA2800", 101}, {"OLB602", 100.2}, {"OLB1202.5", 101.2},
                     {"OPB3600X", 108}, {"OPB3800X", 109.3}, {"OPSB3500", 107}, {"OLA2060", 98}}
                 For Each par In maximos
                     Assert.Equal(par.Value, CDbl(Models.getModelByName(par.Key).getMaxSpl), 9)
                 Next
                 ' The line-array box takes its bumper mesh from the shared resource.
                 Assert.Equal(10, Models.speakerModel(1).bumperMesh.numeroDeLineas)
                 Assert.Equal("bumper", Models.speakerModel(1).bumperMesh.linea(1).layer)
             End Sub)
    End Sub

    <Fact>
    Public Sub ElLectorV1LlenaReduccionesYPatronYSaltaLaLineaDeMaximo()
        Try
            Models.speakerModel(ranura) = New Model("prueba")
            Models.speakerModel(ranura).setMaxSpl(123.0)
            Models.lee_txt_y_cargalo_a_modelo_caja_numero(TextoCompacto(Nothing), ranura)
            DatosCompactosEn(Models.speakerModel(ranura))

            ' Several loaders hand this reader a text that starts with its max SPL line.
            Models.speakerModel(ranura) = New Model("prueba")
            Models.speakerModel(ranura).setMaxSpl(123.0)
            Models.lee_txt_y_cargalo_a_modelo_caja_numero(TextoCompacto("117.5"), ranura)
            DatosCompactosEn(Models.speakerModel(ranura))
            Assert.Equal(123.0, CDbl(Models.speakerModel(ranura).getMaxSpl))
        Finally
            Models.speakerModel(ranura) = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub ElLectorV2TomaElMaximoDeLaPrimeraLineaYLuegoLosDatos()
        Try
            Models.speakerModel(ranura) = New Model("prueba")
            Models.lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(TextoCompacto("117.5"), ranura)
            Assert.Equal(117.5, CDbl(Models.speakerModel(ranura).getMaxSpl))
            DatosCompactosEn(Models.speakerModel(ranura))
        Finally
            Models.speakerModel(ranura) = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub ElLectorDeMallaCargaLineasYTriangulosEnLaMalla()
        Dim texto = String.Join(vbCrLf, {
            "DIRECTFM100", "lineas", "2",
            "0.02", "0.3", "0", "-0.5", "0.3", "0", "bumper",
            "1", "2", "3", "4", "5", "6", "eje",
            "triangulos", "1",
            "0", "0", "0", "1", "0", "0", "0", "1", "0.25", "placa", "10", "20", "30"})
        Dim m As New Mesh
        Models.leeMeshYCargaloAMesh(New IO.StringReader(texto), m)
        Assert.Equal(2, m.numeroDeLineas)
        Assert.Equal(-0.5, m.linea(1).vertice2.x)
        Assert.Equal(0.3, m.linea(1).vertice1.y)
        Assert.Equal("bumper", m.linea(1).layer)
        Assert.Equal(6.0, m.linea(2).vertice2.z)
        Assert.Equal("eje", m.linea(2).layer)
        Assert.Equal(1, m.numeroDeTriangulos)
        Assert.Equal(1.0, m.tr(1).p(2).x)
        Assert.Equal(0.25, m.tr(1).p(3).z)
        Assert.Equal("placa", m.tr(1).layer)
        Assert.Equal(30.0, m.tr(1).b)
    End Sub
End Class
