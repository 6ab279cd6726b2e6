<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTeclado
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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


        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblCancelar = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAceptar = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblClear = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl0 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Lbl7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDato = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtCodigo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.LblCancelar)
        Me.PnlButtons.Controls.Add(Me.LblAceptar)
        Me.PnlButtons.Controls.Add(Me.LblClear)
        Me.PnlButtons.Controls.Add(Me.Lbl0)
        Me.PnlButtons.Controls.Add(Me.Lbl3)
        Me.PnlButtons.Controls.Add(Me.Lbl2)
        Me.PnlButtons.Controls.Add(Me.Lbl1)
        Me.PnlButtons.Controls.Add(Me.Lbl6)
        Me.PnlButtons.Controls.Add(Me.Lbl5)
        Me.PnlButtons.Controls.Add(Me.Lbl4)
        Me.PnlButtons.Controls.Add(Me.Lbl9)
        Me.PnlButtons.Controls.Add(Me.Lbl8)
        Me.PnlButtons.Controls.Add(Me.Lbl7)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlButtons.Location = New System.Drawing.Point(0, 79)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(298, 393)
        Me.PnlButtons.TabIndex = 0
        '
        'LblCancelar
        '
        Me.LblCancelar.AutoSize = False
        Me.LblCancelar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCancelar.Location = New System.Drawing.Point(152, 314)
        Me.LblCancelar.Name = "LblCancelar"
        Me.LblCancelar.Size = New System.Drawing.Size(142, 75)
        Me.LblCancelar.TabIndex = 12
        Me.LblCancelar.Tag = "CAN"
        Me.LblCancelar.Text = "&Cancelar"
        Me.LblCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAceptar
        '
        Me.LblAceptar.AutoSize = False
        Me.LblAceptar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAceptar.Location = New System.Drawing.Point(3, 314)
        Me.LblAceptar.Name = "LblAceptar"
        Me.LblAceptar.Size = New System.Drawing.Size(143, 75)
        Me.LblAceptar.TabIndex = 11
        Me.LblAceptar.Tag = "ACEP"
        Me.LblAceptar.Text = "&Aceptar"
        Me.LblAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblClear
        '
        Me.LblClear.AutoSize = False
        Me.LblClear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblClear.Location = New System.Drawing.Point(201, 237)
        Me.LblClear.Name = "LblClear"
        Me.LblClear.Size = New System.Drawing.Size(93, 75)
        Me.LblClear.TabIndex = 10
        Me.LblClear.Tag = "CL"
        Me.LblClear.Text = "< C"
        Me.LblClear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl0
        '
        Me.Lbl0.AutoSize = False
        Me.Lbl0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl0.Location = New System.Drawing.Point(3, 237)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.Size = New System.Drawing.Size(192, 75)
        Me.Lbl0.TabIndex = 9
        Me.Lbl0.Tag = "0"
        Me.Lbl0.Text = "0"
        Me.Lbl0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl3
        '
        Me.Lbl3.AutoSize = False
        Me.Lbl3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl3.Location = New System.Drawing.Point(201, 159)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(93, 75)
        Me.Lbl3.TabIndex = 8
        Me.Lbl3.Tag = "3"
        Me.Lbl3.Text = "3"
        Me.Lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = False
        Me.Lbl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl2.Location = New System.Drawing.Point(102, 159)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(93, 75)
        Me.Lbl2.TabIndex = 7
        Me.Lbl2.Tag = "2"
        Me.Lbl2.Text = "2"
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl1
        '
        Me.Lbl1.AutoSize = False
        Me.Lbl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl1.Location = New System.Drawing.Point(3, 159)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(93, 75)
        Me.Lbl1.TabIndex = 6
        Me.Lbl1.Tag = "1"
        Me.Lbl1.Text = "1"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl6
        '
        Me.Lbl6.AutoSize = False
        Me.Lbl6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl6.Location = New System.Drawing.Point(201, 81)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(93, 75)
        Me.Lbl6.TabIndex = 5
        Me.Lbl6.Tag = "6"
        Me.Lbl6.Text = "6"
        Me.Lbl6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl5
        '
        Me.Lbl5.AutoSize = False
        Me.Lbl5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl5.Location = New System.Drawing.Point(102, 81)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(93, 75)
        Me.Lbl5.TabIndex = 4
        Me.Lbl5.Tag = "5"
        Me.Lbl5.Text = "5"
        Me.Lbl5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl4
        '
        Me.Lbl4.AutoSize = False
        Me.Lbl4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl4.Location = New System.Drawing.Point(2, 81)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(93, 75)
        Me.Lbl4.TabIndex = 3
        Me.Lbl4.Tag = "4"
        Me.Lbl4.Text = "4"
        Me.Lbl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl9
        '
        Me.Lbl9.AutoSize = False
        Me.Lbl9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl9.Location = New System.Drawing.Point(201, 3)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.Size = New System.Drawing.Size(93, 75)
        Me.Lbl9.TabIndex = 2
        Me.Lbl9.Tag = "9"
        Me.Lbl9.Text = "9"
        Me.Lbl9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl8
        '
        Me.Lbl8.AutoSize = False
        Me.Lbl8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl8.Location = New System.Drawing.Point(102, 3)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(93, 75)
        Me.Lbl8.TabIndex = 1
        Me.Lbl8.Tag = "8"
        Me.Lbl8.Text = "8"
        Me.Lbl8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl7
        '
        Me.Lbl7.AutoSize = False
        Me.Lbl7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl7.Location = New System.Drawing.Point(3, 3)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(93, 75)
        Me.Lbl7.TabIndex = 0
        Me.Lbl7.Tag = "7"
        Me.Lbl7.Text = "7"
        Me.Lbl7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmDato
        '
        Me.FrmDato.Controls.Add(Me.TxtCodigo)
        Me.FrmDato.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDato.Location = New System.Drawing.Point(0, 0)
        Me.FrmDato.Name = "FrmDato"
        Me.FrmDato.Size = New System.Drawing.Size(298, 79)
        Me.FrmDato.TabIndex = 1
        Me.FrmDato.TabStop = False
        Me.FrmDato.Text = "Operario"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodigo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCodigo.Enabled = False
        Me.TxtCodigo.Location = New System.Drawing.Point(3, 17)
        Me.TxtCodigo.Multiline = True
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(292, 59)
        Me.TxtCodigo.TabIndex = 0
        '
        'frmTeclado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(298, 472)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.FrmDato)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTeclado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TECLADO"
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Lbl7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Lbl4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Lbl9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Lbl8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblClear As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Lbl0 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Lbl3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Lbl2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Lbl1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Lbl6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Lbl5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCancelar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAceptar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCodigo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents FrmDato As Cyrinex.Expertis.Engine.UI.Frame
End Class
