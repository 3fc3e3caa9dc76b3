<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlEntrada = New System.Windows.Forms.TableLayoutPanel()
        Me.lblEstacion = New System.Windows.Forms.Label()
        Me.cboEstacion = New System.Windows.Forms.ComboBox()
        Me.lblEstacionVale = New System.Windows.Forms.Label()
        Me.cboEstacionVale = New System.Windows.Forms.ComboBox()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.lblClave = New System.Windows.Forms.Label()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.btnProcesar = New System.Windows.Forms.Button()
        Me.pnlEntrada.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlEntrada
        '
        Me.pnlEntrada.ColumnCount = 2
        Me.pnlEntrada.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.pnlEntrada.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlEntrada.Controls.Add(Me.lblEstacion, 0, 0)
        Me.pnlEntrada.Controls.Add(Me.cboEstacion, 1, 0)
        Me.pnlEntrada.Controls.Add(Me.lblEstacionVale, 0, 1)
        Me.pnlEntrada.Controls.Add(Me.cboEstacionVale, 1, 1)
        Me.pnlEntrada.Controls.Add(Me.lblFecha, 0, 2)
        Me.pnlEntrada.Controls.Add(Me.dtpFecha, 1, 2)
        Me.pnlEntrada.Controls.Add(Me.lblClave, 0, 3)
        Me.pnlEntrada.Controls.Add(Me.txtClave, 1, 3)
        Me.pnlEntrada.Controls.Add(Me.lblDescripcion, 0, 4)
        Me.pnlEntrada.Controls.Add(Me.txtDescripcion, 1, 4)
        Me.pnlEntrada.Controls.Add(Me.btnProcesar, 1, 5)
        Me.pnlEntrada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEntrada.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEntrada.Name = "pnlEntrada"
        Me.pnlEntrada.RowCount = 6
        Me.pnlEntrada.TabIndex = 0
        '
        'lblEstacion
        '
        Me.lblEstacion.AutoSize = True
        Me.lblEstacion.Name = "lblEstacion"
        Me.lblEstacion.Text = "Estacion"
        '
        'cboEstacion
        '
        Me.cboEstacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboEstacion.DisplayMember = "strNombre"
        Me.cboEstacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEstacion.Name = "cboEstacion"
        Me.cboEstacion.TabIndex = 1
        '
        'lblEstacionVale
        '
        Me.lblEstacionVale.AutoSize = True
        Me.lblEstacionVale.Name = "lblEstacionVale"
        Me.lblEstacionVale.Text = "Estacion de vales"
        '
        'cboEstacionVale
        '
        Me.cboEstacionVale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboEstacionVale.DisplayMember = "strNombre"
        Me.cboEstacionVale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEstacionVale.Name = "cboEstacionVale"
        Me.cboEstacionVale.TabIndex = 2
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Text = "Fecha"
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFecha.TabIndex = 3
        '
        'lblClave
        '
        Me.lblClave.AutoSize = True
        Me.lblClave.Name = "lblClave"
        Me.lblClave.Text = "Clave SD"
        '
        'txtClave
        '
        Me.txtClave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtClave.Name = "txtClave"
        Me.txtClave.TabIndex = 4
        '
        'lblDescripcion
        '
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Text = "Descripcion"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(400, 120)
        Me.txtDescripcion.TabIndex = 5
        '
        'btnProcesar
        '
        Me.btnProcesar.AutoSize = True
        Me.btnProcesar.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.btnProcesar.FlatAppearance.BorderSize = 0
        Me.btnProcesar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcesar.ForeColor = System.Drawing.Color.White
        Me.btnProcesar.Name = "btnProcesar"
        Me.btnProcesar.Size = New System.Drawing.Size(117, 35)
        Me.btnProcesar.TabIndex = 6
        Me.btnProcesar.Text = "Procesar"
        Me.btnProcesar.UseVisualStyleBackColor = False
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 503)
        Me.Controls.Add(Me.pnlEntrada)
        Me.Name = "frmPrincipal"
        Me.Text = "SIO8SD"
        Me.pnlEntrada.ResumeLayout(False)
        Me.pnlEntrada.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlEntrada As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblEstacion As System.Windows.Forms.Label
    Friend WithEvents cboEstacion As System.Windows.Forms.ComboBox
    Friend WithEvents lblEstacionVale As System.Windows.Forms.Label
    Friend WithEvents cboEstacionVale As System.Windows.Forms.ComboBox
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblClave As System.Windows.Forms.Label
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents btnProcesar As System.Windows.Forms.Button

End Class
