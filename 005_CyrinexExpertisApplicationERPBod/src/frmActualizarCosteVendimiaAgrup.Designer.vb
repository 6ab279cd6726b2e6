Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActualizarCosteVendimiaAgrup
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
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmParametros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ClbFechaCoste = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.NtbCosteLitro = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblCosteLitro = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1.suspendlayout()
        Me.FrmParametros.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(231, 50)
        Me.Panel1.TabIndex = 3
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(118, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(92, 35)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(20, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(92, 35)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmParametros
        '
        Me.FrmParametros.Controls.Add(Me.ClbFechaCoste)
        Me.FrmParametros.Controls.Add(Me.NtbCosteLitro)
        Me.FrmParametros.Controls.Add(Me.LblCosteLitro)
        Me.FrmParametros.Controls.Add(Me.LblFechaCoste)
        Me.FrmParametros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmParametros.Location = New System.Drawing.Point(0, 0)
        Me.FrmParametros.Name = "FrmParametros"
        Me.FrmParametros.Size = New System.Drawing.Size(231, 78)
        Me.FrmParametros.TabIndex = 0
        Me.FrmParametros.TabStop = False
        Me.FrmParametros.Text = "Parámetros"
        '
        'ClbFechaCoste
        '
        Me.ClbFechaCoste.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCoste.Location = New System.Drawing.Point(100, 20)
        Me.ClbFechaCoste.Name = "ClbFechaCoste"
        Me.ClbFechaCoste.Size = New System.Drawing.Size(123, 21)
        Me.ClbFechaCoste.TabIndex = 1
        '
        'NtbCosteLitro
        '
        Me.NtbCosteLitro.DecimalDigits = 8
        Me.NtbCosteLitro.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCosteLitro.Location = New System.Drawing.Point(100, 47)
        Me.NtbCosteLitro.Name = "NtbCosteLitro"
        Me.NtbCosteLitro.NullBehavior = CType(1, Janus.Windows.GridEX.NumericEditNullBehavior)
        Me.NtbCosteLitro.Size = New System.Drawing.Size(123, 21)
        Me.NtbCosteLitro.TabIndex = 2
        '
        'LblCosteLitro
        '
        Me.LblCosteLitro.Location = New System.Drawing.Point(12, 51)
        Me.LblCosteLitro.Name = "LblCosteLitro"
        Me.LblCosteLitro.Size = New System.Drawing.Size(78, 13)
        Me.LblCosteLitro.TabIndex = 1
        Me.LblCosteLitro.Text = "Coste / Litro"
        '
        'LblFechaCoste
        '
        Me.LblFechaCoste.Location = New System.Drawing.Point(12, 26)
        Me.LblFechaCoste.Name = "LblFechaCoste"
        Me.LblFechaCoste.Size = New System.Drawing.Size(77, 13)
        Me.LblFechaCoste.TabIndex = 0
        Me.LblFechaCoste.Text = "Fecha Coste"
        '
        'frmActualizarCosteVendimiaAgrup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(231, 128)
        Me.Controls.Add(Me.FrmParametros)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActualizarCosteVendimiaAgrup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure los parámetros"
        Me.Panel1.ResumeLayout(False)
        Me.FrmParametros.ResumeLayout(False)
        Me.FrmParametros.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmParametros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ClbFechaCoste As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents NtbCosteLitro As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblCosteLitro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCoste As Cyrinex.Expertis.Engine.UI.Label
End Class
