''' <summary>
''' A point or vector in project axes (z is up). A class, not a structure: callers share
''' instances and change them in place.
''' </summary>
<Serializable()> Public Class punto3d
    Public x As Double
    Public y As Double
    Public z As Double

    Public Sub New()
    End Sub

    Public Sub New(x As Double, y As Double, z As Double)
        setXYZ(x, y, z)
    End Sub

    Public Sub setXYZ(x As Double, y As Double, z As Double)
        Me.x = x
        Me.y = y
        Me.z = z
    End Sub

    ''' <summary>
    ''' Copies the coordinates of p; p stays a separate instance.
    ''' </summary>
    Public Sub setPoint3d(p As punto3d)
        setXYZ(p.x, p.y, p.z)
    End Sub

    ''' <summary>
    ''' Adds p to this point in place.
    ''' </summary>
    Public Sub autoSumaPunto(p As punto3d)
        setXYZ(x + p.x, y + p.y, z + p.z)
    End Sub
End Class
