Imports System.Threading

''' <summary>
''' The program as the tests see it: one main window (direct), built and loaded once on its own
''' UI thread, as the program starts it; every test that touches forms runs its body there.
''' </summary>
Public Module Programa
    Private hilo As Thread
    Private ventana As direct
    Private listo As New ManualResetEvent(False)
    Private falloAlCargar As Exception

    Public ReadOnly Property principal As direct
        Get
            Arranca()
            Return ventana
        End Get
    End Property

    Private Sub Arranca()
        SyncLock listo
            If hilo Is Nothing Then
                hilo = New Thread(AddressOf BucleUI)
                hilo.SetApartmentState(ApartmentState.STA)
                hilo.IsBackground = True
                hilo.Start()
                AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf Cierra
            End If
        End SyncLock
        listo.WaitOne()
        If falloAlCargar IsNot Nothing Then Throw New Exception("The main window did not load", falloAlCargar)
    End Sub

    Private Sub BucleUI()
        Try
            ventana = Global.QUARANEX.My.MyProject.Forms.direct
            ventana.Show()
            Application.DoEvents()
        Catch ex As Exception
            falloAlCargar = ex
        End Try
        listo.Set()
        If falloAlCargar Is Nothing Then Application.Run(ventana)
    End Sub

    ''' <summary>
    ''' Ends the UI thread before the process ends, with the project counted as saved so that
    ''' closing the main window asks nothing.
    ''' </summary>
    Private Sub Cierra(sender As Object, e As EventArgs)
        If falloAlCargar IsNot Nothing OrElse ventana Is Nothing Then Return
        ventana.Invoke(Sub()
                           ventana.guardaVARIABLE_proyecto_MAIN()
                           ventana.proyecto_guardado_boolean = True
                           Application.ExitThread()
                       End Sub)
        hilo.Join(10000)
    End Sub

    ''' <summary>
    ''' Runs a test body on the UI thread, with the program loaded, and passes its failure on.
    ''' </summary>
    Public Sub EnUI(cuerpo As Action)
        Dim f As direct = principal
        Dim fallo As Exception = Nothing
        f.Invoke(Sub()
                     Try
                         cuerpo()
                     Catch ex As Exception
                         fallo = ex
                     End Try
                 End Sub)
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

    ''' <summary>
    ''' Runs the body and returns how many message boxes it showed (each one is closed).
    ''' </summary>
    Public Function Avisos(cuerpo As Action) As Integer
        Dim n As Integer = 0
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each v As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If v.GetType.Name = "MessageBoxForm" Then v.Close() : n += 1
                               Next
                           End Sub
        t.Start()
        Try
            cuerpo()
        Finally
            t.Stop()
        End Try
        Return n
    End Function
End Module
