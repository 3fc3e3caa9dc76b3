''' <summary>
''' Starts the two stand-ins the program talks to, as the README does: the voucher service from
''' stubs/wsSD and Debian's aiosmtpd, on the ports of src/app.config and src/Configuracion.xml.
''' Keeps what each one prints.
''' </summary>
Public Class Servicios
    Implements IDisposable

    Public ReadOnly SalidaWs As New List(Of String)
    Public ReadOnly SalidaSmtp As New List(Of String)
    Private ReadOnly Procesos As New List(Of Process)

    Public Const Direccion = "http://127.0.0.1:5187/wsSD/wsSD.asmx"

    Public Sub New()
        ' Inside the test host, Mono's settings provider reads no config file of this program, so
        ' the two addresses are pointed at the stand-in here, as src/app.config does for the exe.
        Global.SIO8SD.My.MySettings.Default("SIO8SD_wsSD_wsSD") = Direccion
        Global.SIO8SD.My.MySettings.Default("SIO8SD_wsSD_wsSD_Alterno") = Direccion
        Dim raiz = New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Dim configuracion = raiz.Parent.Name
        Do Until IO.Directory.Exists(IO.Path.Combine(raiz.FullName, "stubs"))
            raiz = raiz.Parent
        Loop
        Inicia("dotnet", IO.Path.Combine(raiz.FullName, "stubs", "wsSD", "bin", configuracion, "net10.0", "wsSD.dll") & " 5187", SalidaWs)
        Inicia("/usr/bin/python3", "-u -m aiosmtpd -n -l 127.0.0.1:2525", SalidaSmtp)
        Escucha(5187)
        Escucha(2525)
    End Sub

    Private Sub Inicia(programa As String, argumentos As String, salida As List(Of String))
        Dim p As New Process
        p.StartInfo = New ProcessStartInfo(programa, argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        AddHandler p.OutputDataReceived, Sub(s, e)
                                             If e.Data IsNot Nothing Then SyncLock salida : salida.Add(e.Data) : End SyncLock
                                         End Sub
        p.Start()
        p.BeginOutputReadLine()
        Procesos.Add(p)
    End Sub

    Private Shared Sub Escucha(puerto As Integer)
        Dim limite = Now.AddSeconds(60)
        Do
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", puerto)
                    Return
                End Using
            Catch ex As Net.Sockets.SocketException
                If Now > limite Then Throw
                Thread.Sleep(200)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' The lines printed so far that contain the text.
    ''' </summary>
    Public Shared Function Lineas(salida As List(Of String), texto As String) As List(Of String)
        SyncLock salida
            Return salida.FindAll(Function(l) l.Contains(texto))
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In Procesos
            p.Kill()
            p.WaitForExit()
        Next
    End Sub
End Class

<CollectionDefinition("Servicios")>
Public Class ColeccionServicios
    Implements ICollectionFixture(Of Servicios)
End Class

Public Module Ui
    Private ReadOnly Trabajos As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Hilo As Thread = IniciaHilo()

    ''' <summary>
    ''' One STA thread with the Windows Forms context runs every form, as the program runs its
    ''' forms: Mono's context sends its posts to the first thread that used it, so the
    ''' BackgroundWorker reports back to this thread alone.
    ''' </summary>
    Private Function IniciaHilo() As Thread
        Dim t As New Thread(Sub()
                                SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                                For Each trabajo In Trabajos.GetConsumingEnumerable()
                                    trabajo()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub EnHiloUi(cuerpo As Action)
        Dim falla As Exception = Nothing
        Dim listo As New ManualResetEventSlim
        Trabajos.Add(Sub()
                         Try
                             cuerpo()
                         Catch ex As Exception
                             falla = ex
                         End Try
                         listo.Set()
                     End Sub)
        listo.Wait()
        If falla IsNot Nothing Then Throw New Exception(falla.ToString(), falla)
    End Sub

    ''' <summary>
    ''' Pumps the messages until the condition holds; False after the time runs out.
    ''' </summary>
    Public Function Espera(condicion As Func(Of Boolean), Optional segundos As Integer = 30) As Boolean
        Dim limite = Now.AddSeconds(segundos)
        Do Until condicion()
            If Now > limite Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function
End Module
