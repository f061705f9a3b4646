''' <summary>
''' The rules of smaller parts: report images, the floor-point mode, the mic figure, the balloon sphere and the 3D view's text measure.
''' </summary>
Public Class PiezasTests

    ''' <summary>
    ''' Images of widths 1, 2 and 3 make each image recognisable after a removal shifts the others
    ''' down.
    ''' </summary>
    <Fact>
    Public Sub BorrarUnaImagenDelReporteCorreLasSiguientesYLaPortadaLaSigue()
        EnUI(Sub()
                 datosReporte.reset()
                 Try
                     For ancho = 1 To 3
                         ' Each bitmap is disposed right after it is handed over, yet widths 2 and
                         ' 3 are read back later, so recibeImagen must keep its own bitmap.
                         Using b As New Bitmap(ancho, 1)
                             datosReporte.recibeImagen(b)
                         End Using
                     Next
                     ' Comment 3 and main-image number 3 both mark the third image as the cover.
                     datosReporte.recibeComentario(3, "portada")
                     datosReporte.numeroDeImagenPrincipal = 3

                     ' Removing image 1 moves images 2 and 3 into slots 1 and 2 and carries the
                     ' comment along with its image. The cover number drops from 3 to 2, so it
                     ' still points at the same picture.
                     datosReporte.borraImagen(1)
                     Assert.Equal(2, datosReporte.numeroDeImagenes)
                     Assert.Equal(2, datosReporte.imagen(1).Width)
                     Assert.Equal(3, datosReporte.imagen(2).Width)
                     Assert.Equal("portada", datosReporte.comentario(2))
                     Assert.Equal(2, datosReporte.numeroDeImagenPrincipal)

                     ' The spinner shows 0 with no image: nothing is removed.
                     datosReporte.borraImagen(0)
                     Assert.Equal(2, datosReporte.numeroDeImagenes)

                     ' Removing the cover image itself sets the main-image number to 0.
                     datosReporte.borraImagen(2)
                     Assert.Equal(1, datosReporte.numeroDeImagenes)
                     Assert.Equal(0, datosReporte.numeroDeImagenPrincipal)
                 Finally
                     datosReporte.reset()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub ElPuntoDePisoGuardaUnaCopiaYMideLaDistanciaDesdeElClicAnterior()
        EnUI(Sub()
                 ' Both shared points are copied by value before the test, so the Finally block
                 ' can restore them.
                 Dim memoria As New punto3d
                 memoria.setPoint3d(datosModoPuntoPiso.pMemoria)
                 Dim candidato As New punto3d
                 candidato.setPoint3d(datosModoPuntoPiso.pCandidato)
                 Try
                     datosModoPuntoPiso.reset()
                     datosModoPuntoPiso.pCandidato.setXYZ(1, 2, 3)
                     ' The first stored point has no earlier click to measure from, so the
                     ' distance stays 0.
                     datosModoPuntoPiso.guardaCandidatoEnMemoria()
                     Assert.Equal(0.0, datosModoPuntoPiso.ultimaDistanciaMedida)

                     ' The view moves the candidate in place; the stored point must not follow.
                     datosModoPuntoPiso.pCandidato.setXYZ(4, 6, 3)
                     Assert.Equal(1.0, datosModoPuntoPiso.pMemoria.x)
                     ' From (1,2,3) to (4,6,3) the distance is sqrt(3² + 4²) = 5. The memory then
                     ' takes the new point, and two clicks are counted.
                     datosModoPuntoPiso.guardaCandidatoEnMemoria()
                     Assert.Equal(5.0, datosModoPuntoPiso.ultimaDistanciaMedida, 9)
                     Assert.Equal(4.0, datosModoPuntoPiso.pMemoria.x)
                     Assert.Equal(6.0, datosModoPuntoPiso.pMemoria.y)
                     Assert.Equal(2, datosModoPuntoPiso.numeroDePuntosClickeados)
                 Finally
                     datosModoPuntoPiso.reset()
                     datosModoPuntoPiso.pMemoria.setPoint3d(memoria)
                     datosModoPuntoPiso.pCandidato.setPoint3d(candidato)
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub LaFiguraDelMicSeColocaEnSuUbicacionSinAcumularMovimientos()
        Dim figura As New ImagenAntigua
        figura.numero_de_lineas = 1
        figura.linea(1).vertice1.setXYZ(0.15, 0, 0)
        figura.linea(1).vertice2.setXYZ(0.15, 0, -1.7)
        figura.setUbicacionXYZ(2, 3, 4)
        figura.actualizar_puntos()
        ' After placing the figure at (2,3,4), moving it to x = 10 and refreshing gives p1 =
        ' (10.15, 3, 4) and p2.z = 4 - 1.7 = 2.3. This shows the p points are rebuilt from the
        ' local vertices plus the current location, and the local vertex x stays 0.15.
        figura.setUbicacion_X(10)
        figura.actualizar_puntos()
        Assert.Equal(10.15, figura.linea(1).p1.x, 9)
        Assert.Equal(3.0, figura.linea(1).p1.y, 9)
        Assert.Equal(4.0, figura.linea(1).p1.z, 9)
        Assert.Equal(2.3, figura.linea(1).p2.z, 9)
        Assert.Equal(0.15, figura.linea(1).vertice1.x)
    End Sub

    <Fact>
    Public Sub LaEsferaDeGlobosCubreLaEsferaUnidadConCarasHaciaAfuera()
        Dim esfera As New icoesfera_
        ' inicializar must produce 1280 triangles, and every vertex of every triangle must lie on
        ' the unit sphere to 9 decimals.
        esfera.inicializar()
        Assert.Equal(1280, esfera.numeroDeTriangulos)
        Dim volumen As Double = 0
        For n = 1 To esfera.numeroDeTriangulos
            Dim t = esfera.triangulo(n)
            For Each v In {t.v1, t.v2, t.v3}
                Assert.Equal(1.0, Math.Sqrt(v.x * v.x + v.y * v.y + v.z * v.z), 9)
            Next
            ' Signed volume of the cone from the centre: positive when the face looks outward.
            Dim cono = (t.v1.x * (t.v2.y * t.v3.z - t.v2.z * t.v3.y) -
                        t.v1.y * (t.v2.x * t.v3.z - t.v2.z * t.v3.x) +
                        t.v1.z * (t.v2.x * t.v3.y - t.v2.y * t.v3.x)) / 6
            ' A positive cone volume means each face is wound counter-clockwise when seen from
            ' outside. Summed over all faces, the cones give the enclosed volume, which must fall
            ' between 4.0 and 4/3 pi.
            Assert.True(cono > 0)
            volumen += cono
        Next
        ' A closed surface just inside the unit sphere (4/3 pi = 4.19).
        Assert.InRange(volumen, 4.0, 4.19)
    End Sub

    <Fact>
    Public Sub LaMedidaDelTextoCreceConElTexto()
        ' The QFont is built from a 12-point sans-serif font, and Measure returns the size of the
        ' given string in that font.
        Dim q As New QuickFont.QFont(New Font(FontFamily.GenericSansSerif, 12))
        Dim corto = q.Measure("12 dB")
        Dim largo = q.Measure("12 dB  120.5 dB")
        Assert.True(corto.Width > 0 AndAlso corto.Height > 0)
        ' The longer string must measure wider, while both single-line strings keep the same
        ' height to one decimal place.
        Assert.True(largo.Width > corto.Width)
        Assert.Equal(corto.Height, largo.Height, 1)
    End Sub
End Class
