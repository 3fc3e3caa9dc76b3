''' <summary>
''' Checks the main form's startup and how ValidaServicio chooses an address. Showing the form runs
''' Load, which fills the shared Config from Configuracion.xml and fills both station lists from the
''' service's six stations. The second test breaks first the main address and then the alternate one
''' in MySettings. It expects ws to switch to the alternate address, and then an exception once
''' neither answers.
''' </summary>
<Collection("Servicios")>
Public Class InicioTests

    <Fact>
    Public Sub Start_ReadsConfiguracion_ListsTheStations_AndKnowsItsUser()
        EnHiloUi(Sub()
                     Using f As New frmPrincipal
                         f.Show()
                         Assert.Equal("sistemas@localhost,soporte@localhost", Config.Direcciones)
                         Assert.Equal(2525, Config.PuertoCorreo)
                         Assert.Equal(6, f.cboEstacion.Items.Count)
                         Assert.Equal(6, f.cboEstacionVale.Items.Count)
                         Assert.Equal("E101", CType(f.cboEstacion.SelectedItem, clsEstacion).strCodigo)
                         Assert.Equal(Environment.UserName, f.Usuario)
                     End Using
                 End Sub)
    End Sub

    <Fact>
    Public Sub ValidaServicio_TakesTheSecondAddressWhenTheFirstDoesNotAnswer_AndFailsWhenNeitherDoes()
        Dim ajustes = Global.SIO8SD.My.MySettings.Default
        Dim muerta = "http://127.0.0.1:1/wsSD/wsSD.asmx"
        Try
            ajustes("SIO8SD_wsSD_wsSD") = muerta
            ValidaServicio()
            Assert.Equal(ajustes.SIO8SD_wsSD_wsSD_Alterno, ws.Url)
            Assert.Equal(600000, ws.Timeout)

            ajustes("SIO8SD_wsSD_wsSD_Alterno") = muerta
            Dim ex = Assert.Throws(Of Exception)(Sub() ValidaServicio())
            Assert.Equal("No se pudo conectar con el servicio web Facturacion", ex.Message)
        Finally
            ' Both addresses are pointed back at the fixture's service and ValidaServicio runs
            ' again, so tests that run after this one find ws connected.
            ajustes("SIO8SD_wsSD_wsSD") = Servicios.Direccion
            ajustes("SIO8SD_wsSD_wsSD_Alterno") = Servicios.Direccion
            ValidaServicio()
        End Try
    End Sub
End Class
