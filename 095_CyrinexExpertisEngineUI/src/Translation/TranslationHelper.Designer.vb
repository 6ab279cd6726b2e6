Namespace Translation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TranslationHelper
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
    Private components As System.ComponentModel.IContainer = Nothing

    Private headerPanel As System.Windows.Forms.Panel
    Private WithEvents dataGridView1 As System.Windows.Forms.DataGridView
    Private WithEvents saveButton As System.Windows.Forms.Button
    Private languageLabel As System.Windows.Forms.Label
    Private bodyPanel As System.Windows.Forms.Panel
    Private domainLabelLabel As System.Windows.Forms.Label
    Private domainLabel As System.Windows.Forms.Label
    Private deleteText As System.Windows.Forms.DataGridViewImageColumn
    Private TextDomain As System.Windows.Forms.DataGridViewCheckBoxColumn
    Private designText As System.Windows.Forms.DataGridViewTextBoxColumn
    Private currentText As System.Windows.Forms.DataGridViewTextBoxColumn
    Private newText As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.headerPanel = New System.Windows.Forms.Panel
        Me.saveButton = New System.Windows.Forms.Button
        Me.languageLabel = New System.Windows.Forms.Label
        Me.bodyPanel = New System.Windows.Forms.Panel
        Me.dataGridView1 = New System.Windows.Forms.DataGridView
        Me.domainLabelLabel = New System.Windows.Forms.Label
        Me.domainLabel = New System.Windows.Forms.Label
        Me.deleteText = New System.Windows.Forms.DataGridViewImageColumn
        Me.TextDomain = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.designText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.currentText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.newText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.headerPanel.SuspendLayout()
        Me.bodyPanel.SuspendLayout()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'headerPanel
        '
        Me.headerPanel.Controls.Add(Me.domainLabel)
        Me.headerPanel.Controls.Add(Me.domainLabelLabel)
        Me.headerPanel.Controls.Add(Me.saveButton)
        Me.headerPanel.Controls.Add(Me.languageLabel)
        Me.headerPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.headerPanel.Location = New System.Drawing.Point(0, 0)
        Me.headerPanel.Name = "headerPanel"
        Me.headerPanel.Size = New System.Drawing.Size(655, 74)
        Me.headerPanel.TabIndex = 1
        '
        'saveButton
        '
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.AutoSize = True
        Me.saveButton.Location = New System.Drawing.Point(573, 6)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(70, 31)
        Me.saveButton.TabIndex = 1
        Me.saveButton.Text = "Guardar"
        Me.saveButton.UseVisualStyleBackColor = True
        '
        'languageLabel
        '
        Me.languageLabel.AutoSize = True
        Me.languageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.languageLabel.Location = New System.Drawing.Point(10, 10)
        Me.languageLabel.Name = "languageLabel"
        Me.languageLabel.Size = New System.Drawing.Size(83, 20)
        Me.languageLabel.TabIndex = 0
        Me.languageLabel.Text = "language"
        '
        'bodyPanel
        '
        Me.bodyPanel.Controls.Add(Me.dataGridView1)
        Me.bodyPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bodyPanel.Location = New System.Drawing.Point(0, 74)
        Me.bodyPanel.Name = "bodyPanel"
        Me.bodyPanel.Size = New System.Drawing.Size(655, 367)
        Me.bodyPanel.TabIndex = 2
        '
        'dataGridView1
        '
        Me.dataGridView1.AllowUserToAddRows = False
        Me.dataGridView1.AllowUserToDeleteRows = False
        Me.dataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.deleteText, Me.TextDomain, Me.designText, Me.currentText, Me.newText})
        Me.dataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.RowHeadersVisible = False
        Me.dataGridView1.Size = New System.Drawing.Size(655, 367)
        Me.dataGridView1.TabIndex = 0
        '
        'domainLabelLabel
        '
        Me.domainLabelLabel.AutoSize = True
        Me.domainLabelLabel.Location = New System.Drawing.Point(12, 43)
        Me.domainLabelLabel.Name = "domainLabelLabel"
        Me.domainLabelLabel.Size = New System.Drawing.Size(113, 13)
        Me.domainLabelLabel.TabIndex = 2
        Me.domainLabelLabel.Text = "Dominio de traducción"
        '
        'domainLabel
        '
        Me.domainLabel.AutoSize = True
        Me.domainLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.domainLabel.Location = New System.Drawing.Point(131, 38)
        Me.domainLabel.Name = "domainLabel"
        Me.domainLabel.Size = New System.Drawing.Size(67, 20)
        Me.domainLabel.TabIndex = 3
        Me.domainLabel.Text = "domain"
        '
        'deleteText
        '
        Me.deleteText.DataPropertyName = "Image"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.deleteText.DefaultCellStyle = DataGridViewCellStyle6
        Me.deleteText.HeaderText = ""
        Me.deleteText.Name = "deleteText"
        Me.deleteText.Width = 36
        '
        'TextDomain
        '
        Me.TextDomain.DataPropertyName = "IsDomainText"
        Me.TextDomain.HeaderText = "Dominio"
        Me.TextDomain.Name = "TextDomain"
        Me.TextDomain.ReadOnly = True
        Me.TextDomain.Width = 50
        '
        'designText
        '
        Me.designText.DataPropertyName = "DesignText"
        Me.designText.HeaderText = "Texto Diseño"
        Me.designText.Name = "designText"
        Me.designText.Width = 190
        '
        'currentText
        '
        Me.currentText.DataPropertyName = "CurrentText"
        Me.currentText.HeaderText = "Texto Actual"
        Me.currentText.Name = "currentText"
        Me.currentText.Width = 186
        '
        'newText
        '
        Me.newText.DataPropertyName = "NewText"
        Me.newText.HeaderText = "Nuevo Texto"
        Me.newText.Name = "newText"
        Me.newText.Width = 186
        '
        'Translate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 441)
        Me.Controls.Add(Me.bodyPanel)
        Me.Controls.Add(Me.headerPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Translate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ayuda a la traducción"
        Me.headerPanel.ResumeLayout(False)
        Me.headerPanel.PerformLayout()
        Me.bodyPanel.ResumeLayout(False)
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
