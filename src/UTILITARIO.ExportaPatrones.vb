' These handlers export data from the first speaker in the project to text files and run
' maintenance tasks on the speaker model list. Every export asks for a target with a
' SaveFileDialog, wraps the returned stream in a StreamWriter, writes in a fixed order and closes
' the writer. The file layout depends entirely on that write order. Other handlers write generated
' setMaxSpl lines into TextBox1, link NumericUpDown3 to the first model's maximum SPL, read
' speaker and plane placement from a file with one value per line, and list some Config values.
' Band loops use the indices that Constantes.get_numero_de_frecuencia_iso returns for the given
' frequencies, with both ends included.
Imports System.IO
Partial Public Class UTILITARIO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TextBox11 to TextBox50 and the a30–a40 / b49–b59 boxes supply the label and value text for
    ''' the header rows of exportaCaja1PolarPrueba2. TextBox1 and TextBox54 receive generated text.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents b59 As System.Windows.Forms.TextBox
    Friend WithEvents b58 As System.Windows.Forms.TextBox
    Friend WithEvents b57 As System.Windows.Forms.TextBox
    Friend WithEvents b56 As System.Windows.Forms.TextBox
    Friend WithEvents b54 As System.Windows.Forms.TextBox
    Friend WithEvents b53 As System.Windows.Forms.TextBox
    Friend WithEvents b52 As System.Windows.Forms.TextBox
    Friend WithEvents b51 As System.Windows.Forms.TextBox
    Friend WithEvents b50 As System.Windows.Forms.TextBox
    Friend WithEvents b49 As System.Windows.Forms.TextBox
    Friend WithEvents a40 As System.Windows.Forms.TextBox
    Friend WithEvents a39 As System.Windows.Forms.TextBox
    Friend WithEvents a38 As System.Windows.Forms.TextBox
    Friend WithEvents a37 As System.Windows.Forms.TextBox
    Friend WithEvents a36 As System.Windows.Forms.TextBox
    Friend WithEvents a35 As System.Windows.Forms.TextBox
    Friend WithEvents a34 As System.Windows.Forms.TextBox
    Friend WithEvents a33 As System.Windows.Forms.TextBox
    Friend WithEvents a32 As System.Windows.Forms.TextBox
    Friend WithEvents a31 As System.Windows.Forms.TextBox
    Friend WithEvents a30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the first model's maximum SPL. Its ValueChanged handler writes each new value straight
    ''' back to the model.
    ''' </summary>
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Writes a tab-separated file with header rows, a polar grid for each band, and the cabinet
    ''' edges, then ends it with the &lt;CLF2END&gt; tag. Rows that carry one value per band loop
    ''' over the same band range as the grids, so their column count matches the number of bands.
    ''' </summary>
    Private Sub exportaCaja1PolarPrueba2()
        Dim citem As Model = project.speaker(1).getModel
        Dim maxima As Double
        Dim spl(31, 75, 75) As Double
        Dim reduccion As Double
        Dim frecuencia As Double
        Dim numero_de_frec_inicial As Integer
        Dim numero_de_frec_final As Integer
        numero_de_frec_inicial = Constantes.get_numero_de_frecuencia_iso(50)
        numero_de_frec_final = Constantes.get_numero_de_frecuencia_iso(16000)
        Dim ubicacion_de_guardado As String

        Dim MyDialog As New SaveFileDialog()

        If MyDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim salida As New IO.StreamWriter(MyDialog.OpenFile())
        ' Después de crear el obejto de tipo saveFileDialog convertimos la salida en un objeto de tipo IO.StreamWriter para poder escribir en él.

        salida.Write(TextBox11.Text & vbCrLf)
        salida.Write(TextBox12.Text & vbTab & TextBox31.Text & vbCrLf)
        salida.Write(TextBox13.Text & vbTab & TextBox32.Text & vbCrLf)
        salida.Write(TextBox50.Text & vbTab & TextBox49.Text & vbCrLf)
        salida.Write(TextBox14.Text & vbTab & TextBox33.Text & vbCrLf)
        salida.Write(TextBox15.Text & vbTab & TextBox34.Text & vbCrLf)
        salida.Write(TextBox16.Text & vbTab & TextBox35.Text & vbCrLf)
        salida.Write(TextBox17.Text & vbTab & TextBox36.Text & vbCrLf)
        salida.Write(TextBox18.Text & vbTab & TextBox37.Text & vbCrLf)
        salida.Write(TextBox19.Text & vbTab & TextBox38.Text & vbCrLf)
        salida.Write(TextBox20.Text & vbTab & TextBox39.Text & vbCrLf)
        salida.Write(TextBox21.Text & vbTab & TextBox40.Text & vbCrLf)
        salida.Write(TextBox22.Text & vbTab & TextBox41.Text & vbCrLf)
        salida.Write(TextBox23.Text & vbTab & TextBox42.Text & vbCrLf)
        salida.Write(TextBox24.Text & vbTab & TextBox43.Text & vbCrLf)
        salida.Write(TextBox25.Text & vbTab & TextBox44.Text & vbCrLf)
        salida.Write(TextBox26.Text & vbTab & TextBox45.Text & vbCrLf)
        salida.Write(TextBox27.Text & vbTab & TextBox46.Text & vbCrLf)
        ' The TextBox28 row repeats the single value from TextBox47 once per band.
        salida.Write(TextBox28.Text & vbTab)


        ' Val reads only the leading numeric part of the text, so text with no leading number
        ' gives 0.
        Dim linea As Double = Val(TextBox47.Text)
        Dim linea2 As Double
        '=================================
        For i = numero_de_frec_inicial To numero_de_frec_final
            salida.Write(linea & vbTab)
        Next

        salida.Write(vbCrLf)
        salida.Write(TextBox29.Text & vbTab & TextBox48.Text & vbCrLf)
        salida.Write(a30.Text & vbTab)
        ' Each band entry is the base level from b49 plus the model's reduction for that band,
        ' rounded to one decimal. For example, a base of 90 with a reduction of -3.24 gives 86.76,
        ' which becomes Round(867.6) / 10 = 86.8.
        linea2 = Val(b49.Text)
        For i = numero_de_frec_inicial To numero_de_frec_final
            frecuencia = linea2 + citem.reduccion_frecuencia(i)
            frecuencia = System.Math.Round(frecuencia * 10.0) / 10.0

            salida.Write(frecuencia & vbTab)
        Next

        salida.Write(vbCrLf)
        salida.Write(a31.Text & vbTab & b50.Text & vbCrLf)
        salida.Write(a32.Text & vbTab)

        ' linea is reused here to hold the b51 value, which is repeated in every band column.
        linea = Val(b51.Text)
        For i = numero_de_frec_inicial To numero_de_frec_final
            salida.Write(linea & vbTab)
        Next
        salida.Write(vbCrLf)
        salida.Write(a33.Text & vbTab & b52.Text & vbCrLf)

        ' Turns the dB gap between the model's maximum SPL and the b49 base into a power ratio,
        ' rounded to a whole number. For example, a maximum of 130 and a base of 100 give 10^3 =
        ' 1000.
        maxima = 10 ^ ((citem.getMaxSpl - linea2) / 10)
        maxima = System.Math.Round(maxima)
        salida.Write(a34.Text & vbTab & TextBox51.Text & vbTab & maxima & vbTab & b53.Text & vbCrLf)
        MsgBox("max: " & citem.getMaxSpl)
        salida.Write(a35.Text & vbTab & b54.Text & vbCrLf)
        salida.Write(a36.Text & vbTab)

        For i = 2 To 31
        Next
        salida.Write(vbCrLf)
        salida.Write(a37.Text & vbTab & b56.Text & vbCrLf)
        salida.Write(a38.Text & vbTab & b57.Text & vbCrLf)
        salida.Write(a39.Text & vbTab & b58.Text & vbCrLf)
        salida.Write(a40.Text & vbTab & b59.Text & vbCrLf)

        ' Each band starts with a <BAND> line that holds its ISO frequency, followed by three
        ' blocks of pattern rows. The blocks hold 19 + 35 + 18 = 72 rows of 37 values each, taken
        ' from patron(band, j, k).
        For i = numero_de_frec_inicial To numero_de_frec_final
            salida.Write("<BAND>" & vbTab & Constantes.get_frecuencia_iso(i) & vbCrLf)
            ' First block: j runs from 18 down to 0, and within each row k runs upward from 0 to
            ' 36.
            For j = 18 To 0 Step -1
                For k = 0 To 36
                    salida.Write(citem.patron(i, j, k) & vbTab)
                Next
                salida.Write(vbCrLf)
            Next j
            ' Second block: j runs from 35 down to 1, and k runs backwards from 72 to 36. This
            ' uses the upper half of the third index in reverse column order.
            For j = 35 To 1 Step -1
                For k = 72 To 36 Step -1
                    salida.Write(citem.patron(i, j, k) & vbTab)
                Next k
                salida.Write(vbCrLf)
            Next j

            ' Third block: j runs from 36 down to 19, and k again runs upward from 0 to 36.
            For j = 36 To 19 Step -1
                For k = 0 To 36
                    salida.Write(citem.patron(i, j, k) & vbTab)
                Next k
                salida.Write(vbCrLf)
            Next j

        Next i

        ' The total vertex count equals the number of edge lines written below. A face with n
        ' vertices gives n - 1 consecutive edges plus one closing edge. For example, a face with 4
        ' vertices gives 3 + 1 = 4 edges.
        Dim num_de_vertices_total As Integer
        num_de_vertices_total = 0
        For i = 1 To citem.forma.numero_de_caras
            For j = 1 To citem.forma.cara(i).numero_de_vertices
                num_de_vertices_total = num_de_vertices_total + 1
            Next
        Next
        ' These are fixed header tags for the cabinet section, with the origin written as 0 0 0.
        salida.Write("<CABINET-SYSTEM>" & vbTab & "<on-axis> " & vbTab & "<+x>" & vbTab & "<up>" & vbTab & "<+z>" & vbCrLf)
        salida.Write("<CABINET> " & vbTab & "<EDGES>" & vbTab & num_de_vertices_total & vbTab & "<ORIGIN>" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & vbCrLf)
        ' Each edge line holds the start x y z, the end x y z, then <RGB> with 0 0 0. Vertices are
        ' numbered from 1.
        For i = 1 To citem.forma.numero_de_caras
            For j = 1 To citem.forma.cara(i).numero_de_vertices - 1
                salida.Write(citem.forma.cara(i).vertice(j).x & vbTab)
                salida.Write(citem.forma.cara(i).vertice(j).y & vbTab)
                salida.Write(citem.forma.cara(i).vertice(j).z & vbTab)
                salida.Write(citem.forma.cara(i).vertice(j + 1).x & vbTab)
                salida.Write(citem.forma.cara(i).vertice(j + 1).y & vbTab)
                salida.Write(citem.forma.cara(i).vertice(j + 1).z & vbTab)
                salida.Write("<RGB>" & vbTab)
                salida.Write("0" & vbTab)
                salida.Write("0" & vbTab)
                salida.Write("0" & vbTab)
                salida.Write(vbCrLf)
            Next

            ' The closing edge joins the last vertex back to vertex 1. For a face with a single
            ' vertex the inner loop writes nothing, and this line runs from vertex 1 to itself.
            salida.Write(citem.forma.cara(i).vertice(citem.forma.cara(i).numero_de_vertices).x & vbTab)
            salida.Write(citem.forma.cara(i).vertice(citem.forma.cara(i).numero_de_vertices).y & vbTab)
            salida.Write(citem.forma.cara(i).vertice(citem.forma.cara(i).numero_de_vertices).z & vbTab)
            salida.Write(citem.forma.cara(i).vertice(1).x & vbTab)
            salida.Write(citem.forma.cara(i).vertice(1).y & vbTab)
            salida.Write(citem.forma.cara(i).vertice(1).z & vbTab)
            salida.Write("<RGB>" & vbTab)
            salida.Write("0" & vbTab)
            salida.Write("0" & vbTab)
            salida.Write("0" & vbTab)
            salida.Write(vbCrLf)
        Next
        ' Close flushes the writer's buffer into the chosen file and releases it.
        salida.Write("<CLF2END>")
        salida.Close()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        exportaPatronParaGll()

    End Sub
    ''' <summary>
    ''' For each band from the 100 Hz index to the 16 kHz index, writes a "Frequency:" line, then 38
    ''' rows (j from 0 to 37) of 19 values (k from 0 to 18). Each value is patron(band, k, j)
    ''' rounded to one decimal. Rows therefore walk the third index and columns walk the second, the
    ''' reverse of the grid in exportaCaja1PolarPrueba2.
    ''' </summary>
    Private Sub exportaPatronParaGll()
        Dim citem As Model = project.speaker(1).getModel
        Dim spl(31, 75, 75) As Double
        Dim numero_de_frec_inicial As Integer
        Dim numero_de_frec_final As Integer
        numero_de_frec_inicial = Constantes.get_numero_de_frecuencia_iso(50)
        numero_de_frec_final = Constantes.get_numero_de_frecuencia_iso(16000)
        Dim ubicacion_de_guardado As String
        Dim vec_salida(37) As Double
        Dim vec_aux(19) As Double
        Dim MyDialog As New SaveFileDialog()

        If MyDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim salida As New IO.StreamWriter(MyDialog.OpenFile())
        Dim numero_de_frec_inicial2 As Integer

        numero_de_frec_inicial2 = Constantes.get_numero_de_frecuencia_iso(100)
        For i = numero_de_frec_inicial2 To Constantes.get_numero_de_frecuencia_iso(16000)
            salida.Write("Frequency: " & Constantes.get_frecuencia_iso(i) & vbCrLf)
            Dim bruto As Double
            For j = 0 To 37
                For k = 0 To 18
                    bruto = citem.patron(i, k, j)
                    bruto = System.Math.Round(bruto * 10.0) / 10.0
                    salida.Write(bruto & vbTab)
                Next
                salida.Write(vbCrLf)
            Next
        Next
        salida.Close()
    End Sub

    ''' <summary>
    ''' Writes one number per line in this order: the model's maximum SPL, reduccion_frecuencia for
    ''' band indices 1 to 31, then patron(band, 18, j) for j from 0 to 72 for each of those 31
    ''' bands. That gives 1 + 31 + 31 × 73 = 2295 lines.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim citem As Model = project.speaker(1).getModel
        Dim numero_de_frec_inicial As Integer
        Dim numero_de_frec_final As Integer
        Dim spl(31, 72) As Double
        numero_de_frec_inicial = Constantes.get_numero_de_frecuencia_iso(20)
        numero_de_frec_final = Constantes.get_numero_de_frecuencia_iso(20000)
        Dim ubicacion_de_guardado As String
        Dim MyDialog As New SaveFileDialog()
        If MyDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim salida As New IO.StreamWriter(MyDialog.OpenFile())
        salida.Write(citem.getMaxSpl & vbCrLf)
        For i = 1 To 31
            salida.Write(citem.reduccion_frecuencia(i) & vbCrLf)
        Next
        For i = 1 To 31
            For j = 0 To 72
                salida.Write(citem.patron(i, 18, j) & vbCrLf)
            Next j
        Next
        salida.Close()

    End Sub

    ''' <summary>
    ''' The first line is numeroDeColorMaximo2, which is the highest index, not the count. Colors 0
    ''' through that index follow, with R, G and B on separate lines. For example, a value of 63
    ''' gives 64 colors and 1 + 192 lines.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        'esta funcion no genera colores negativos
        Dim MyDialog As New SaveFileDialog()
        If MyDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim salida As New IO.StreamWriter(MyDialog.OpenFile())
        salida.WriteLine(numeroDeColorMaximo2)
        For i = 0 To numeroDeColorMaximo2
            ' CInt turns the colour byte into an integer, so the file holds decimal numbers from 0
            ' to 255.
            salida.WriteLine(CInt(color_spl2(i).R))
            salida.WriteLine(CInt(color_spl2(i).G))
            salida.WriteLine(CInt(color_spl2(i).B))
        Next
        salida.Close()
    End Sub

    ''' <summary>
    ''' Fills TextBox38 with the first speaker's model weight in kg, rounded. The export then writes
    ''' this value next to TextBox19.
    ''' </summary>
    Private Sub UTILITARIO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With project.speaker(1)
            Me.TextBox38.Text = Math.Round(.modelo.getPesoKg)
        End With
    End Sub

    ''' <summary>
    ''' Lists the names of models 1 to numero_de_modelos_speaker, one per line. texto starts as
    ''' Nothing, and &amp; treats Nothing as an empty string.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim texto As String
        For i = 1 To numero_de_modelos_speaker
            texto = texto & speakerModel(i).getName & vbCrLf
        Next

        TextBox1.Text = texto
    End Sub

    ''' <summary>
    ''' Builds VB source lines that would lower each model's maximum SPL by 1, each with the model
    ''' name as a trailing apostrophe comment. The text is only shown in TextBox1 and is not run.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim texto As String
        For i = 1 To numero_de_modelos_speaker
            texto = texto & "Models.speakerModel(" & i & ").setMaxSpl(speakerModel(" & i & ").get_max_spl - 1)" & "   '" & speakerModel(i).getName & vbCrLf
        Next

        TextBox1.Text = texto
    End Sub

    ''' <summary>
    ''' Setting Value raises ValueChanged only when the number changes. That handler then writes the
    ''' value back and recalculates the system. The value must lie within the control's Minimum and
    ''' Maximum, or the assignment throws.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        NumericUpDown3.Value = project.speaker(1).getModel.getMaxSpl

    End Sub

    ''' <summary>
    ''' The new value reaches the model before variacion_en_sistema runs, so the recalculation sees
    ''' it. sender.value is resolved by late binding.
    ''' </summary>
    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        project.speaker(1).getModel.setMaxSpl(sender.value)

        variacion_en_sistema()

    End Sub

    ''' <summary>
    ''' Adds one line to the end of TextBox1's current text: a setMaxSpl call for the first model,
    ''' using its name in quotes and the control's current value.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim citem As Model = project.speaker(1).getModel
        Dim texto = TextBox1.Text
        texto = TextBox1.Text & vbCrLf
        texto = texto & "getModelByName(" & """" & citem.getName & """" & ").setMaxSpl(" & (NumericUpDown3.Value) & ")"

        TextBox1.Text = texto
    End Sub

    ''' <summary>
    ''' Replaces TextBox1 with one semicolon-terminated line per model, each holding that model's
    ''' current maximum SPL.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim texto As String
        For i = 1 To numero_de_modelos_speaker
            texto = texto & "Models.getModelByName(" & """" & speakerModel(i).getName & """" & ").setMaxSpl(" & speakerModel(i).getMaxSpl & ");" & vbCrLf
        Next

        TextBox1.Text = texto
    End Sub

    ''' <summary>
    ''' Reads one number per line. There are five lines for each of 20 speakers (Y, X, Z, rotation
    ''' z, rotation y), then eight lines for each of 20 planes (Y, X, Z, L, alpha, rotation, two
    ''' widths). That is 100 + 160 = 260 lines in all. The Y position is negated on the way in.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim MyDialog As New OpenFileDialog
        Dim sistema_actual As Projecto
        If MyDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Using entrada As New IO.StreamReader(MyDialog.OpenFile())
            sistema_actual = project
            For i = 1 To 20
                sistema_actual.speaker(i).forma.setUbicacion_Y(-Val(entrada.ReadLine))
                sistema_actual.speaker(i).forma.setUbicacion_X(Val(entrada.ReadLine))
                sistema_actual.speaker(i).forma.setUbicacion_Z(Val(entrada.ReadLine))
                sistema_actual.speaker(i).forma.setRotacion_z(Val(entrada.ReadLine))
                ' The minus sign is applied to the string that ReadLine returns, before Val runs.
                ' The line is therefore converted to Double by the negation itself.
                sistema_actual.speaker(i).forma.setRotacion_y(Val(-entrada.ReadLine))
                ' Recomputes the speaker's points once its position and rotation setters have run.
                sistema_actual.speaker(i).forma.actualizar_puntos()
            Next
            For i = 1 To 20
                sistema_actual.plano(i).setUbicacion_Y(-Val(entrada.ReadLine))
                sistema_actual.plano(i).setUbicacion_X(Val(entrada.ReadLine))
                sistema_actual.plano(i).setUbicacion_Z(Val(entrada.ReadLine))
                sistema_actual.plano(i).setL(Val(entrada.ReadLine))
                sistema_actual.plano(i).setAlfa(Val(entrada.ReadLine))
                sistema_actual.plano(i).setRotacion(Val(entrada.ReadLine))
                sistema_actual.plano(i).setAncho1(Val(entrada.ReadLine))
                sistema_actual.plano(i).setAncho2(Val(entrada.ReadLine))
                sistema_actual.plano(i).actualizar_puntos()
            Next
        End Using
        ' These run after the Using block has closed the file, so controls and system results
        ' reflect all 20 speakers and 20 planes.
        actualiza_controles()
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Shows five Config values in TextBox54, one per line. The last value has no line break after
    ''' it.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim cadena As String
        Dim salto As String
        salto = vbCrLf
        cadena = "config.maximosplpara barras = " & Config.maximoSplParaBarras & salto
        cadena = cadena & "minimspollaprara barras = " & Config.minimoSplParaBarras & salto
        cadena = cadena & "Config.minimoSplParaColore" & Config.minimoSplParaColores & salto
        cadena = cadena & "Config.rangoDinamicoParaListaDeColoresSPL " & Config.rangoDinamicoParaListaDeColoresSPL & salto
        cadena = cadena & "Config.reduccionRelativa" & Config.reduccionRelativa

        TextBox54.Text = cadena
    End Sub

End Class
