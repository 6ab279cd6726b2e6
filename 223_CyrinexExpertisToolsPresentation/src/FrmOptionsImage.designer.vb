Partial Class FrmOptionsImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOptionsImage))
        Dim CmbSizeMode_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmConfig = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.BtnVistaPrevia = New Cyrinex.Expertis.Engine.UI.Button()
        Me.LblVistaPrevia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbSizeMode = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblSizeMode = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblTiempo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbTiempo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.PnlButtons.suspendlayout()
        Me.FrmConfig.SuspendLayout()
        CType(Me.CmbSizeMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 111)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(321, 45)
        Me.PnlButtons.TabIndex = 0
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Icon = CType(resources.GetObject("BtnCancelar.Icon"), System.Drawing.Icon)
        Me.BtnCancelar.Location = New System.Drawing.Point(163, 5)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(101, 35)
        Me.BtnCancelar.TabIndex = 24
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Icon = CType(resources.GetObject("BtnAceptar.Icon"), System.Drawing.Icon)
        Me.BtnAceptar.Location = New System.Drawing.Point(56, 5)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(101, 35)
        Me.BtnAceptar.TabIndex = 23
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmConfig
        '
        Me.FrmConfig.Controls.Add(Me.BtnVistaPrevia)
        Me.FrmConfig.Controls.Add(Me.LblVistaPrevia)
        Me.FrmConfig.Controls.Add(Me.CmbSizeMode)
        Me.FrmConfig.Controls.Add(Me.LblSizeMode)
        Me.FrmConfig.Controls.Add(Me.LblTiempo)
        Me.FrmConfig.Controls.Add(Me.NtbTiempo)
        Me.FrmConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmConfig.Location = New System.Drawing.Point(0, 0)
        Me.FrmConfig.Name = "FrmConfig"
        Me.FrmConfig.Size = New System.Drawing.Size(321, 111)
        Me.FrmConfig.TabIndex = 1
        Me.FrmConfig.TabStop = False
        Me.FrmConfig.Text = "Configure las opciones para la imagen"
        '
        'BtnVistaPrevia
        '
        Me.BtnVistaPrevia.Icon = CType(resources.GetObject("BtnVistaPrevia.Icon"), System.Drawing.Icon)
        Me.BtnVistaPrevia.Location = New System.Drawing.Point(168, 84)
        Me.BtnVistaPrevia.Name = "BtnVistaPrevia"
        Me.BtnVistaPrevia.Size = New System.Drawing.Size(39, 23)
        Me.BtnVistaPrevia.TabIndex = 14
        '
        'LblVistaPrevia
        '
        Me.LblVistaPrevia.Location = New System.Drawing.Point(12, 86)
        Me.LblVistaPrevia.Name = "LblVistaPrevia"
        Me.LblVistaPrevia.Size = New System.Drawing.Size(141, 13)
        Me.LblVistaPrevia.TabIndex = 13
        Me.LblVistaPrevia.Text = "Vista Previa de Imagen"
        '
        'CmbSizeMode
        '
        Me.CmbSizeMode.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbSizeMode_DesignTimeLayout.LayoutString = resources.GetString("CmbSizeMode_DesignTimeLayout.LayoutString")
        Me.CmbSizeMode.DesignTimeLayout = CmbSizeMode_DesignTimeLayout
        Me.CmbSizeMode.DisabledBackColor = System.Drawing.Color.White
        Me.CmbSizeMode.DisplayMember = "DescMode"
        Me.CmbSizeMode.Location = New System.Drawing.Point(168, 57)
        Me.CmbSizeMode.Name = "CmbSizeMode"
        Me.CmbSizeMode.SelectedIndex = -1
        Me.CmbSizeMode.SelectedItem = Nothing
        Me.CmbSizeMode.Size = New System.Drawing.Size(147, 21)
        Me.CmbSizeMode.TabIndex = 12
        Me.CmbSizeMode.ValueMember = "Mode"
        '
        'LblSizeMode
        '
        Me.LblSizeMode.Location = New System.Drawing.Point(12, 61)
        Me.LblSizeMode.Name = "LblSizeMode"
        Me.LblSizeMode.Size = New System.Drawing.Size(101, 13)
        Me.LblSizeMode.TabIndex = 11
        Me.LblSizeMode.Text = "Tamaño Imagen"
        '
        'LblTiempo
        '
        Me.LblTiempo.Location = New System.Drawing.Point(12, 31)
        Me.LblTiempo.Name = "LblTiempo"
        Me.LblTiempo.Size = New System.Drawing.Size(94, 13)
        Me.LblTiempo.TabIndex = 10
        Me.LblTiempo.Text = "Tiempo (Secs.)"
        '
        'NtbTiempo
        '
        Me.NtbTiempo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTiempo.Enabled = False
        Me.NtbTiempo.Location = New System.Drawing.Point(168, 27)
        Me.NtbTiempo.Name = "NtbTiempo"
        Me.NtbTiempo.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.StrictNull
        Me.NtbTiempo.Size = New System.Drawing.Size(147, 21)
        Me.NtbTiempo.TabIndex = 9
        Me.NtbTiempo.ValueType = Janus.Windows.GridEX.NumericEditValueType.NullableDecimal
        '
        'FrmOptionsImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(321, 156)
        Me.Controls.Add(Me.FrmConfig)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmOptionsImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones Imagen"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmConfig.ResumeLayout(False)
        Me.FrmConfig.PerformLayout()
        CType(Me.CmbSizeMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmConfig As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnVistaPrevia As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblVistaPrevia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbSizeMode As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblSizeMode As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTiempo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTiempo As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
