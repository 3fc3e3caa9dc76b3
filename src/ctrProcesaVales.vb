' Runs one of three repair routines for vouchers on a background worker, chosen by the first
' letter of ClaveSD, and logs every step to the service as a log header plus detail rows. Callers
' set DatosEstacion, DatosEstacionVale, ClaveSD and Descripcion, then call Comienza. Comienza
' writes the header, hides the answer buttons and starts the worker. The worker reports fixed
' progress codes that ProgressChanged turns into a question and a No_es_Si flag, and the flag
' decides which button sends the incident email before Termino is raised.
Imports SIO8SD.wsSD
Imports System.Net.Mail

Public Class ctrProcesaVales
    Public Property DatosEstacion As clsEstacionDatos
    Public Property DatosEstacionVale As clsEstacionDatos
    Public Property ClaveSD As String
    Public Property Descripcion As String
    Event Termino()

    ''' <summary>
    ''' Comienza replaces this header on every run, so each run gets a fresh object.
    ''' </summary>
    Dim BitacoraEnc As New clsEncBitacora
    ''' <summary>
    ''' A single detail object is reused by every InsertaBitacora call, which overwrites all of its
    ''' fields before each insert.
    ''' </summary>
    Dim BitacoraDet As New clsDetBitacora
    ''' <summary>
    ''' Picks the branch in bwProceso_DoWork: 1 reconciles voucher counts, 2 cancels invoices
    ''' without vouchers, 3 inserts the voucher station. It must be set before RunWorkerAsync.
    ''' </summary>
    Dim Paso As Integer
    ''' <summary>
    ''' True only after progress code 50, where the question is whether the fix worked, so there
    ''' "No" reports. After codes 60 or 99 the question is whether to report, so "Yes" reports.
    ''' </summary>
    Dim No_es_Si As Boolean = False

    ''' <summary>
    ''' Needs both station objects to be non-null for the parameter string, a non-empty ClaveSD for
    ''' Substring, and a parent form that is a frmPrincipal, or CType throws.
    ''' </summary>
    Sub Comienza()
        BitacoraEnc = New clsEncBitacora
        With BitacoraEnc
            .datFechaAlta = Now
            .intEstatus = 0
            .strClave = ClaveSD
            ' Records every input of the run in the header so the detail rows can be traced back
            ' to their parameters.
            .strParametrosUsados = String.Format("Datos Estacion[intEstacion:{0}, strBaseCartera:{1}, strCodigo:{2}, strFecha:{3}] Datos Estacion Vale[intEstacion:{4}, strBaseCartera:{5}, strCodigo:{6}, strFecha:{7}]", DatosEstacion.intEstacion, DatosEstacion.strBaseCartera, DatosEstacion.strCodigo, DatosEstacion.strFecha, DatosEstacionVale.intEstacion, DatosEstacionVale.strBaseCartera, DatosEstacionVale.strCodigo, DatosEstacionVale.strFecha)
            .strUsuarioAlta = CType(Me.ParentForm, frmPrincipal).Usuario
            .strDescripcion = Descripcion
        End With
        btnsi.Visible = False
        btnno.Visible = False
        pb1.Visible = True
        ' The header is inserted before the worker starts, so it exists before any detail row.
        ws.InsertaBitacoraEnc(BitacoraEnc)
        ' For example, a ClaveSD starting with "P" goes to PolizaVales and Paso 2. Any other first
        ' letter writes the header but starts no worker, so the buttons stay hidden.
        Select Case ClaveSD.Substring(0, 1)
            Case "V"
                ValesFiliales()
            Case "P"
                PolizaVales()
            Case "C"
                CapturaVales()
        End Select

    End Sub

    ''' <summary>
    ''' Each of these three starters differs only in the Paso it sets. RunWorkerAsync throws if the
    ''' worker is still busy, so a second Comienza during a run fails.
    ''' </summary>
    Private Sub ValesFiliales()
        lblMensaje.Text = "Identificando posibles problemas..."
        Paso = 1
        bwProceso.RunWorkerAsync()
    End Sub

    Private Sub PolizaVales()
        lblMensaje.Text = "Identificando posibles problemas..."
        Paso = 2
        bwProceso.RunWorkerAsync()
    End Sub

    Private Sub CapturaVales()
        lblMensaje.Text = "Identificando posibles problemas..."
        Paso = 3
        bwProceso.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs off the UI thread, so it only talks to the UI through ReportProgress. The first log
    ''' call sits outside the Try, so a failure there ends the work without progress code 99.
    ''' </summary>
    Private Sub bwProceso_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwProceso.DoWork
        InsertaBitacora(1, "Identificando posibles problemas...", "")
        Try
            Select Case Paso
                Case 1

                    bwProceso.ReportProgress(10)
                    ' The station count comes from the "EESS" entry and the server count from the
                    ' "SERVER" entry. A missing entry leaves its count at 0, and if an entry
                    ' repeats, the last one wins.
                    Dim cantidades() As clsCantidadVales = ws.ObtieneCantidades(DatosEstacion)
                    Dim Cest As Integer = 0
                    Dim Csrv As Integer = 0
                    For Each c As clsCantidadVales In cantidades
                        If c.Maquina = "EESS" Then
                            Cest = c.Cantidad
                        End If
                        If c.Maquina = "SERVER" Then
                            Csrv = c.Cantidad
                        End If
                    Next
                    Dim Error_ As Boolean = False
                    Dim NoProblema As Boolean = True
                    If Cest <> Csrv Then
                        NoProblema = False
                        bwProceso.ReportProgress(20)
                        InsertaBitacora(2, "Cantidades Diferentes", String.Format("Estacion:{0} Server{1}", Cest, Csrv))
                        ' The sign of the difference picks the direction flag sent to the service.
                        ' For example, station 12 and server 10 give direction 0, while station 8
                        ' and server 10 give direction 1.
                        If Cest > Csrv Then
                            Dim Folios() As clsValeFaltante = ws.ObtieneValesFaltantes(DatosEstacion, 0)
                            InsertaBitacora(3, "Obteniendo Vales", String.Format("Vales:{0}", Folios.Length))
                            ' Stops at the first voucher the service rejects, so the vouchers
                            ' after it are left unprocessed.
                            For Each F As clsValeFaltante In Folios
                                Dim vr As clsResultado = ws.ActualizaVales(DatosEstacion, 0, F)
                                If vr.Errores Then
                                    bwProceso.ReportProgress(99)
                                    InsertaBitacora(4, "Error al procesar los vales", vr.Mensaje)
                                    Error_ = True
                                    Exit For
                                End If
                            Next
                        Else
                            Dim Folios() As clsValeFaltante = ws.ObtieneValesFaltantes(DatosEstacion, 1)
                            InsertaBitacora(3, "Obteniendo Vales", String.Format("Vales:{0}", Folios.Length))
                            For Each F As clsValeFaltante In Folios
                                Dim vr As clsResultado = ws.ActualizaVales(DatosEstacion, 1, F)
                                If vr.Errores Then
                                    bwProceso.ReportProgress(99)
                                    InsertaBitacora(4, "Error al procesar los vales", vr.Mensaje)
                                    Error_ = True
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        bwProceso.ReportProgress(20)
                        InsertaBitacora(2, "Cantidades Iguales", String.Format("Estacion:{0} Server{1}", Cest, Csrv))
                        ' Only the first status entry is read. A non-empty result with a quantity
                        ' of 0 still clears NoProblema, so the run ends as "Proceso Terminado"
                        ' with code 50 even though nothing was changed.
                        Dim canttot() As clsCantidadVales = ws.ObtieneCantidadesEstatus(DatosEstacion)
                        If canttot.Length > 0 Then
                            NoProblema = False
                            If canttot(0).Cantidad > 0 Then
                                InsertaBitacora(3, "Vales no capturados", String.Format("vales:{0}", canttot(0).Cantidad))
                                Dim vr As clsResultado = ws.IgualaVales(DatosEstacion)

                                If vr.Errores Then
                                    bwProceso.ReportProgress(99)
                                    InsertaBitacora(4, "Error al igualar los vales", vr.Mensaje)
                                    Error_ = True
                                End If
                            End If
                        End If

                    End If
                    ' Exactly one final code is reported: 99 (already sent on error), 50 when
                    ' fixes were applied cleanly, or 60 when nothing was found. The last code
                    ' decides the message and No_es_Si.
                    If Not Error_ And Not NoProblema Then
                        bwProceso.ReportProgress(50)
                        InsertaBitacora(4, "Proceso Terminado", "")
                    End If
                    If NoProblema Then
                        bwProceso.ReportProgress(60)
                        InsertaBitacora(2, "No se encontro ningun problema", "")
                    End If
                Case 2

                    bwProceso.ReportProgress(15)
                    ' Each invoice that has no vouchers is cancelled in turn, stopping at the
                    ' first failed cancellation.
                    Dim Facs() As clsFacturaSinVales = ws.ObtieneFacturasSinVales(DatosEstacion)
                    Dim Error_ As Boolean = False
                    If Facs.Length > 0 Then
                        bwProceso.ReportProgress(20)
                        InsertaBitacora(2, "Facturas sin vales", String.Format("Facturas:{0}", Facs.Length))
                        For Each F As clsFacturaSinVales In Facs
                            Dim res As clsResultado = ws.CancelaFactura(F)
                            If res.Errores Then
                                bwProceso.ReportProgress(99)
                                InsertaBitacora(3, "Error al cancelar facturas", res.Mensaje)
                                Error_ = True
                                Exit For
                            End If
                        Next
                        If Not Error_ Then
                            bwProceso.ReportProgress(50)
                            InsertaBitacora(3, "Proceso Terminado", "")
                        End If
                    Else
                        bwProceso.ReportProgress(60)
                        InsertaBitacora(2, "No se encontro ningun problema", "")
                    End If
                Case 3

                    bwProceso.ReportProgress(17)
                    InsertaBitacora(2, "Buscando e insertando Estacion", "")
                    ' Links the voucher station number to the main station's data in one service
                    ' call.
                    Dim res As clsResultado = ws.InsertaEstacionVales(DatosEstacion, DatosEstacionVale.intEstacion)
                    If res.Errores Then
                        bwProceso.ReportProgress(99)
                        InsertaBitacora(3, "Error al insertar la estacion", res.Mensaje)

                    Else
                        bwProceso.ReportProgress(50)
                        InsertaBitacora(3, "Proceso Terminado", "")

                    End If
            End Select
        Catch ex As Exception
            ' Any exception from a service call becomes code 99 with a step 4 log row. If this
            ' logging call fails too, the exception ends the worker.
            bwProceso.ReportProgress(99)
            InsertaBitacora(4, "Error al procesar los vales", ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Codes 15 and 17 match no case, so they leave the current text
    ''' unchanged.
    ''' </summary>
    Private Sub bwProceso_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwProceso.ProgressChanged
        Select Case e.ProgressPercentage
            Case 10
                lblMensaje.Text = "Identificando posibles problemas..."
            Case 20
                lblMensaje.Text = "Problema identificado, Aplicando Soluciones..."
            Case 50
                lblMensaje.Text = "Se han aplicado las soluciones correctamente, Se ha solucionado el Problema?? Al dar click en NO, se notificara al area de sistemas para una revision detallada."
                No_es_Si = True
            Case 60
                lblMensaje.Text = "No se encontro ningun problema, desea reportarlo al area de sistemas para una revision mas detallada?"
                No_es_Si = False
            Case 99
                lblMensaje.Text = "No se pudo resolver el problema desea reportarlo al area de sistemas para una revision mas detallada?"
                No_es_Si = False
        End Select
    End Sub

    ''' <summary>
    ''' Shows the buttons whatever the outcome, including when DoWork ended with an unhandled
    ''' exception.
    ''' </summary>
    Private Sub bwProceso_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwProceso.RunWorkerCompleted
        btnsi.Visible = True
        btnno.Visible = True
        pb1.Visible = False
    End Sub

    ''' <summary>
    ''' p is the step number stored with the row. Each call is a synchronous service round trip made
    ''' from the worker thread.
    ''' </summary>
    Private Sub InsertaBitacora(p As Integer, movimiento As String, res As String)
        With BitacoraDet
            .datFechaAlta = Now
            .intPaso = p
            .strClave = ClaveSD
            .strMovimiento = movimiento
            .strResultado = res
        End With
        ws.InsertaBitacoraDet(BitacoraDet)
    End Sub

    ''' <summary>
    ''' Builds a plain-text UTF-8 message from Config using authenticated SMTP. To.Add accepts a
    ''' comma-separated list in Direcciones. A send failure passes to the click handler, so Termino
    ''' is not raised in that case.
    ''' </summary>
    Private Sub EnviaCorreo()
        Dim Email As New MailMessage
        Dim c As New SmtpClient
        Dim cr As New System.Net.NetworkCredential(Config.DirCorreo, Config.PassCorreo)
        c.Credentials = cr
        c.Host = Config.HostCorreo
        c.Port = Config.PuertoCorreo
        Email.To.Add(Config.Direcciones)
        Email.From = New MailAddress(Config.DirCorreo, "Incidencia Vales", System.Text.Encoding.UTF8)
        Email.Subject = "Incidencia de Vales No. " & ClaveSD
        Email.SubjectEncoding = System.Text.Encoding.UTF8
        Email.Body = "Incidencia de Vales No. " & ClaveSD & vbCrLf & "Descripcion: " & Descripcion
        Email.BodyEncoding = System.Text.Encoding.UTF8
        Email.Priority = MailPriority.Normal
        Email.IsBodyHtml = False
        Try
            c.Send(Email)
        Finally
            Email.Dispose()
            c.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' After codes 60 or 99, "Yes" means report, so the email is sent. After code 50, "Yes" means
    ''' the problem was solved, so no email is sent.
    ''' </summary>
    Private Sub btnsi_Click(sender As System.Object, e As System.EventArgs) Handles btnsi.Click
        If Not No_es_Si Then
            EnviaCorreo()
        End If
        RaiseEvent Termino()
    End Sub

    ''' <summary>
    ''' Mirrors btnsi_Click: "No" sends the email only after code 50, when it means the fix did not
    ''' work.
    ''' </summary>
    Private Sub btnno_Click(sender As System.Object, e As System.EventArgs) Handles btnno.Click
        If No_es_Si Then
            EnviaCorreo()
        End If
        RaiseEvent Termino()
    End Sub
End Class
