' Converts points between world space and window pixels using the modelview, projection and
' viewport currently set in OpenGL, with OpenTK types. WorldToScreen and ScreenToWorld read that
' GL state and pass it to gluProject and gluUnProject. Those two do the matrix math, write results
' through ByRef outputs and return 1, or 0 when W is zero. A current GL context with the intended
' matrices loaded is needed first.
Imports OpenTK
Imports OpenTK.Graphics.OpenGL

Module Util
#Region "Camera-scene related functions"
    Public Function WorldToScreen(world As Vector3) As Vector2
        Dim view As Matrix4
        Dim projection As Matrix4
        Dim cameraView As New Vector4(world.X, world.Y, world.Z, 0)
        ' GL writes the viewport as x, y, width and height into the first four slots.
        Dim viewPort As Integer() = {0, 0, 0, 0, 0}
        GL.GetFloat(GetPName.ModelviewMatrix, view)
        GL.GetFloat(GetPName.ProjectionMatrix, projection)
        GL.GetInteger(GetPName.Viewport, viewPort)
        Dim wx, wy, wz As Double
        Dim ok = gluProject(cameraView.X, cameraView.Y, cameraView.Z, view, projection, viewPort, wx, wy, wz)
        ' Values are rounded to whole pixels, and Y is still measured from the viewport bottom.
        Dim screen As New Vector2(CInt(wx), CInt(wy))
        Return screen
    End Function

    Public Function ScreenToWorld(screen As Vector2, Z As Single) As Vector3d
        Dim out As Vector3d
        Dim view As Matrix4
        Dim projection As Matrix4
        Dim cameraView As Vector4
        Dim viewPort As Integer() = {0, 0, 0, 0, 0}
        GL.GetFloat(GetPName.ModelviewMatrix, view)
        GL.GetFloat(GetPName.ProjectionMatrix, projection)
        GL.GetInteger(GetPName.Viewport, viewPort)
        Dim wx, wy, wz As Double
        ' Flips Y from a top-down screen position to GL's bottom-up one: height 600 and screen Y
        ' 100 give 500.
        cameraView = New Vector4(screen.X, viewPort(3) - screen.Y, Z, 0)
        Dim ok = gluUnProject(cameraView.X, cameraView.Y, cameraView.Z, view, projection, viewPort, wx, wy, wz)
        out.X = wx
        out.Y = wy
        out.Z = wz
        Return out
    End Function


#End Region

#Region "Reproduce gluProject & gluUnProject"
    Public Function gluUnProject(winx As Single, winy As Single, winz As Single, modelMatrix As Matrix4, projMatrix As Matrix4, viewport As Integer(), ByRef objx As Double, ByRef objy As Double,
                          ByRef objz As Double) As Object
        Dim vin As Vector4
        vin.X = CSng(winx)
        vin.Y = CSng(winy)
        vin.Z = CSng(winz)
        vin.W = 1.0F

        ' Map x and y from window coordinates 
        vin.X = (vin.X - viewport(0)) / viewport(2)
        vin.Y = (vin.Y - viewport(1)) / viewport(3)
        ' Maps to the -1..1 range: width 800 and x 400 give 0.5, then 0.
        vin.X = vin.X * 2.0 - 1.0
        vin.Y = vin.Y * 2.0 - 1.0
        vin.Z = vin.Z * 2.0 - 1.0
        Dim vout As Vector4
        ' OpenTK multiplies row vectors, so modelview comes before projection.
        Dim m As Matrix4 = Matrix4.Mult(modelMatrix, projMatrix)
        Dim mu As Matrix4 = Matrix4.Invert(m)

        vout = Vector4.Transform(vin, mu)
        ' A zero W has no finite point, so the outputs are left untouched.
        If vout.W = 0.0F Then
            Return 0
        End If
        vout.X /= vout.W
        vout.Y /= vout.W
        vout.Z /= vout.W
        objx = vout.X
        objy = vout.Y
        objz = vout.Z
        Return 1
    End Function
    Public Function gluProject(objx As Single, objy As Single, objz As Single, modelMatrix As Matrix4, projMatrix As Matrix4, viewport As Integer(), ByRef winx As Double, ByRef winy As Double,
                       ByRef winz As Double) As Object
        Dim vin As Vector4
        vin.X = CSng(objx)
        vin.Y = CSng(objy)
        vin.Z = CSng(objz)
        vin.W = 1.0F

        Dim vout As Vector4 = Vector4.Transform(vin, modelMatrix)
        vin = Vector4.Transform(vout, projMatrix)

        If vin.W = 0.0F Then
            Return 0
        End If
        vin.X /= vin.W
        vin.Y /= vin.W
        vin.Z /= vin.W
        ' Maps -1..1 back to 0..1, which leaves depth in 0..1.
        vin.X = CSng((vin.X * 0.5) + 0.5)
        vin.Y = CSng((vin.Y * 0.5) + 0.5)
        vin.Z = CSng((vin.Z * 0.5) + 0.5)

        ' Example: 0.25 with viewport x 0 and width 800 gives pixel 200.
        vin.X = vin.X * viewport(2) + viewport(0)
        vin.Y = vin.Y * viewport(3) + viewport(1)
        winx = vin.X
        winy = vin.Y
        winz = vin.Z
        Return 1



    End Function

#End Region
End Module
