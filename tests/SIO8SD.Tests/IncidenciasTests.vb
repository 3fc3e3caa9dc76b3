''' <summary>
''' Incidents run from frmPrincipal's entry as a user runs them, against the stand-ins. Each
''' station of stubs/wsSD/datos.txt holds one case; every key is used once.
''' </summary>
<Collection("Servicios")>
Public Class IncidenciasTests
    ''' <summary>
    ''' Results are checked only by the start of lblMensaje, so any text after these phrases goes
    ''' unchecked.
    ''' </summary>
    Const Reparado = "Se han aplicado las soluciones correctamente"
    Const SinProblema = "No se encontro ningun problema"
    Const NoResuelto = "No se pudo resolver el problema"

    ''' <summary>
    ''' The Servicios fixture is shared by every class in the Servicios collection, so SalidaWs and
    ''' SalidaSmtp gather the output of all their tests; that is why each check filters lines by its
    ''' own key.
    ''' </summary>
    Private ReadOnly S As Servicios

    Public Sub New(servicios As Servicios)
        S = servicios
    End Sub

    ''' <summary>
    ''' Types the incident on 2026-12-01, presses the button, waits for SI and NO, answers and
    ''' checks that the entry shows again. Returns the message the control showed.
    ''' </summary>
    Private Function Incidencia(clave As String, estacion As Integer, respuesta As String, Optional estacionVale As Integer = 101) As String
        ' Set inside the lambda on the UI thread and read once EnHiloUi returns, which waits for
        ' that lambda to finish.
        Dim mensaje As String = Nothing
        EnHiloUi(Sub()
                     ' Show raises Load, which checks the service and fills both combos from the
                     ' same station array, so one index list serves both.
                     Using f As New frmPrincipal
                         f.Show()
                         Dim lista = f.cboEstacion.Items.Cast(Of clsEstacion)().ToList()
                         f.cboEstacion.SelectedIndex = lista.FindIndex(Function(x) x.intEstacion = estacion)
                         f.cboEstacionVale.SelectedIndex = lista.FindIndex(Function(x) x.intEstacion = estacionVale)
                         f.dtpFecha.Value = New Date(2026, 12, 1)
                         f.txtClave.Text = clave
                         f.txtDescripcion.Text = "Descripcion de " & clave
                         ' PerformClick runs btnProcesar_Click at once: with a non-empty key it
                         ' docks a new ctrProcesaVales over the form and hides pnlEntrada, which
                         ' the next two lines check.
                         f.btnProcesar.PerformClick()
                         Dim ctr = f.Controls.OfType(Of ctrProcesaVales)().Single()
                         Assert.False(f.pnlEntrada.Visible)
                         ' Espera pumps messages so the control's background work can report back
                         ' on this thread; btnsi showing means the control has reached its
                         ' question, within 30 seconds.
                         Assert.True(Espera(Function() ctr.btnsi.Visible))
                         ' Read before answering, because answering leads to Termino, which
                         ' removes and disposes the control.
                         mensaje = ctr.lblMensaje.Text
                         If respuesta = "SI" Then ctr.btnsi.PerformClick() Else ctr.btnno.PerformClick()
                         ' Checked straight after the click with no pumping, so the answer must
                         ' raise Termino synchronously for frmPrincipal to restore the entry.
                         Assert.True(f.pnlEntrada.Visible)
                         Assert.Empty(f.Controls.OfType(Of ctrProcesaVales)())
                     End Using
                 End Sub)
        Return mensaje
    End Function

    ''' <summary>
    ''' The detail steps the service logged for the key, in order, once the header is there too.
    ''' </summary>
    Private Function Pasos(clave As String, cuantos As Integer) As List(Of String)
        ' Waits for at least cuantos detail lines and exactly one header line; its result is not
        ' checked, because the assertions below fail anyway if the lines never arrive. The space
        ' after the key keeps V-T01 from matching V-T010.
        Espera(Function() Servicios.Lineas(S.SalidaWs, "InsertaBitacoraDet " & clave & " ").Count >= cuantos AndAlso
                          Servicios.Lineas(S.SalidaWs, "InsertaBitacoraEnc " & clave & " ").Count = 1)
        ' The header must carry status 0, the user name Load stores in Usuario, and the
        ' description Incidencia typed.
        Assert.Single(Servicios.Lineas(S.SalidaWs, "InsertaBitacoraEnc " & clave & " estatus 0 usuario " & Environment.UserName & " descripcion Descripcion de " & clave))
        ' Keeps the text from paso on: InsertaBitacoraDet V-T01 paso 4 Proceso Terminado |
        ' followed by a space (printed for an empty result) becomes paso 4 Proceso Terminado |.
        Return Servicios.Lineas(S.SalidaWs, "InsertaBitacoraDet " & clave & " ").Select(Function(l) l.Substring(l.IndexOf(" paso ") + 1).TrimEnd()).ToList()
    End Function

    ''' <summary>
    ''' The message the SMTP stand-in printed for the key, headers and decoded body; Nothing if none
    ''' (with esperar, none within ten seconds).
    ''' </summary>
    Private Function Correo(clave As String, esperar As Boolean) As String
        Dim mensaje As String = Nothing
        ' With esperar, the output is polled for up to ten seconds; without it, Impreso looks once
        ' at what has been captured so far.
        If esperar Then Espera(Function() Impreso(clave, mensaje), 10) Else Impreso(clave, mensaje)
        Return mensaje
    End Function

    ''' <summary>
    ''' True once the message for the key has been printed whole, up to its END MESSAGE line.
    ''' </summary>
    Private Function Impreso(clave As String, ByRef mensaje As String) As Boolean
        ' This is the same lock the output handler in Servicios takes when it adds a line, so the
        ' list does not change while it is searched.
        SyncLock S.SalidaSmtp
            ' List.IndexOf needs the whole line to equal this subject, so the key must end the
            ' line.
            Dim inicio = S.SalidaSmtp.IndexOf("Subject: Incidencia de Vales No. " & clave)
            If inicio < 0 Then Return False
            ' Until the end marker after the subject has been printed the message is incomplete,
            ' so False keeps Espera polling.
            Dim fin = S.SalidaSmtp.FindIndex(inicio, Function(l) l.StartsWith("------------ END MESSAGE"))
            If fin < 0 Then Return False
            ' Searches backward from the subject to the nearest message start, so the headers
            ' above the subject are kept; the range stops just before the end marker.
            inicio = S.SalidaSmtp.FindLastIndex(inicio, Function(l) l.StartsWith("---------- MESSAGE FOLLOWS"))
            Dim lineas = S.SalidaSmtp.GetRange(inicio, fin - inicio)
            ' The first empty line splits the headers from the body; the body lines are joined and
            ' decoded as Base64 of UTF-8, and the result is the headers, a line feed and that
            ' text.
            Dim cuerpo = lineas.IndexOf("")
            Dim texto = Text.Encoding.UTF8.GetString(Convert.FromBase64String(String.Concat(lineas.Skip(cuerpo + 1))))
            mensaje = String.Join(vbLf, lineas.Take(cuerpo)) & vbLf & texto
            Return True
        End SyncLock
    End Function

    <Fact>
    Public Sub V_StationHoldsMore_CopiesTheMissingVouchersToTheServer_LogsEachStep_AndNoMailsIT()
        ' Station 101 counts 3 vouchers on EESS and 1 on SERVER; the 2 EESS folios absent from
        ' SERVER, 1002 and 1003, are copied one at a time with ActualizaVales.
        Assert.StartsWith(Reparado, Incidencia("V-T01", 101, "NO"))
        Assert.Equal({"paso 1 Identificando posibles problemas... |",
                      "paso 2 Cantidades Diferentes | Estacion:3 Server1",
                      "paso 3 Obteniendo Vales | Vales:2",
                      "paso 4 Proceso Terminado |"}, Pasos("V-T01", 4))
        Assert.Single(Servicios.Lineas(S.SalidaWs, "ActualizaVales estacion 101 folio 1002 de EESS a SERVER"))
        Assert.Single(Servicios.Lineas(S.SalidaWs, "ActualizaVales estacion 101 folio 1003 de EESS a SERVER"))

        ' This repaired case expects a mail even though the answer was NO, and waits for it
        ' because the SMTP output arrives asynchronously.
        Dim mensaje = Correo("V-T01", True)
        Assert.NotNull(mensaje)
        Assert.Contains("From: ""Incidencia Vales"" <vales@localhost>", mensaje)
        Assert.Contains("To: sistemas@localhost, soporte@localhost", mensaje)
        Assert.Contains("Descripcion: Descripcion de V-T01", mensaje)
    End Sub

    <Fact>
    Public Sub V_ServerHoldsMore_CopiesTheMissingVouchersToTheStation_AndSiSendsNoMail()
        ' Here the copy runs from SERVER to EESS, for the one folio the station lacks.
        Assert.StartsWith(Reparado, Incidencia("V-T02", 102, "SI"))
        Assert.Contains("paso 3 Obteniendo Vales | Vales:1", Pasos("V-T02", 4))
        Assert.Single(Servicios.Lineas(S.SalidaWs, "ActualizaVales estacion 102 folio 2002 de SERVER a EESS"))
        ' Checked without waiting, so this only shows that no mail for the key had been printed
        ' when the incident ended.
        Assert.Null(Correo("V-T02", False))
    End Sub

    <Fact>
    Public Sub V_EqualCountsWithVouchersNotCaptured_AreEqualled()
        ' Station 103 has 2 vouchers on each side, and IgualaVales marks the 2 SERVER ones that
        ' are not captured as captured.
        Assert.StartsWith(Reparado, Incidencia("V-T03", 103, "SI"))
        Assert.Equal({"paso 1 Identificando posibles problemas... |",
                      "paso 2 Cantidades Iguales | Estacion:2 Server2",
                      "paso 3 Vales no capturados | vales:2",
                      "paso 4 Proceso Terminado |"}, Pasos("V-T03", 4))
        Assert.Single(Servicios.Lineas(S.SalidaWs, "IgualaVales estacion 103 fecha 20261201 vales capturados 2"))
    End Sub

    <Fact>
    Public Sub V_NothingWrong_Gives60_AndSiMailsIT()
        ' The counts are 1 and 1 and nothing is waiting to be captured, so the run ends with a
        ' second paso 2 line reporting no problem, three detail lines in all.
        Assert.StartsWith(SinProblema, Incidencia("V-T04", 104, "SI"))
        Assert.Equal({"paso 1 Identificando posibles problemas... |",
                      "paso 2 Cantidades Iguales | Estacion:1 Server1",
                      "paso 2 No se encontro ningun problema |"}, Pasos("V-T04", 3))
        Assert.Contains("To: sistemas@localhost, soporte@localhost", Correo("V-T04", True))
    End Sub

    <Fact>
    Public Sub V_RefusedUpdate_Gives99_AndNoSendsNoMail()
        ' Folio 6001 is listed as missing for the date, but ActualizaVales finds it on SERVER for
        ' the station on any date and refuses it; that message becomes the last step.
        Assert.StartsWith(NoResuelto, Incidencia("V-T05", 106, "NO"))
        Assert.Equal("paso 4 Error al procesar los vales | El folio 6001 ya existe en SERVER", Pasos("V-T05", 4).Last())
        Assert.Null(Correo("V-T05", False))
    End Sub

    <Fact>
    Public Sub P_CancelsOnlyTheOpenInvoicesWithoutVouchers()
        ' Of station 105's invoices, only the open ones for the date whose voucher folio has no
        ' voucher at the station are cancelled; a count of 2 over the whole output shows no other
        ' invoice was.
        Assert.StartsWith(Reparado, Incidencia("P-T01", 105, "SI"))
        Assert.Equal({"paso 1 Identificando posibles problemas... |",
                      "paso 2 Facturas sin vales | Facturas:2",
                      "paso 3 Proceso Terminado |"}, Pasos("P-T01", 3))
        Assert.Equal(2, Servicios.Lineas(S.SalidaWs, "CancelaFactura ").Count)
        Assert.Single(Servicios.Lineas(S.SalidaWs, "CancelaFactura GAL010101AAA A7002"))
        Assert.Single(Servicios.Lineas(S.SalidaWs, "CancelaFactura GAL010101AAA A7003"))
    End Sub

    <Fact>
    Public Sub P_NothingToCancel_Gives60_AndNoSendsNoMail()
        ' Station 104 has no such invoice, so the incident stops at step 2 with no problem found.
        Assert.StartsWith(SinProblema, Incidencia("P-T02", 104, "NO"))
        Assert.Equal("paso 2 No se encontro ningun problema |", Pasos("P-T02", 2).Last())
        Assert.Null(Correo("P-T02", False))
    End Sub

    <Fact>
    Public Sub C_RegistersTheVoucherStation_AndARegisteredOneGives99()
        ' With station 101 and voucher station 102 the pair is new, so the service registers it.
        Assert.StartsWith(Reparado, Incidencia("C-T01", 101, "SI", 102))
        Assert.Single(Servicios.Lineas(S.SalidaWs, "InsertaEstacionVales estacion 101 estacion de vales 102"))
        Assert.Equal("paso 3 Proceso Terminado |", Pasos("C-T01", 3).Last())

        ' The pair 104 and 105 is already registered, so the service refuses it and its message
        ' becomes the last step.
        Assert.StartsWith(NoResuelto, Incidencia("C-T02", 104, "SI", 105))
        Assert.Equal("paso 3 Error al insertar la estacion | La estacion de vales 105 ya esta registrada para la estacion 104", Pasos("C-T02", 3).Last())
    End Sub
End Class
