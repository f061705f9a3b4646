' Bumper holds its own Mesh and a BumperModel that carries another Mesh.
Imports OpenTK.Graphics
Public Class Bumper

    Public forma As New Mesh

    Public modeloDeBumper As BumperModel


End Class

Public Class BumperModel
    Private name As String
    Public forma As New Mesh
End Class
