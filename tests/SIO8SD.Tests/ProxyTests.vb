''' <summary>
''' The proxy calls the program offers its callers beside those ctrProcesaVales makes.
''' </summary>
<Collection("Servicios")>
Public Class ProxyTests
    Private ReadOnly S As Servicios

    Public Sub New(servicios As Servicios)
        S = servicios
        ' xUnit builds a new instance for each test, so ws is pointed at the fixture's address
        ' before every one.
        ValidaServicio()
    End Sub

    <Fact>
    Public Sub ActualizaBitacoraEnc_SetsTheStatusOfAHeader()
        ' The header has to exist first, because the service answers ActualizaBitacoraEnc for an
        ' unknown key with Errores set.
        ws.InsertaBitacoraEnc(New clsEncBitacora With {.strClave = "V-T90", .strUsuarioAlta = "prueba", .datFechaAlta = Now})
        Dim r = ws.ActualizaBitacoraEnc("V-T90", 1)
        Assert.False(r.Errores)
        ' The service's printed lines reach SalidaWs asynchronously, hence the wait.
        Assert.True(Espera(Function() Servicios.Lineas(S.SalidaWs, "ActualizaBitacoraEnc V-T90 estatus 1").Count = 1))
    End Sub

    <Fact>
    Public Sub ObtieneCantidadesAsync_RaisesCompletedWithTheResult()
        Dim recibido As ObtieneCantidadesCompletedEventArgs = Nothing
        Dim listo As New ManualResetEvent(False)
        Dim manejador As ObtieneCantidadesCompletedEventHandler = Sub(sender, e)
                                                                     recibido = e
                                                                     listo.Set()
                                                                 End Sub
        AddHandler ws.ObtieneCantidadesCompleted, manejador
        Try
            ' The user state passed here must come back unchanged in the completed event's
            ' UserState.
            ws.ObtieneCantidadesAsync(New clsEstacionDatos With {.intEstacion = 104, .strFecha = "20261201"}, "estado")
            Assert.True(listo.WaitOne(30000))
        Finally
            RemoveHandler ws.ObtieneCantidadesCompleted, manejador
        End Try
        Assert.Null(recibido.Error)
        Assert.Equal("estado", recibido.UserState)
        ' Station 104 has one voucher on each machine, with EESS listed first; a Total of 600 is
        ' the value of that single EESS voucher.
        Assert.Equal({"EESS", "SERVER"}, recibido.Result.Select(Function(c) c.Maquina))
        Assert.Equal({1, 1}, recibido.Result.Select(Function(c) c.Cantidad))
        Assert.Equal(600D, recibido.Result(0).Total)
    End Sub
End Class
