Partial Class PromptUserDialog
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FormatCombo As ComboBox
    Friend WithEvents FormatLabel As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents PrinterName As Label
    Friend WithEvents OptionPrint As System.Windows.Forms.RadioButton
    Friend WithEvents OptionEmail As System.Windows.Forms.RadioButton
    Friend WithEvents OptionFile As System.Windows.Forms.RadioButton
    Friend WithEvents OptionPreview As System.Windows.Forms.RadioButton
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents OkButton As Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AuxiliarTableGroupBox As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents CcButton As Button
    Friend WithEvents Copies As Janus.Windows.GridEX.EditControls.EditBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim FormatCombo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PromptUserDialog))
        Me.Panel2 = New Panel
        Me.AuxiliarTableGroupBox = New Janus.Windows.EditControls.UIGroupBox
        Me.Copies = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        Me.CcButton = New Button
        Me.OkButton = New Button
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.FormatCombo = New ComboBox
        Me.FormatLabel = New Label
        Me.PrinterName = New Label
        Me.OptionPrint = New System.Windows.Forms.RadioButton
        Me.OptionEmail = New System.Windows.Forms.RadioButton
        Me.OptionFile = New System.Windows.Forms.RadioButton
        Me.OptionPreview = New System.Windows.Forms.RadioButton
        Me.Panel2.SuspendLayout()
        CType(Me.AuxiliarTableGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AuxiliarTableGroupBox.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.FormatCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.AuxiliarTableGroupBox)
        Me.Panel2.Controls.Add(Me.UiGroupBox2)
        Me.Panel2.Controls.Add(Me.UiGroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(351, 233)
        Me.Panel2.TabIndex = 1
        '
        'AuxiliarTableGroupBox
        '
        Me.AuxiliarTableGroupBox.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.AuxiliarTableGroupBox.Controls.Add(Me.Copies)
        Me.AuxiliarTableGroupBox.Controls.Add(Me.Label1)
        Me.AuxiliarTableGroupBox.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AuxiliarTableGroupBox.Location = New System.Drawing.Point(0, 137)
        Me.AuxiliarTableGroupBox.Name = "AuxiliarTableGroupBox"
        Me.AuxiliarTableGroupBox.Size = New System.Drawing.Size(351, 48)
        Me.AuxiliarTableGroupBox.TabIndex = 1
        Me.AuxiliarTableGroupBox.Tag = ""
        Me.AuxiliarTableGroupBox.Text = "Opciones de tabla auxiliar"
        Me.AuxiliarTableGroupBox.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'Copies
        '
        Me.Copies.Location = New System.Drawing.Point(120, 18)
        Me.Copies.Name = "Copies"
        Me.Copies.Size = New System.Drawing.Size(88, 20)
        Me.Copies.TabIndex = 0
        Me.Copies.Text = "1"
        Me.Copies.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.Copies.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(41, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nº copias"
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.UiGroupBox2.Controls.Add(Me.CcButton)
        Me.UiGroupBox2.Controls.Add(Me.OkButton)
        Me.UiGroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UiGroupBox2.Location = New System.Drawing.Point(0, 185)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(351, 48)
        Me.UiGroupBox2.TabIndex = 2
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'CcButton
        '
        Me.CcButton.Location = New System.Drawing.Point(189, 15)
        Me.CcButton.Name = "CcButton"
        Me.CcButton.Size = New System.Drawing.Size(90, 27)
        Me.CcButton.TabIndex = 1
        Me.CcButton.Text = "Cancelar"
        Me.CcButton.UseThemes = True
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(69, 15)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 27)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "Aceptar"
        Me.OkButton.UseThemes = True
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.UiGroupBox1.Controls.Add(Me.FormatCombo)
        Me.UiGroupBox1.Controls.Add(Me.FormatLabel)
        Me.UiGroupBox1.Controls.Add(Me.PrinterName)
        Me.UiGroupBox1.Controls.Add(Me.OptionPrint)
        Me.UiGroupBox1.Controls.Add(Me.OptionEmail)
        Me.UiGroupBox1.Controls.Add(Me.OptionFile)
        Me.UiGroupBox1.Controls.Add(Me.OptionPreview)
        Me.UiGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UiGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(351, 136)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.Text = "Opciones de Destino"
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'FormatCombo
        '
        Me.FormatCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormatCombo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        FormatCombo_DesignTimeLayout.LayoutString = resources.GetString("FormatCombo_DesignTimeLayout.LayoutString")
        Me.FormatCombo.DesignTimeLayout = FormatCombo_DesignTimeLayout
        Me.FormatCombo.DisabledBackColor = System.Drawing.Color.White
        Me.FormatCombo.DisplayMember = "Text"
        Me.FormatCombo.Location = New System.Drawing.Point(176, 60)
        Me.FormatCombo.Name = "FormatCombo"
        Me.FormatCombo.SelectedIndex = -1
        Me.FormatCombo.SelectedItem = Nothing
        Me.FormatCombo.Size = New System.Drawing.Size(132, 21)
        Me.FormatCombo.TabIndex = 15
        '
        'FormatLabel
        '
        Me.FormatLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormatLabel.Location = New System.Drawing.Point(116, 63)
        Me.FormatLabel.Name = "FormatLabel"
        Me.FormatLabel.Size = New System.Drawing.Size(59, 13)
        Me.FormatLabel.TabIndex = 14
        Me.FormatLabel.Text = "Formato:"
        '
        'PrinterName
        '
        Me.PrinterName.AutoSize = False
        Me.PrinterName.Location = New System.Drawing.Point(116, 100)
        Me.PrinterName.Name = "PrinterName"
        Me.PrinterName.Size = New System.Drawing.Size(228, 30)
        Me.PrinterName.TabIndex = 13
        Me.PrinterName.Text = "<PrinterName>"
        '
        'OptionPrint
        '
        Me.OptionPrint.BackColor = System.Drawing.Color.Transparent
        Me.OptionPrint.Location = New System.Drawing.Point(41, 97)
        Me.OptionPrint.Name = "OptionPrint"
        Me.OptionPrint.Size = New System.Drawing.Size(84, 18)
        Me.OptionPrint.TabIndex = 3
        Me.OptionPrint.Text = "Impresora"
        Me.OptionPrint.UseVisualStyleBackColor = False
        '
        'OptionEmail
        '
        Me.OptionEmail.BackColor = System.Drawing.Color.Transparent
        Me.OptionEmail.Location = New System.Drawing.Point(41, 74)
        Me.OptionEmail.Name = "OptionEmail"
        Me.OptionEmail.Size = New System.Drawing.Size(84, 18)
        Me.OptionEmail.TabIndex = 2
        Me.OptionEmail.Text = "E-Mail"
        Me.OptionEmail.UseVisualStyleBackColor = False
        '
        'OptionFile
        '
        Me.OptionFile.BackColor = System.Drawing.Color.Transparent
        Me.OptionFile.Location = New System.Drawing.Point(41, 50)
        Me.OptionFile.Name = "OptionFile"
        Me.OptionFile.Size = New System.Drawing.Size(84, 18)
        Me.OptionFile.TabIndex = 1
        Me.OptionFile.Text = "Archivo"
        Me.OptionFile.UseVisualStyleBackColor = False
        '
        'OptionPreview
        '
        Me.OptionPreview.BackColor = System.Drawing.Color.Transparent
        Me.OptionPreview.Checked = True
        Me.OptionPreview.Location = New System.Drawing.Point(41, 26)
        Me.OptionPreview.Name = "OptionPreview"
        Me.OptionPreview.Size = New System.Drawing.Size(84, 18)
        Me.OptionPreview.TabIndex = 0
        Me.OptionPreview.TabStop = True
        Me.OptionPreview.Text = "Vista Previa"
        Me.OptionPreview.UseVisualStyleBackColor = False
        '
        'PromptUserDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(351, 233)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(357, 261)
        Me.Name = "PromptUserDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones del informe"
        Me.Panel2.ResumeLayout(False)
        CType(Me.AuxiliarTableGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AuxiliarTableGroupBox.ResumeLayout(False)
        Me.AuxiliarTableGroupBox.PerformLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.FormatCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
