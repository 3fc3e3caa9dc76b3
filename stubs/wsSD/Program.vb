' Stand-in for the voucher SOAP service (wsSD) that SIO8SD calls; not the real service.
' Usage: dotnet wsSD.dll PORT. Serves /wsSD/wsSD.asmx on 127.0.0.1:PORT over the data in
' datos.txt, and prints every write it makes.
Module Program
    Sub Main(args As String())
        Dim builder = WebApplication.CreateBuilder()
        builder.Logging.ClearProviders()
        builder.WebHost.UseUrls("http://127.0.0.1:" & args(0))
        builder.Services.AddSoapCore()
        builder.Services.AddSingleton(Of IwsSD)(New ServicioSD(IO.Path.Combine(AppContext.BaseDirectory, "datos.txt")))
        Dim app = builder.Build()
        CType(app, IApplicationBuilder).UseSoapEndpoint(Of IwsSD)("/wsSD/wsSD.asmx", New SoapEncoderOptions(), SoapSerializer.XmlSerializer)
        Console.WriteLine("wsSD escuchando en el puerto " & args(0))
        app.Run()
    End Sub
End Module
