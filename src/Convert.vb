''' <summary>
''' Shared helpers that scale a 0-255 value to a fraction and pass other numeric conversions
''' straight to System.Convert.
''' </summary>
Public Class Convert


    ''' <summary>
    ''' Divides by 255 without clamping, mapping 0-255 to 0-1; 51 gives 0.2.
    ''' </summary>
    Public Shared Function d_255(n As Double)
        Dim num As Double
        num = n
        d_255 = num / 255
    End Function

    Public Shared Function ToDouble(v As Object) As Double
        Return System.Convert.ToDouble(v)
    End Function
    ''' <summary>
    ''' Fractional values round half to even, so 2.5 gives 2 and 3.5 gives 4.
    ''' </summary>
    Public Shared Function ToInt32(v As Object) As Integer
        Return System.Convert.ToInt32(v)
    End Function

End Class
