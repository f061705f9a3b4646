''' <summary>
''' The 3D sound-field view used by Contenedor_Dibujador: SoundField_Open_Gl with its project
''' readable from outside, as that container reads lienzo.project.
''' </summary>
Public Class SoundField_dibujador
    Inherits SoundField_Open_Gl

    Public Sub New()
        MyBase.New()
        ' The base view draws and calculates from the project it was handed; Contenedor_Dibujador
        ' never hands one, so the program's project is handed here.
        recibe_projecto(acceso.project)
    End Sub

    ''' <summary>
    ''' The program's single project (acceso.project); the project is created once and reset in
    ''' place, so this is the same object every view works on.
    ''' </summary>
    Public ReadOnly Property project As Projecto
        Get
            Return acceso.project
        End Get
    End Property

End Class
