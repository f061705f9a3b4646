Public Class Convert


    ''' <summary>
    ''' Divides by 255 without clamping, mapping 0-255 to 0-1; 51 gives 0.2.
    ''' </summary>
    Public Shared Function d_255(n As Double)
        Dim num As Double
        num = n
        d_255 = num / 255
    End Function

End Class
