<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrProcesaVales
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.bwProceso = New System.ComponentModel.BackgroundWorker()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.btnsi = New System.Windows.Forms.Button()
        Me.btnno = New System.Windows.Forms.Button()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bwProceso
        '
        Me.bwProceso.WorkerReportsProgress = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblMensaje, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnsi, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnno, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.pb1, 1, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(628, 503)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lblMensaje
        '
        Me.lblMensaje.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMensaje.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblMensaje, 2)
        Me.lblMensaje.Location = New System.Drawing.Point(305, 204)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(17, 25)
        Me.lblMensaje.TabIndex = 0
        Me.lblMensaje.Text = "."
        '
        'btnsi
        '
        Me.btnsi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnsi.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.btnsi.FlatAppearance.BorderSize = 0
        Me.btnsi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsi.ForeColor = System.Drawing.Color.White
        Me.btnsi.Location = New System.Drawing.Point(113, 261)
        Me.btnsi.Name = "btnsi"
        Me.btnsi.Size = New System.Drawing.Size(117, 35)
        Me.btnsi.TabIndex = 1
        Me.btnsi.Text = "SI"
        Me.btnsi.UseVisualStyleBackColor = False
        '
        'btnno
        '
        Me.btnno.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnno.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.btnno.FlatAppearance.BorderSize = 0
        Me.btnno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnno.ForeColor = System.Drawing.Color.White
        Me.btnno.Location = New System.Drawing.Point(397, 261)
        Me.btnno.Name = "btnno"
        Me.btnno.Size = New System.Drawing.Size(117, 35)
        Me.btnno.TabIndex = 2
        Me.btnno.Text = "NO"
        Me.btnno.UseVisualStyleBackColor = False
        '
        'pb1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.pb1, 2)
        Me.pb1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pb1.Location = New System.Drawing.Point(33, 232)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(562, 23)
        Me.pb1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pb1.TabIndex = 3
        '
        'ctrProcesaVales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "ctrProcesaVales"
        Me.Size = New System.Drawing.Size(628, 503)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bwProceso As System.ComponentModel.BackgroundWorker
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblMensaje As System.Windows.Forms.Label
    Friend WithEvents btnsi As System.Windows.Forms.Button
    Friend WithEvents btnno As System.Windows.Forms.Button
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar

End Class
