''' <summary>
''' State of the 3D view's floor-point mode: the point under the cursor (pCandidato), the last
''' clicked point (pMemoria, also the "last selected point" other jobs use), the height the pick
''' is given, and the distance between the last two clicks. Shared, so one state for the whole
''' process.
''' </summary>
Public Class datosModoPuntoPiso
    Public Shared pCandidato As New punto3d
    Public Shared pMemoria As New punto3d
    ''' <summary>
    ''' Height, in model units, given to the picked floor point; changed by the mouse wheel.
    ''' </summary>
    Public Shared altura As Double = 0
    Public Shared numeroDePuntosClickeados As Integer = 0
    ''' <summary>
    ''' Distance between the last two clicked points; 0 until two points have been clicked.
    ''' </summary>
    Public Shared ultimaDistanciaMedida As Double = 0

    ''' <summary>
    ''' One wheel step, in model units.
    ''' </summary>
    Private Const pasoDeAltura As Double = 0.1

    Public Shared Sub aumentarAltura()
        altura = altura + pasoDeAltura
    End Sub

    Public Shared Sub disminuirAltura()
        altura = altura - pasoDeAltura
    End Sub

    ''' <summary>
    ''' Stores a copy of the candidate as the clicked point. From the second click on, the
    ''' distance from the previous clicked point is kept first.
    ''' </summary>
    Public Shared Sub guardaCandidatoEnMemoria()
        If numeroDePuntosClickeados >= 1 Then
            ultimaDistanciaMedida = Calculador.distancia_3d(pMemoria, pCandidato)
        End If
        pMemoria.setPoint3d(pCandidato)
        numeroDePuntosClickeados = numeroDePuntosClickeados + 1
    End Sub

    ''' <summary>
    ''' Forgets the clicks and the measured distance; pMemoria and the height stay.
    ''' </summary>
    Public Shared Sub reset()
        numeroDePuntosClickeados = 0
        ultimaDistanciaMedida = 0
    End Sub
End Class
