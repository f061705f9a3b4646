''' <summary>
''' Models a line array of stacked speaker boxes hung from a bumper, plus two value classes used by
''' the rest of the program: a line with two vertex pairs and a grid of points spanned between four
''' corners. Line_array keeps up to two subs and up to 16 boxes in 1-based arrays. actualizarPuntos
''' turns ubicacion, inclinacionBumper and rotacionBumper into a position for each part, chaining
''' every element off the one placed before it. getCentroDeGravedad and
''' calcularInclinacionSegunBumperPin read that computed geometry, so they must run after
''' actualizarPuntos. Malla_de_spl builds its grid and quads only when cambia_resolucion or
''' actualiza_malla runs.
''' </summary>
Public Class Line_array
    ''' <summary>
    ''' Holds this array's own copy of the bumper pin lines, rotated and moved into world
    ''' coordinates by actualizarPuntos; calcularInclinacionSegunBumperPin reads its vertice2
    ''' points.
    ''' </summary>
    Public puntosBumperMesh As Mesh
    Public numeroMaximoDeCajas As Integer = 16
    ''' <summary>
    ''' Index 0 is allocated but never used; boxes run from 1 to numeroMaximoDeCajas, and only the
    ''' first numeroDeCajas are placed and weighed.
    ''' </summary>
    Public caja(numeroMaximoDeCajas) As Speakers
    ''' <summary>
    ''' Subs use indices 1 and 2 only; numeroDeSubs (0, 1 or 2) picks how many actualizarPuntos
    ''' places under the boxes.
    ''' </summary>
    Public subbajo(2) As Speakers
    Public rotacionBumper As Double = 0
    Public inclinacionBumper As Double = 0
    Public numeroDeCajas As Integer = 0
    Public ubicacion As punto3d
    Public nombre As String
    ''' <summary>
    ''' The constructor sets this to True and reset sets it to False; it is read only through isOn
    ''' and autoCopiarOtroLineArray.
    ''' </summary>
    Private estado As Boolean = True
    Private numeroPorDefectoDeCajas As Integer = 8
    Public numeroDeSubs As Integer = 0
    ''' <summary>
    ''' Used directly as an index into puntosBumperMesh.linea, so it must be a valid line number
    ''' before calcularInclinacionSegunBumperPin is called.
    ''' </summary>
    Public puntoDeBumperSeleccionado As Integer = 0
    ''' <summary>
    ''' Fills all 16 box slots and both sub slots up front, so later code can index any of them
    ''' without checking for Nothing.
    ''' </summary>
    Public Sub New()
        ubicacion = New punto3d
        ubicacion.z = 5
        numeroDeCajas = numeroPorDefectoDeCajas
        puntosBumperMesh = New Mesh
        For j As Integer = 1 To numeroMaximoDeCajas
            caja(j) = New Speakers(1)
            caja(j).setOn(True)
            caja(j).set_crossover_On(False)
        Next
        subbajo(1) = New Speakers(1)
        subbajo(1).setOn(True)
        subbajo(1).set_crossover_On(False)
        subbajo(2) = New Speakers(1)
        subbajo(2).setOn(True)
        subbajo(2).set_crossover_On(False)
        estado = True
    End Sub
    ''' <summary>
    ''' Weight-averages each placed sub's and box's centroid. With 8 boxes of 50 kg and no subs the
    ''' divisor is 400 and the result is the plain mean of the 8 centroids.
    ''' </summary>
    Public Function getCentroDeGravedad()
        Dim cdg As New punto3d
        Dim pesoDeSubs = getPesoTotalBumper()
        For j As Integer = 1 To numeroDeSubs
            cdg.x += (subbajo(j).forma.centroDeGravedad.x) * subbajo(j).modelo.getPesoKg
            cdg.y += (subbajo(j).forma.centroDeGravedad.y) * subbajo(j).modelo.getPesoKg
            cdg.z += (subbajo(j).forma.centroDeGravedad.z) * subbajo(j).modelo.getPesoKg
        Next
        For j As Integer = 1 To numeroDeCajas
            cdg.x += (caja(j).forma.centroDeGravedad.x) * caja(j).modelo.getPesoKg
            cdg.y += (caja(j).forma.centroDeGravedad.y) * caja(j).modelo.getPesoKg
            cdg.z += (caja(j).forma.centroDeGravedad.z) * caja(j).modelo.getPesoKg
        Next
        cdg.x /= pesoDeSubs
        cdg.y /= pesoDeSubs
        cdg.z /= pesoDeSubs
        Return cdg
    End Function
    Public Function isOn()
        Return estado
    End Function
    Public Sub setOn(ByVal b As Boolean)
        estado = b
    End Sub
    ''' <summary>
    ''' Multiplies the counts by the weight of box 1 and sub 1 only, so it matches the real sum only
    ''' while every box shares one model, as recibeModeloCajas sets up.
    ''' </summary>
    Public Function getPesoTotalBumper()
        Dim peso As Double
        peso = numeroDeCajas * caja(1).modelo.getPesoKg
        peso += numeroDeSubs * subbajo(1).modelo.getPesoKg
        Return peso
    End Function
    ''' <summary>
    ''' Order matters: each element reads pInferiorDeVolado from the element below it, and that
    ''' value is only current after that element's actualizar_wireframe call.
    ''' </summary>
    Public Sub actualizarPuntos()
        'Aquí hay que tener en cuenta que estamos trabajando con un array de 1 solo modelo (de caja)
        Dim aux, m1 As Mesh
        Dim j, k, kk As Integer
        Dim puntoInferior, vectorDesplazamiento As punto3d
        ' La nomenclatura de los puntos que indican los "volados":
        '       - pSuperiorDeVolado: es un punto que marca el desplazamiento necesario para colocar cada caja encima de la inmediatamente anterior
        '       - pInferiorDeVolado: es un punto que marca el desplazamiento necesario para rotar una caja sobre su arista inferior.
        ' Los pInferiorDeVolado y pSuperiorDeVolado tienen coordenadas Z = 0 y tienen coordenadas relativas respecto del punto de giro.
        ' Para hacerlos absolutos debemos sumarles a ambos las coordenadas absolutas de nuestro punto de giro.
        If puntoDeBumperSeleccionado > 1 Then
        End If
        puntoInferior = New punto3d
        vectorDesplazamiento = New punto3d
        ' Subs hang first, directly at ubicacion, and the boxes start from the lowest sub's lower
        ' point.
        If numeroDeSubs = 1 Then
            subbajo(1).modelo = Models.getModelByName(caja(1).modelo.nombreDeMiSubAsociado_cajaTipoLineArray)
            subbajo(1).forma.ubicacion.x = ubicacion.x
            subbajo(1).forma.ubicacion.y = ubicacion.y
            subbajo(1).forma.ubicacion.z = ubicacion.z
            subbajo(1).forma.setRotacion_y(inclinacionBumper)
            subbajo(1).forma.setRotacion_z(rotacionBumper)
            subbajo(1).actualizar_wireframe()
            ' The shift equals ubicacion minus pInferiorDeVolado, so subtracting it moves the sub
            ' until its location equals its previous lower point; the wireframe is then rebuilt so
            ' pInferiorDeVolado is correct for the next element.
            vectorDesplazamiento.x = subbajo(1).forma.ubicacion.x - subbajo(1).forma.pInferiorDeVolado.x
            vectorDesplazamiento.y = subbajo(1).forma.ubicacion.y - subbajo(1).forma.pInferiorDeVolado.y
            vectorDesplazamiento.z = subbajo(1).forma.ubicacion.z - subbajo(1).forma.pInferiorDeVolado.z
            subbajo(1).forma.ubicacion.x = subbajo(1).forma.ubicacion.x - vectorDesplazamiento.x
            subbajo(1).forma.ubicacion.y = subbajo(1).forma.ubicacion.y - vectorDesplazamiento.y
            subbajo(1).forma.ubicacion.z = subbajo(1).forma.ubicacion.z - vectorDesplazamiento.z
            subbajo(1).actualizar_wireframe()
            puntoInferior.x = subbajo(1).forma.pInferiorDeVolado.x
            puntoInferior.y = subbajo(1).forma.pInferiorDeVolado.y
            puntoInferior.z = subbajo(1).forma.pInferiorDeVolado.z
        ElseIf numeroDeSubs = 2 Then
            subbajo(1).modelo = Models.getModelByName(caja(1).modelo.nombreDeMiSubAsociado_cajaTipoLineArray)
            subbajo(1).forma.ubicacion.x = ubicacion.x
            subbajo(1).forma.ubicacion.y = ubicacion.y
            subbajo(1).forma.ubicacion.z = ubicacion.z
            subbajo(1).forma.setRotacion_y(inclinacionBumper)
            subbajo(1).forma.setRotacion_z(rotacionBumper)
            subbajo(1).actualizar_wireframe()
            vectorDesplazamiento.x = subbajo(1).forma.ubicacion.x - subbajo(1).forma.pInferiorDeVolado.x
            vectorDesplazamiento.y = subbajo(1).forma.ubicacion.y - subbajo(1).forma.pInferiorDeVolado.y
            vectorDesplazamiento.z = subbajo(1).forma.ubicacion.z - subbajo(1).forma.pInferiorDeVolado.z
            subbajo(1).forma.ubicacion.x = subbajo(1).forma.ubicacion.x - vectorDesplazamiento.x
            subbajo(1).forma.ubicacion.y = subbajo(1).forma.ubicacion.y - vectorDesplazamiento.y
            subbajo(1).forma.ubicacion.z = subbajo(1).forma.ubicacion.z - vectorDesplazamiento.z
            subbajo(1).actualizar_wireframe()
            puntoInferior.x = subbajo(1).forma.pInferiorDeVolado.x
            puntoInferior.y = subbajo(1).forma.pInferiorDeVolado.y
            puntoInferior.z = subbajo(1).forma.pInferiorDeVolado.z

            ' The second sub starts at the first sub's lower point and then gets the same shift.
            subbajo(2).modelo = Models.getModelByName(caja(1).modelo.nombreDeMiSubAsociado_cajaTipoLineArray)
            subbajo(2).forma.setRotacion_y(inclinacionBumper)
            subbajo(2).forma.setRotacion_z(rotacionBumper)
            subbajo(2).forma.ubicacion.x = subbajo(1).forma.pInferiorDeVolado.x
            subbajo(2).forma.ubicacion.y = subbajo(1).forma.pInferiorDeVolado.y
            subbajo(2).forma.ubicacion.z = subbajo(1).forma.pInferiorDeVolado.z
            subbajo(2).actualizar_wireframe()
            vectorDesplazamiento.x = subbajo(2).forma.ubicacion.x - subbajo(2).forma.pInferiorDeVolado.x
            vectorDesplazamiento.y = subbajo(2).forma.ubicacion.y - subbajo(2).forma.pInferiorDeVolado.y
            vectorDesplazamiento.z = subbajo(2).forma.ubicacion.z - subbajo(2).forma.pInferiorDeVolado.z
            subbajo(2).forma.ubicacion.x = subbajo(2).forma.ubicacion.x - vectorDesplazamiento.x
            subbajo(2).forma.ubicacion.y = subbajo(2).forma.ubicacion.y - vectorDesplazamiento.y
            subbajo(2).forma.ubicacion.z = subbajo(2).forma.ubicacion.z - vectorDesplazamiento.z
            subbajo(2).actualizar_wireframe()
            puntoInferior.x = subbajo(2).forma.pInferiorDeVolado.x
            puntoInferior.y = subbajo(2).forma.pInferiorDeVolado.y
            puntoInferior.z = subbajo(2).forma.pInferiorDeVolado.z
        Else
            ' With no subs the first box hangs straight from the array's own location.
            puntoInferior.x = ubicacion.x
            puntoInferior.y = ubicacion.y
            puntoInferior.z = ubicacion.z
        End If
        ' Colocamos la primera caja de las arrayadas:
        caja(1).forma.ubicacion.x = puntoInferior.x
        caja(1).forma.ubicacion.y = puntoInferior.y
        caja(1).forma.ubicacion.z = puntoInferior.z

        caja(1).forma.setRotacion_y(inclinacionBumper)
        caja(1).forma.setRotacion_z(rotacionBumper)
        caja(1).actualizar_wireframe()
        ' Box 1 gets the same shift as the subs, so it ends up hanging from puntoInferior.
        vectorDesplazamiento.x = caja(1).forma.ubicacion.x - caja(1).forma.pInferiorDeVolado.x
        vectorDesplazamiento.y = caja(1).forma.ubicacion.y - caja(1).forma.pInferiorDeVolado.y
        vectorDesplazamiento.z = caja(1).forma.ubicacion.z - caja(1).forma.pInferiorDeVolado.z
        caja(1).forma.ubicacion.x = caja(1).forma.ubicacion.x - vectorDesplazamiento.x
        caja(1).forma.ubicacion.y = caja(1).forma.ubicacion.y - vectorDesplazamiento.y
        caja(1).forma.ubicacion.z = caja(1).forma.ubicacion.z - vectorDesplazamiento.z
        caja(1).actualizar_wireframe()

        ' Colocamos las cajas siguientes:
        For k = 2 To numeroDeCajas
            ' Tilts add up down the array. With a bumper tilt of 5 and per-box angles 2 and 3, box
            ' 2 sits at 7 and box 3 at 10.
            caja(k).forma.setRotacion_y(caja(k).forma.inclinacionDeCajaLineArray + caja(k - 1).forma.getRotacion_y)
            caja(k).forma.setRotacion_z(rotacionBumper)
            ' Uses the previous box model's lower vertex with x and y negated as the local offset,
            ' before rotating it into the current box's orientation.
            puntoInferior.x = -caja(k - 1).modelo.forma.verticeInferiorDeVolado.x
            puntoInferior.y = -caja(k - 1).modelo.forma.verticeInferiorDeVolado.y
            puntoInferior.z = caja(k - 1).modelo.forma.verticeInferiorDeVolado.z
            puntoInferior = rotar_en_y(puntoInferior, caja(k).forma.getRotacion_y)
            puntoInferior = rotar_en_z(puntoInferior, caja(k).forma.getRotacion_z)
            ' The rotated offset is added to the previous box's lower point, giving the new box's
            ' location.
            puntoInferior.autoSumaPunto(caja(k - 1).forma.pInferiorDeVolado)
            caja(k).forma.setUbicacion(puntoInferior)
            caja(k).actualizar_wireframe()
        Next

        ' m1 and puntosBumperMesh are the same object. Coordinates are copied line by line from
        ' the model mesh, which these loops only read, and m1 needs at least aux.numeroDeLineas
        ' lines.
        aux = caja(1).modelo.puntosBumperMesh
        m1 = puntosBumperMesh
        puntosBumperMesh.numeroDeLineas = aux.numeroDeLineas
        For j = 1 To aux.numeroDeLineas
            m1.linea(j).vertice1.x = aux.linea(j).vertice1.x
            m1.linea(j).vertice1.y = aux.linea(j).vertice1.y
            m1.linea(j).vertice1.z = aux.linea(j).vertice1.z
            m1.linea(j).vertice2.x = aux.linea(j).vertice2.x
            m1.linea(j).vertice2.y = aux.linea(j).vertice2.y
            m1.linea(j).vertice2.z = aux.linea(j).vertice2.z
        Next
        ' Rotates in y (inclination) before z (rotation), the same order the boxes use.
        For k = 1 To m1.numeroDeLineas
            m1.linea(k).vertice1 = rotar_en_y(m1.linea(k).vertice1, inclinacionBumper)
            m1.linea(k).vertice1 = rotar_en_z(m1.linea(k).vertice1, rotacionBumper)
            m1.linea(k).vertice2 = rotar_en_y(m1.linea(k).vertice2, inclinacionBumper)
            m1.linea(k).vertice2 = rotar_en_z(m1.linea(k).vertice2, rotacionBumper)
        Next
        ' The translation comes last so the rotation above happens about the local origin.
        For kk = 1 To m1.numeroDeLineas
            m1.linea(kk).vertice1.x += ubicacion.x
            m1.linea(kk).vertice1.y += ubicacion.y
            m1.linea(kk).vertice1.z += ubicacion.z
            m1.linea(kk).vertice2.x += ubicacion.x
            m1.linea(kk).vertice2.y += ubicacion.y
            m1.linea(kk).vertice2.z += ubicacion.z
        Next
    End Sub
    ''' <summary>
    ''' Returns a tilt angle from the centre of gravity measured relative to the selected pin. It
    ''' leaves rotacionBumper and inclinacionBumper at 0 and the parts placed at the shifted
    ''' location, so callers must set the angles and call actualizarPuntos again.
    ''' </summary>
    Public Function calcularInclinacionSegunBumperPin()
        Dim ubi As New punto3d
        Dim inclinacionElegida As Double = 0
        Dim pTemp As New punto3d
        ubi.setPoint3d(ubicacion)
        pTemp.setPoint3d(puntosBumperMesh.linea(puntoDeBumperSeleccionado).vertice2)
        ' Subtracts the pin's world position, which comes from the last actualizarPuntos call, so
        ' the array's location moves by minus that pin's offset.
        ubicacion.x -= pTemp.x
        ubicacion.y -= pTemp.y
        ubicacion.z -= pTemp.z
        ' Both angles are zeroed so the centre of gravity is measured on the untilted array.
        rotacionBumper = 0
        inclinacionBumper = 0
        actualizarPuntos()
        pTemp.setPoint3d(getCentroDeGravedad)
        ' Both signs use the same formula, and x = 0 returns 0. For x = 2 and z = 2, Atan gives
        ' about 0.785 rad before sexagesimal is applied.
        If pTemp.x > 0 Then
            inclinacionElegida = sexagesimal(Math.Atan(pTemp.x / pTemp.z))
        ElseIf pTemp.x < 0 Then
            inclinacionElegida = sexagesimal(Math.Atan(pTemp.x / pTemp.z))
        ElseIf pTemp.x = 0 Then
        End If
        ' Only ubicacion is put back; the part geometry and the mesh keep the shifted, unrotated
        ' state.
        ubicacion.x = ubi.x
        ubicacion.y = ubi.y
        ubicacion.z = ubi.z
        Return inclinacionElegida
    End Function
    ''' <summary>
    ''' Restores the location, angles and default box count, and clears per-box tilt for those
    ''' default boxes only. Subs and nombre are not touched and no geometry is recomputed.
    ''' </summary>
    Public Sub reset()
        ubicacion.x = 0
        ubicacion.y = 0
        ubicacion.z = 5
        rotacionBumper = 0
        inclinacionBumper = 0
        numeroDeCajas = numeroPorDefectoDeCajas
        For k = 1 To numeroDeCajas
            caja(k).forma.inclinacionDeCajaLineArray = 0
        Next
        estado = False
    End Sub
    ''' <summary>
    ''' Older placement that starts box 1 from ubicacion plus its upper vertex (z negated, rotated
    ''' in y only) and chains the rest from upper vertices; actualizarPuntos uses lower vertices
    ''' instead.
    ''' </summary>
    Public Sub actualizarPuntos2DEPRECATED()
        Dim punto As New punto3d
        punto.x = caja(1).modelo.forma.verticeSuperiorDeVolado.x
        punto.y = caja(1).modelo.forma.verticeSuperiorDeVolado.y
        punto.z = -caja(1).modelo.forma.verticeSuperiorDeVolado.z
        punto = rotar_en_y(punto, inclinacionBumper)
        punto.autoSumaPunto(ubicacion)
        caja(1).forma.setUbicacion(punto)


        caja(1).forma.setRotacion_y(inclinacionBumper)
        caja(1).forma.setRotacion_z(rotacionBumper)
        caja(1).actualizar_wireframe()
        For k = 2 To numeroDeCajas
            caja(k).forma.setRotacion_y(caja(k).forma.inclinacionDeCajaLineArray + caja(k - 1).forma.getRotacion_y)
            punto.x = caja(k - 1).modelo.forma.verticeSuperiorDeVolado.x
            punto.y = caja(k - 1).modelo.forma.verticeSuperiorDeVolado.y
            punto.z = -caja(k - 1).modelo.forma.verticeSuperiorDeVolado.z
            punto = rotar_en_y(punto, caja(k).forma.getRotacion_y)
            punto.autoSumaPunto(caja(k - 1).forma.pInferiorDeVolado)
            caja(k).forma.setUbicacion(punto)
            caja(k).forma.setRotacion_z(rotacionBumper)
            caja(k).actualizar_wireframe()
        Next
    End Sub
    ''' <summary>
    ''' Reads l.estado even though it is Private, which works because access is checked per class.
    ''' Only the first l.numeroDeCajas boxes get a model and tilt; for subs only the count is taken.
    ''' </summary>
    Public Sub autoCopiarOtroLineArray(l As Line_array)
        estado = l.estado
        nombre = l.nombre
        ubicacion.setPoint3d(l.ubicacion)
        rotacionBumper = l.rotacionBumper
        inclinacionBumper = l.inclinacionBumper
        numeroDeCajas = l.numeroDeCajas
        For j = 1 To numeroDeCajas
            caja(j).modelo = l.caja(j).modelo
            caja(j).forma.inclinacionDeCajaLineArray = l.caja(j).forma.inclinacionDeCajaLineArray
            caja(j).modelo.nombreDeBumper = l.caja(j).modelo.nombreDeBumper
        Next
        numeroDeSubs = l.numeroDeSubs
        For j = 1 To numeroDeSubs
        Next
        ' Recomputes the geometry so the copied settings take effect immediately.
        actualizarPuntos()
    End Sub
    ''' <summary>
    ''' Returns the model's bumper mesh as stored in the model, not the rotated and moved copy in
    ''' puntosBumperMesh.
    ''' </summary>
    Public Function getMyBumper()
        Return caja(1).modelo.bumperMesh
    End Function
    ''' <summary>
    ''' Gives all 16 slots the same model, which getPesoTotalBumper relies on, and looks up the
    ''' matching sub model by the name the box model stores.
    ''' </summary>
    Public Sub recibeModeloCajas(ByVal m As Model)
        For k = 1 To numeroMaximoDeCajas
            caja(k).modelo = m
        Next

        subbajo(1).modelo = Models.getModelByName(m.nombreDeMiSubAsociado_cajaTipoLineArray)
        subbajo(2).modelo = Models.getModelByName(m.nombreDeMiSubAsociado_cajaTipoLineArray)
    End Sub
End Class

''' <summary>
''' The constructor allocates all four points, so a new Linea never has a Nothing vertex.
''' </summary>
<Serializable()> Public Class Linea
    Public vertice1 As punto3d
    Public vertice2 As punto3d
    Public p1 As punto3d
    Public p2 As punto3d
    Public layer As String
    Public Sub New()
        vertice1 = New punto3d
        vertice2 = New punto3d
        p1 = New punto3d
        p2 = New punto3d
    End Sub
End Class
''' <summary>
''' The grid is numero_de_x by numero_de_y points with 1-based indices, spanned between the four
''' corner fields; each cell becomes a Cuadrilatero_de_malla.
''' </summary>
<Serializable()> Public Class Malla_de_spl
    Public maximo_de_divisiones As Integer = 500
    Public numero_de_x As Integer = 20
    Public numero_de_y As Integer = 20
    ''' <summary>
    ''' These arrays are not serialized, so after deserialization they are Nothing and
    ''' cambia_resolucion must run before use.
    ''' </summary>
    <NonSerialized()> Public p(5, 5) As punto3d
    <NonSerialized()> Public cuadrilatero(5, 5) As Cuadrilatero_de_malla
    Public p_izquierdo_superior As New punto3d
    Public p_derecho_superior As New punto3d
    Public p_izquierdo_inferior As New punto3d
    Public p_derecho_inferior As New punto3d
    ''' <summary>
    ''' The first ReDim and fill are redone inside cambia_resolucion, which also builds the quads
    ''' and the grid.
    ''' </summary>
    Public Sub New()
        Dim i, j As Integer
        numero_de_x = 20
        numero_de_y = 20
        ReDim p(20, 20)
        For i = 1 To numero_de_x
            For j = 1 To numero_de_y
                p(i, j) = New punto3d
            Next
        Next

        cambia_resolucion(20, 20)
    End Sub
    ''' <summary>
    ''' Both resolutions must be at least 2, because actualiza_malla divides each edge by the count
    ''' minus one.
    ''' </summary>
    Public Sub cambia_resolucion(ByVal resX As Integer, ByVal resY As Integer)
        Dim i, j As Integer
        numero_de_x = resX
        numero_de_y = resY
        ReDim p(numero_de_x, numero_de_y)
        ReDim cuadrilatero(numero_de_x, numero_de_y)
        For i = 1 To numero_de_x
            For j = 1 To numero_de_y
                p(i, j) = New punto3d
            Next
        Next
        For i = 1 To numero_de_x
            For j = 1 To numero_de_y
                cuadrilatero(i, j) = New Cuadrilatero_de_malla
            Next
        Next
        actualiza_malla()
    End Sub
    ''' <summary>
    ''' Sets the four corners first, then builds the left and right edges, then each row between
    ''' them, and finally the quads.
    ''' </summary>
    Public Sub actualiza_malla()
        Dim i, j As Integer
        Dim distancia As Double
        Dim vector, vector_unitario As punto3d
        p(1, 1) = p_izquierdo_superior
        p(numero_de_x, 1) = p_derecho_superior
        p(1, numero_de_y) = p_izquierdo_inferior
        p(numero_de_x, numero_de_y) = p_derecho_inferior
        vector = New punto3d
        vector_unitario = New punto3d

        ' The edge step is the corner-to-corner vector split into numero_de_y - 1 parts. With a
        ' vector of (0,4,0) and numero_de_y = 3, the step is (0,2,0), so p(1,2) lies 2 units below
        ' p(1,1).
        For i = 1 To numero_de_y
            vector = Calcula_vector_desde_p1_a_p2(p(1, 1), p(1, numero_de_y))
            distancia = distancia_3d(p(1, 1), p(1, numero_de_y))
            vector_unitario.x = vector.x / (numero_de_y - 1)
            vector_unitario.y = vector.y / (numero_de_y - 1)
            vector_unitario.z = vector.z / (numero_de_y - 1)
            p(1, i).x = p(1, 1).x + (i - 1) * vector_unitario.x
            p(1, i).y = p(1, 1).y + (i - 1) * vector_unitario.y
            p(1, i).z = p(1, 1).z + (i - 1) * vector_unitario.z

            vector = Calcula_vector_desde_p1_a_p2(p(numero_de_x, 1), p(numero_de_x, numero_de_y))
            distancia = distancia_3d(p(numero_de_x, 1), p(numero_de_x, numero_de_y))
            vector_unitario.x = vector.x / (numero_de_y - 1)
            vector_unitario.y = vector.y / (numero_de_y - 1)
            vector_unitario.z = vector.z / (numero_de_y - 1)
            p(numero_de_x, i).x = p(numero_de_x, 1).x + (i - 1) * vector_unitario.x
            p(numero_de_x, i).y = p(numero_de_x, 1).y + (i - 1) * vector_unitario.y
            p(numero_de_x, i).z = p(numero_de_x, 1).z + (i - 1) * vector_unitario.z
            'recorro la linea p(1,i) hasta p(resX,i)
            vector = Calcula_vector_desde_p1_a_p2(p(1, i), p(numero_de_x, i))
            ' The row step works the same way; only the interior columns 2 to numero_de_x - 1 are
            ' written, because both end points are already set.
            vector_unitario.x = vector.x / (numero_de_x - 1)
            vector_unitario.y = vector.y / (numero_de_x - 1)
            vector_unitario.z = vector.z / (numero_de_x - 1)
            For j = 2 To numero_de_x - 1
                p(j, i).x = p(1, i).x + (j - 1) * vector_unitario.x
                p(j, i).y = p(1, i).y + (j - 1) * vector_unitario.y
                p(j, i).z = p(1, i).z + (j - 1) * vector_unitario.z
            Next
        Next
        ' Only cells 1 to n-1 in each direction get corners. They run in order (i,j), (i+1,j),
        ' (i+1,j+1), (i,j+1), going round the cell.
        For i = 1 To numero_de_x - 1
            For j = 1 To numero_de_y - 1
                cuadrilatero(i, j).p(1) = p(i, j)
                cuadrilatero(i, j).p(2) = p(i + 1, j)
                cuadrilatero(i, j).p(3) = p(i + 1, j + 1)
                cuadrilatero(i, j).p(4) = p(i, j + 1)
                ' The centre is the plain mean of the four corners.
                cuadrilatero(i, j).punto_central.x = (cuadrilatero(i, j).p(1).x + cuadrilatero(i, j).p(2).x + cuadrilatero(i, j).p(3).x + cuadrilatero(i, j).p(4).x) / 4
                cuadrilatero(i, j).punto_central.y = (cuadrilatero(i, j).p(1).y + cuadrilatero(i, j).p(2).y + cuadrilatero(i, j).p(3).y + cuadrilatero(i, j).p(4).y) / 4
                cuadrilatero(i, j).punto_central.z = (cuadrilatero(i, j).p(1).z + cuadrilatero(i, j).p(2).z + cuadrilatero(i, j).p(3).z + cuadrilatero(i, j).p(4).z) / 4
            Next
        Next
    End Sub
    ''' <summary>
    ''' Stores the corners in the order top-left, top-right, bottom-left, bottom-right; the grid is
    ''' updated only when actualiza_malla runs next.
    ''' </summary>
    Public Sub Set4Puntos(ByVal p1 As punto3d, ByVal p2 As punto3d, ByVal p3 As punto3d, ByVal p4 As punto3d)
        p_izquierdo_superior = p1
        p_derecho_superior = p2
        p_izquierdo_inferior = p3
        p_derecho_inferior = p4
    End Sub
End Class
