Public Class ControlDeTodasLasAudiencias
  Public project As Projecto
  ''' <summary>
  ''' Slots 1 to 1000 hold rows and slot 0 stays empty, so a project may have at most 1000 planes.
  ''' </summary>
  Public c_audiencia(1000) As ControlAudiencia
  Private Sub ControlDeTodasLasAudiencias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  Public Sub inicializar(ByVal project_ As Projecto)
    project = project_
    ' Keep the caller's flag and restore it afterwards instead of clearing it, so an outer caller
    ' that already set it keeps it set.
    Dim resetear As Boolean = controles_deshabilitados
    controles_deshabilitados = True

    'Inicializo la estructura de datos de controles de audiencias de cada imagen
    For i = 1 To project.numeroDePlanos Step 1

      c_audiencia(i) = New ControlAudiencia
      c_audiencia(i).setAudiencia(project.plano(i))
      c_audiencia(i).actualizar()
    Next

    'Inicializo la lista de controles de audiencias
    Dim ca As ControlAudiencia
    Dim p As Panel
    Dim t As Integer, dt As Integer

    t = 10
    dt = 30

    For i = 1 To project.numeroDePlanos Step 1
      ca = c_audiencia(i)
      p = ca.panel_de_ubicacion
      p.Parent = Me.panel_audiences_location
      p.Left = 0
      ' Rows stack 30 apart, so plane 3 sits at 10 + 2*30 = 70.
      p.Top = t + (i - 1) * dt

    Next

    controles_deshabilitados = resetear
  End Sub

  ''' <summary>
  ''' This reuses the rows that inicializar created and adds a row for each plane past them.
  ''' </summary>
  Sub adaptarseAProject(ByVal project_ As Projecto)
    project = project_
    Dim i As Integer

    For i = 1 To project.numeroDePlanos
      If c_audiencia(i) Is Nothing Then añadeFila(i)
      c_audiencia(i).setAudiencia(project.plano(i))
      c_audiencia(i).actualizar()
    Next
  End Sub

  ''' <summary>
  ''' A row for plane n, added after inicializar, placed as inicializar places the others.
  ''' </summary>
  Public Sub añadeFila(n As Integer)
    c_audiencia(n) = New ControlAudiencia
    c_audiencia(n).setAudiencia(project.plano(n))
    c_audiencia(n).actualizar()
    c_audiencia(n).panel_de_ubicacion.Parent = Me.panel_audiences_location
    c_audiencia(n).panel_de_ubicacion.Left = 0
    c_audiencia(n).panel_de_ubicacion.Top = 10 + (n - 1) * 30
  End Sub

  Public Sub actualizarControles()
    Dim resetear As Boolean = controles_deshabilitados
    controles_deshabilitados = True

    For i = 1 To project.numeroDePlanos Step 1

      c_audiencia(i).actualizar()
    Next
    controles_deshabilitados = resetear
  End Sub

End Class
