''' <summary>
''' Shared acoustic constants, band-width codes and a table of 31 ISO third-octave centre
''' frequencies from 20 Hz to 20 kHz. inicializar must run before the lookup functions, because
''' until then every table entry is 0.
''' </summary>
Public Class Constantes


    Public Shared velocidad_del_sonido As Double = 344
    ''' <summary>
    ''' Bounds 0 to 31 give 32 slots. Slot 0 stays unused, and inicializar fills slots 1 to 31.
    ''' </summary>
    Public Shared frecuencia_iso(31) As Double

    Public Shared ANCHO_BANDA_TERCIO_OCTAVA As Integer = 0
    Public Shared ANCHO_BANDA_UNA_OCTAVA As Integer = 1
    Public Shared ANCHO_BANDA_DOS_OCTAVAS As Integer = 2
    Public Shared ANCHO_BANDA_PONDERACION_Z As Integer = 3
    Public Shared ANCHO_BANDA_PONDERACION_A = 4

    Public Shared nombreLayerPorDefecto As String = "Base layer"


    Public Shared factorLibrasKg As Double = 0.4535

    Public Shared Sub inicializar()
        frecuencia_iso(1) = 20
        frecuencia_iso(2) = 25
        frecuencia_iso(3) = 31
        frecuencia_iso(4) = 40
        frecuencia_iso(5) = 50
        frecuencia_iso(6) = 63
        frecuencia_iso(7) = 80
        frecuencia_iso(8) = 100
        frecuencia_iso(9) = 125
        frecuencia_iso(10) = 160
        frecuencia_iso(11) = 200
        frecuencia_iso(12) = 250
        frecuencia_iso(13) = 315
        frecuencia_iso(14) = 400
        frecuencia_iso(15) = 500
        frecuencia_iso(16) = 630
        frecuencia_iso(17) = 800
        frecuencia_iso(18) = 1000
        frecuencia_iso(19) = 1250
        frecuencia_iso(20) = 1600
        frecuencia_iso(21) = 2000
        frecuencia_iso(22) = 2500
        frecuencia_iso(23) = 3150
        frecuencia_iso(24) = 4000
        frecuencia_iso(25) = 5000
        frecuencia_iso(26) = 6300
        frecuencia_iso(27) = 8000
        frecuencia_iso(28) = 10000
        frecuencia_iso(29) = 12500
        frecuencia_iso(30) = 16000
        frecuencia_iso(31) = 20000
    End Sub
    ''' <summary>
    ''' Only slots 1 to 30 are compared, so 20000 finds no exact match and falls to the f &gt; 16000
    ''' branch, which returns 30. Any other unmatched value in range, such as 1001, returns 1. The
    ''' return type is Object.
    ''' </summary>
    Public Shared Function get_numero_de_frecuencia_iso(ByVal f As Double)

        For i As Integer = 1 To 30
            If f = frecuencia_iso(i) Then
                Return i
            End If

        Next
        If f > 16000 Then
            Return 30
        End If
        If f < 20 Then
            Return 1
        End If


        Return 1

    End Function

    ''' <summary>
    ''' Clamps the index to 1..30. For example, 0 returns 20 and 31 returns 16000, so slot 31 is
    ''' never returned.
    ''' </summary>
    Public Shared Function get_frecuencia_iso(i As Integer)

        If i < 1 Then i = 1
        If i > 30 Then i = 30

        Return frecuencia_iso(i)

    End Function


End Class
