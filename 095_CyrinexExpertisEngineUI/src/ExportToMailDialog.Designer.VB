<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExportToMailDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents topPanel As System.Windows.Forms.Panel
    Friend WithEvents FormatCombo As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label2 As Label
    Friend WithEvents bottomPanel As System.Windows.Forms.Panel
    Friend WithEvents SendButton As Janus.Windows.EditControls.UIButton
    Friend WithEvents CcButton As Janus.Windows.EditControls.UIButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim FormatCombo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExportToMailDialog))
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.bottomPanel = New System.Windows.Forms.Panel()
        Me.CcButton = New Janus.Windows.EditControls.UIButton()
        Me.SendButton = New Janus.Windows.EditControls.UIButton()
        Me.topPanel = New System.Windows.Forms.Panel()
        Me.FormatCombo = New Janus.Windows.GridEX.EditControls.MultiColumnCombo()
        Me.Label2 = New Label()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.bottomPanel.SuspendLayout()
        Me.topPanel.SuspendLayout()
        CType(Me.FormatCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.UiGroupBox1.Controls.Add(Me.bottomPanel)
        Me.UiGroupBox1.Controls.Add(Me.topPanel)
        Me.UiGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(432, 174)
        Me.UiGroupBox1.TabIndex = 3
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'bottomPanel
        '
        Me.bottomPanel.BackColor = System.Drawing.Color.Transparent
        Me.bottomPanel.Controls.Add(Me.CcButton)
        Me.bottomPanel.Controls.Add(Me.SendButton)
        Me.bottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomPanel.Location = New System.Drawing.Point(3, 123)
        Me.bottomPanel.Name = "bottomPanel"
        Me.bottomPanel.Size = New System.Drawing.Size(426, 48)
        Me.bottomPanel.TabIndex = 3
        '
        'CcButton
        '
        Me.CcButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CcButton.Location = New System.Drawing.Point(219, 10)
        Me.CcButton.Name = "CcButton"
        Me.CcButton.Size = New System.Drawing.Size(90, 27)
        Me.CcButton.TabIndex = 1
        Me.CcButton.Text = "Cancelar"
        Me.CcButton.UseThemes = True
        '
        'SendButton
        '
        Me.SendButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SendButton.Location = New System.Drawing.Point(117, 10)
        Me.SendButton.Name = "SendButton"
        Me.SendButton.Size = New System.Drawing.Size(90, 27)
        Me.SendButton.TabIndex = 0
        Me.SendButton.Text = "Enviar"
        Me.SendButton.UseThemes = True
        '
        'topPanel
        '
        Me.topPanel.BackColor = System.Drawing.Color.Transparent
        Me.topPanel.Controls.Add(Me.FormatCombo)
        Me.topPanel.Controls.Add(Me.Label2)
        Me.topPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.topPanel.Location = New System.Drawing.Point(3, 8)
        Me.topPanel.Name = "topPanel"
        Me.topPanel.Size = New System.Drawing.Size(426, 163)
        Me.topPanel.TabIndex = 1
        '
        'FormatCombo
        '
        Me.FormatCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        FormatCombo_DesignTimeLayout.LayoutString = resources.GetString("FormatCombo_DesignTimeLayout.LayoutString")
        Me.FormatCombo.DesignTimeLayout = FormatCombo_DesignTimeLayout
        Me.FormatCombo.DisabledBackColor = System.Drawing.Color.White
        Me.FormatCombo.DisplayMember = "Text"
        Me.FormatCombo.Location = New System.Drawing.Point(129, 49)
        Me.FormatCombo.Name = "FormatCombo"
        Me.FormatCombo.SelectedIndex = -1
        Me.FormatCombo.SelectedItem = Nothing
        Me.FormatCombo.Size = New System.Drawing.Size(180, 21)
        Me.FormatCombo.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(69, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Formato:"
        '
        'ExportToMailDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 174)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.MaximizeBox = False
        Me.Name = "ExportToMailDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportar informe ..."
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.bottomPanel.ResumeLayout(False)
        Me.topPanel.ResumeLayout(False)
        Me.topPanel.PerformLayout()
        CType(Me.FormatCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
