''' <summary>
''' Shares one web service proxy and one configuration object across the program. ValidaServicio
''' tries the primary URL and then the alternate one, raising an error only if both fail, and then
''' sets a ten-minute timeout.
''' </summary>
Module ModGlobal
    Public ws As New wsSD.wsSD
    Public Config As New Configuracion

    Public Sub ValidaServicio()
        Try
            ws.Url = My.Settings.SIO8SD_wsSD_wsSD
            ws.EstaActivo()
        Catch ex As Exception
            Try
                ws.Url = My.Settings.SIO8SD_wsSD_wsSD_Alterno
                ws.EstaActivo()
            Catch ex2 As Exception
                Throw New Exception("No se pudo conectar con el servicio web Facturacion")
            End Try
        End Try

        ws.Timeout = 600000
    End Sub
End Module
