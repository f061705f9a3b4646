Partial Public Class Models

    ''' <summary>
    ''' Number of values in the full body: 31 reductions, then for each band 1 to 31 the pattern
    ''' over roll 0 to 36 and yaw 0 to 72 (yaw innermost), as guardaPolares_FileOk in UTILITARIO
    ''' writes them.
    ''' </summary>
    Private Const valoresDeCuerpoCompleto As Integer = 31 + 31 * 37 * 73
    ''' <summary>
    ''' Number of values in the compact body that Button13 of UTILITARIO writes after its max SPL
    ''' line: 31 reductions, then one roll row of 73 yaw values per band (31 x 73 = 2263).
    ''' </summary>
    Private Const valoresDeCuerpoCompacto As Integer = 31 + 31 * 73

    ''' <summary>
    ''' V1 reader: fills reduccion_frecuencia(1..31) and patron(1..31, 0..36, 0..72) of
    ''' speakerModel(n) and nothing else (max SPL, weight, power, type and shape stay as the caller
    ''' set them). The text has one value per line, "." decimals (a "," is accepted too), in the
    ''' layout of guardaPolares_FileOk: 31 reductions then 83731 pattern values; or the compact
    ''' layout, 31 reductions then one row of 31 × 73 values that is copied to all 37 rolls. A text
    ''' that begins with the max SPL line of the VERSION2_SPL layout, or with the four header
    ''' values of exportaCaja1EnFormatoCompleto, is recognised by its length and the header is
    ''' skipped. The reader stops at the first line that is not a number (the "wireframe" marker).
    ''' Missing values are read as 0. The caller closes sr.
    ''' </summary>
    Public Shared Sub lee_txt_y_cargalo_a_modelo_caja_numero(ByVal sr As IO.TextReader, ByVal n As Integer)
        Dim valores As List(Of Double) = leeValoresDeModelo(sr)
        If n < 0 OrElse n > speakerModel.GetUpperBound(0) OrElse speakerModel(n) Is Nothing Then Exit Sub
        Dim cabecera As Integer = 0
        If valores.Count = valoresDeCuerpoCompacto + 1 OrElse valores.Count = valoresDeCuerpoCompleto + 1 Then
            cabecera = 1
        ElseIf valores.Count = valoresDeCuerpoCompleto + 4 Then
            cabecera = 4
        End If
        cargaReduccionYPatron(speakerModel(n), valores, cabecera)
    End Sub

    ''' <summary>
    ''' V2 reader: as lee_txt_y_cargalo_a_modelo_caja_numero, with the max SPL on the first line,
    ''' which is set on the model: 1 + 31 + 2263 values (compact, as Button13 of UTILITARIO writes
    ''' them) or 1 + 31 + 83731 (full). exportaCaja1EnFormatoCompleto texts (max SPL, type, weight,
    ''' power, reductions, pattern, "wireframe", shape) give their max SPL, reductions and pattern
    ''' only. A text without the max SPL line (31 + 2263 or 31 + 83731 values) leaves the max SPL as
    ''' it was. Weight, power, type and shape are never changed. The caller closes sr.
    ''' </summary>
    Public Shared Sub lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ByVal sr As IO.TextReader, ByVal n As Integer)
        Dim valores As List(Of Double) = leeValoresDeModelo(sr)
        If n < 0 OrElse n > speakerModel.GetUpperBound(0) OrElse speakerModel(n) Is Nothing Then Exit Sub
        Dim cabecera As Integer = 1
        If valores.Count = valoresDeCuerpoCompacto OrElse valores.Count = valoresDeCuerpoCompleto Then
            cabecera = 0
        ElseIf valores.Count = valoresDeCuerpoCompleto + 4 Then
            cabecera = 4
        End If
        If cabecera > 0 AndAlso valores.Count > 0 Then
            speakerModel(n).setMaxSpl(valores(0))
        End If
        cargaReduccionYPatron(speakerModel(n), valores, cabecera)
    End Sub

    ''' <summary>
    ''' Writes the values from index inicio on into the model: 31 reductions, then the pattern. A
    ''' body of the full length fills every roll from the text; a shorter one is the compact layout,
    ''' whose single row of each band goes to all 37 rolls.
    ''' </summary>
    Private Shared Sub cargaReduccionYPatron(ByVal m As Model, ByVal valores As List(Of Double), ByVal inicio As Integer)
        Dim k As Integer = inicio
        For f As Integer = 1 To 31
            m.reduccion_frecuencia(f) = valorOCero(valores, k)
            k += 1
        Next
        If valores.Count - inicio >= valoresDeCuerpoCompleto Then
            For f As Integer = 1 To 31
                For r As Integer = 0 To 36
                    For y As Integer = 0 To 72
                        m.patron(f, r, y) = valores(k)
                        k += 1
                    Next
                Next
            Next
        Else
            For f As Integer = 1 To 31
                For y As Integer = 0 To 72
                    Dim v As Double = valorOCero(valores, k)
                    k += 1
                    For r As Integer = 0 To 36
                        m.patron(f, r, y) = v
                    Next
                Next
            Next
        End If
    End Sub

    Private Shared Function valorOCero(ByVal valores As List(Of Double), ByVal k As Integer) As Double
        If k >= 0 AndAlso k < valores.Count Then
            Return valores(k)
        End If
        Return 0.0
    End Function

    ''' <summary>
    ''' Reads one number per line up to the end or up to the first line that is not a number;
    ''' blank lines are skipped.
    ''' </summary>
    Private Shared Function leeValoresDeModelo(ByVal sr As IO.TextReader) As List(Of Double)
        Dim valores As New List(Of Double)
        If sr Is Nothing Then Return valores
        Dim linea As String = sr.ReadLine
        While linea IsNot Nothing
            If linea.Trim <> "" Then
                Dim v As Double
                If Not intentaLeerNumero(linea, v) Then Exit While
                valores.Add(v)
            End If
            linea = sr.ReadLine
        End While
        Return valores
    End Function

    ''' <summary>
    ''' Parses with the invariant culture whatever the thread culture is; a decimal comma is read as
    ''' a point.
    ''' </summary>
    Private Shared Function intentaLeerNumero(ByVal s As String, ByRef v As Double) As Boolean
        If s Is Nothing Then
            v = 0.0
            Return False
        End If
        Return Double.TryParse(s.Trim.Replace(",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, v)
    End Function

    Private Shared Function leeNumeroOCero(ByVal sr As IO.TextReader) As Double
        Dim v As Double
        If intentaLeerNumero(sr.ReadLine, v) Then
            Return v
        End If
        Return 0.0
    End Function

    ''' <summary>
    ''' A count line: 0 for a negative or unreadable value, at most 10,000,000.
    ''' </summary>
    Private Shared Function leeCantidad(ByVal sr As IO.TextReader) As Integer
        Dim v As Double = leeNumeroOCero(sr)
        If Double.IsNaN(v) OrElse v < 0 Then Return 0
        Return CInt(Math.Min(Math.Floor(v), 10000000.0))
    End Function

    ''' <summary>
    ''' Reads lines and triangles into m in the drawing layout of the SketchUp import
    ''' (importaSketchup_v1/_v2 of direct): the tag "DIRECTFM100" (lines and triangles) or
    ''' "JALMETO_SKETCHUP_100" (lines only); a label line; the number of lines; 7 lines per line
    ''' (x1, y1, z1, x2, y2, z2, layer); for DIRECTFM100 then a label line, the number of triangles
    ''' and 13 lines per triangle (p1 xyz, p2 xyz, p3 xyz, layer, r, g, b). Coordinates are in
    ''' metres in the frame of the model. Counts above the capacity of the Mesh (1000 lines, 1000
    ''' triangles) are cut there. Another tag leaves m unchanged. The caller closes sr.
    ''' </summary>
    Public Shared Sub leeMeshYCargaloAMesh(ByVal sr As IO.TextReader, ByVal m As Mesh)
        If sr Is Nothing OrElse m Is Nothing Then Exit Sub
        Dim etiqueta As String = sr.ReadLine
        If etiqueta Is Nothing Then Exit Sub
        etiqueta = etiqueta.Trim
        Dim conTriangulos As Boolean
        If etiqueta = "DIRECTFM100" Then
            conTriangulos = True
        ElseIf etiqueta = "JALMETO_SKETCHUP_100" Then
            conTriangulos = False
        Else
            Exit Sub
        End If

        sr.ReadLine()
        Dim numeroDeLineas As Integer = leeCantidad(sr)
        m.numeroDeLineas = Math.Min(numeroDeLineas, Mesh.numero_maximo_de_lineas)
        For a As Integer = 1 To numeroDeLineas
            If sr.Peek() = -1 Then Exit For
            Dim x1 As Double = leeNumeroOCero(sr)
            Dim y1 As Double = leeNumeroOCero(sr)
            Dim z1 As Double = leeNumeroOCero(sr)
            Dim x2 As Double = leeNumeroOCero(sr)
            Dim y2 As Double = leeNumeroOCero(sr)
            Dim z2 As Double = leeNumeroOCero(sr)
            Dim capa As String = sr.ReadLine
            If a <= m.numeroDeLineas Then
                If m.linea(a) Is Nothing Then m.linea(a) = New Linea
                m.linea(a).vertice1.setXYZ(x1, y1, z1)
                m.linea(a).vertice2.setXYZ(x2, y2, z2)
                m.linea(a).layer = capa
            End If
        Next

        If Not conTriangulos Then Exit Sub
        sr.ReadLine()
        Dim numeroDeTriangulos As Integer = leeCantidad(sr)
        m.numeroDeTriangulos = Math.Min(numeroDeTriangulos, m.numeroMaximoDeTriangulos)
        For a As Integer = 1 To numeroDeTriangulos
            If sr.Peek() = -1 Then Exit For
            Dim t As New Triangulos
            For v As Integer = 1 To 3
                t.p(v).x = leeNumeroOCero(sr)
                t.p(v).y = leeNumeroOCero(sr)
                t.p(v).z = leeNumeroOCero(sr)
            Next
            t.layer = sr.ReadLine
            t.r = leeNumeroOCero(sr)
            t.g = leeNumeroOCero(sr)
            t.b = leeNumeroOCero(sr)
            If a <= m.numeroDeTriangulos Then
                m.tr(a) = t
            End If
        Next
    End Sub

End Class
