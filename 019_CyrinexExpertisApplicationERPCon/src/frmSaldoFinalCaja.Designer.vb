<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaldoFinalCaja
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FrmSaldos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.NtbDiferencia = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDiferencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbSaldoFinal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbSaldoInicial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblSaldoFinal = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSaldoInicial = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCaja = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmSaldos.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmSaldos
        '
        Me.FrmSaldos.Controls.Add(Me.NtbDiferencia)
        Me.FrmSaldos.Controls.Add(Me.LblDiferencia)
        Me.FrmSaldos.Controls.Add(Me.NtbSaldoFinal)
        Me.FrmSaldos.Controls.Add(Me.NtbSaldoInicial)
        Me.FrmSaldos.Controls.Add(Me.LblSaldoFinal)
        Me.FrmSaldos.Controls.Add(Me.LblSaldoInicial)
        Me.FrmSaldos.Controls.Add(Me.TxtCaja)
        Me.FrmSaldos.Controls.Add(Me.LblFecha)
        Me.FrmSaldos.Controls.Add(Me.LblCaja)
        Me.FrmSaldos.Controls.Add(Me.ClbFecha)
        Me.FrmSaldos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmSaldos.Location = New System.Drawing.Point(0, 0)
        Me.FrmSaldos.Name = "FrmSaldos"
        Me.FrmSaldos.Size = New System.Drawing.Size(299, 130)
        Me.FrmSaldos.TabIndex = 0
        Me.FrmSaldos.TabStop = False
        Me.FrmSaldos.Text = "Saldos"
        '
        'NtbDiferencia
        '
        Me.NtbDiferencia.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiferencia.Enabled = False
        Me.NtbDiferencia.Location = New System.Drawing.Point(111, 131)
        Me.NtbDiferencia.Name = "NtbDiferencia"
        Me.NtbDiferencia.Size = New System.Drawing.Size(183, 21)
        Me.NtbDiferencia.TabIndex = 5
        Me.NtbDiferencia.Visible = False
        '
        'LblDiferencia
        '
        Me.LblDiferencia.Location = New System.Drawing.Point(6, 135)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(65, 13)
        Me.LblDiferencia.TabIndex = 7
        Me.LblDiferencia.Text = "Diferencia"
        Me.LblDiferencia.Visible = False
        '
        'NtbSaldoFinal
        '
        Me.NtbSaldoFinal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoFinal.Location = New System.Drawing.Point(111, 105)
        Me.NtbSaldoFinal.Name = "NtbSaldoFinal"
        Me.NtbSaldoFinal.Size = New System.Drawing.Size(183, 21)
        Me.NtbSaldoFinal.TabIndex = 4
        '
        'NtbSaldoInicial
        '
        Me.NtbSaldoInicial.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoInicial.Location = New System.Drawing.Point(111, 77)
        Me.NtbSaldoInicial.Name = "NtbSaldoInicial"
        Me.NtbSaldoInicial.Size = New System.Drawing.Size(183, 21)
        Me.NtbSaldoInicial.TabIndex = 3
        '
        'LblSaldoFinal
        '
        Me.LblSaldoFinal.Location = New System.Drawing.Point(6, 109)
        Me.LblSaldoFinal.Name = "LblSaldoFinal"
        Me.LblSaldoFinal.Size = New System.Drawing.Size(69, 13)
        Me.LblSaldoFinal.TabIndex = 5
        Me.LblSaldoFinal.Text = "Saldo Final"
        '
        'LblSaldoInicial
        '
        Me.LblSaldoInicial.Location = New System.Drawing.Point(6, 81)
        Me.LblSaldoInicial.Name = "LblSaldoInicial"
        Me.LblSaldoInicial.Size = New System.Drawing.Size(77, 13)
        Me.LblSaldoInicial.TabIndex = 4
        Me.LblSaldoInicial.Text = "Saldo Inicial"
        '
        'TxtCaja
        '
        Me.TxtCaja.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaja.Location = New System.Drawing.Point(111, 22)
        Me.TxtCaja.Name = "TxtCaja"
        Me.TxtCaja.ReadOnly = True
        Me.TxtCaja.Size = New System.Drawing.Size(183, 21)
        Me.TxtCaja.TabIndex = 1
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(6, 53)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(40, 13)
        Me.LblFecha.TabIndex = 2
        Me.LblFecha.Text = "Fecha"
        '
        'LblCaja
        '
        Me.LblCaja.Location = New System.Drawing.Point(6, 26)
        Me.LblCaja.Name = "LblCaja"
        Me.LblCaja.Size = New System.Drawing.Size(34, 13)
        Me.LblCaja.TabIndex = 1
        Me.LblCaja.Text = "Caja"
        '
        'ClbFecha
        '
        Me.ClbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFecha.Location = New System.Drawing.Point(111, 50)
        Me.ClbFecha.Name = "ClbFecha"
        Me.ClbFecha.ReadOnly = True
        Me.ClbFecha.ShowDropDown = False
        Me.ClbFecha.Size = New System.Drawing.Size(183, 21)
        Me.ClbFecha.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 130)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(299, 43)
        Me.Panel1.TabIndex = 6
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(152, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 28)
        Me.BtnCancelar.TabIndex = 8
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(58, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(88, 28)
        Me.BtnAceptar.TabIndex = 7
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'frmSaldoFinalCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(299, 173)
        Me.Controls.Add(Me.FrmSaldos)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaldoFinalCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Saldo Final de Caja"
        Me.FrmSaldos.ResumeLayout(False)
        Me.FrmSaldos.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmSaldos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents NtbSaldoFinal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbSaldoInicial As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblSaldoFinal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSaldoInicial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCaja As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents NtbDiferencia As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblDiferencia As Cyrinex.Expertis.Engine.UI.Label
End Class
