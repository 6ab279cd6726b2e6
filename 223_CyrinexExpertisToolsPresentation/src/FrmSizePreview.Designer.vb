<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSizePreview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSizePreview))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmSizes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.NtbAlto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbAncho = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblAlto = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAncho = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.suspendlayout()
        Me.FrmSizes.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 68)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(220, 46)
        Me.PnlButtons.TabIndex = 3
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Icon = CType(resources.GetObject("BtnCancelar.Icon"), System.Drawing.Icon)
        Me.BtnCancelar.Location = New System.Drawing.Point(110, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(101, 35)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Icon = CType(resources.GetObject("BtnAceptar.Icon"), System.Drawing.Icon)
        Me.BtnAceptar.Location = New System.Drawing.Point(3, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(101, 35)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmSizes
        '
        Me.FrmSizes.Controls.Add(Me.NtbAlto)
        Me.FrmSizes.Controls.Add(Me.NtbAncho)
        Me.FrmSizes.Controls.Add(Me.LblAlto)
        Me.FrmSizes.Controls.Add(Me.LblAncho)
        Me.FrmSizes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmSizes.Location = New System.Drawing.Point(0, 0)
        Me.FrmSizes.Name = "FrmSizes"
        Me.FrmSizes.Size = New System.Drawing.Size(220, 68)
        Me.FrmSizes.TabIndex = 0
        Me.FrmSizes.TabStop = False
        Me.FrmSizes.Text = "Tamaño"
        '
        'NtbAlto
        '
        Me.NtbAlto.DisabledBackColor = System.Drawing.Color.White
        Me.NtbAlto.Location = New System.Drawing.Point(94, 40)
        Me.NtbAlto.Name = "NtbAlto"
        Me.NtbAlto.Size = New System.Drawing.Size(100, 21)
        Me.NtbAlto.TabIndex = 2
        Me.NtbAlto.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        '
        'NtbAncho
        '
        Me.NtbAncho.DisabledBackColor = System.Drawing.Color.White
        Me.NtbAncho.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.None
        Me.NtbAncho.Location = New System.Drawing.Point(94, 13)
        Me.NtbAncho.Name = "NtbAncho"
        Me.NtbAncho.Size = New System.Drawing.Size(100, 21)
        Me.NtbAncho.TabIndex = 1
        Me.NtbAncho.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        '
        'LblAlto
        '
        Me.LblAlto.Location = New System.Drawing.Point(36, 44)
        Me.LblAlto.Name = "LblAlto"
        Me.LblAlto.Size = New System.Drawing.Size(29, 13)
        Me.LblAlto.TabIndex = 1
        Me.LblAlto.Text = "Alto"
        '
        'LblAncho
        '
        Me.LblAncho.Location = New System.Drawing.Point(36, 17)
        Me.LblAncho.Name = "LblAncho"
        Me.LblAncho.Size = New System.Drawing.Size(42, 13)
        Me.LblAncho.TabIndex = 0
        Me.LblAncho.Text = "Ancho"
        '
        'FrmSizePreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(220, 114)
        Me.Controls.Add(Me.FrmSizes)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSizePreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tamaño Vista Previa"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmSizes.ResumeLayout(False)
        Me.FrmSizes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmSizes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents NtbAlto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbAncho As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblAlto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAncho As Cyrinex.Expertis.Engine.UI.Label
End Class
