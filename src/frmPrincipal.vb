''' <summary>
''' Main form: reads Configuracion.xml, connects to the voucher service and lists its stations.
''' The button runs one incident in a ctrProcesaVales laid over the form, and the entry shows
''' again once the control raises Termino.
''' </summary>
Public Class frmPrincipal
    ''' <summary>
    ''' The user of the session; ctrProcesaVales writes it into the log header.
    ''' </summary>
    Public Property Usuario As String

    Dim WithEvents Proceso As ctrProcesaVales

    Private Sub frmPrincipal_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Using sr As New IO.StreamReader(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Configuracion.xml"))
            Config = CType(New XmlSerializer(GetType(Configuracion)).Deserialize(sr), Configuracion)
        End Using
        Try
            ValidaServicio()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Return
        End Try
        Usuario = Environment.UserName
        Dim estaciones() As wsSD.clsEstacion = ws.Estaciones()
        cboEstacion.Items.AddRange(estaciones)
        cboEstacionVale.Items.AddRange(estaciones)
        cboEstacion.SelectedIndex = 0
        cboEstacionVale.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Comienza needs a key, so none is started without one.
    ''' </summary>
    Private Sub btnProcesar_Click(sender As System.Object, e As System.EventArgs) Handles btnProcesar.Click
        If txtClave.Text = "" Then
            MessageBox.Show("Capture la clave de la incidencia", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        Proceso = New ctrProcesaVales
        Proceso.DatosEstacion = DatosDe(CType(cboEstacion.SelectedItem, wsSD.clsEstacion))
        Proceso.DatosEstacionVale = DatosDe(CType(cboEstacionVale.SelectedItem, wsSD.clsEstacion))
        Proceso.ClaveSD = txtClave.Text
        Proceso.Descripcion = txtDescripcion.Text
        Proceso.Dock = DockStyle.Fill
        pnlEntrada.Visible = False
        Me.Controls.Add(Proceso)
        Proceso.Comienza()
    End Sub

    Private Function DatosDe(est As wsSD.clsEstacion) As wsSD.clsEstacionDatos
        Return New wsSD.clsEstacionDatos With {.intEstacion = est.intEstacion, .strCodigo = est.strCodigo, .strBaseCartera = est.strBaseCartera, .strFecha = dtpFecha.Value.ToString("yyyyMMdd")}
    End Function

    Private Sub Proceso_Termino() Handles Proceso.Termino
        Me.Controls.Remove(Proceso)
        Proceso.Dispose()
        Proceso = Nothing
        pnlEntrada.Visible = True
    End Sub
End Class
