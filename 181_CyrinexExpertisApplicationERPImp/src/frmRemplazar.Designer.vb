<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemplazar
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbReplace = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblEntidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEntidad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtBuscar = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblBuscar = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRemplazarPor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvRemplazarPor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraConfigRemplazo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.opReplaceAllErrors = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optReplaceSelectedRecord = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.opReplaceAllEqualErrors = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.pnlBottom.suspendlayout()
        Me.FraConfigRemplazo.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.cmbReplace)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 173)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(344, 40)
        Me.pnlBottom.TabIndex = 4
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(175, 4)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(88, 32)
        Me.cmbCancelar.TabIndex = 1
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbReplace
        '
        Me.cmbReplace.Location = New System.Drawing.Point(81, 4)
        Me.cmbReplace.Name = "cmbReplace"
        Me.cmbReplace.Size = New System.Drawing.Size(88, 32)
        Me.cmbReplace.TabIndex = 0
        Me.cmbReplace.Text = "Remplazar"
        '
        'lblEntidad
        '
        Me.lblEntidad.Location = New System.Drawing.Point(4, 102)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(49, 13)
        Me.lblEntidad.TabIndex = 1
        Me.lblEntidad.Text = "Entidad"
        '
        'txtEntidad
        '
        Me.txtEntidad.DisabledBackColor = System.Drawing.Color.White
        Me.txtEntidad.Enabled = False
        Me.txtEntidad.Location = New System.Drawing.Point(98, 98)
        Me.txtEntidad.Name = "txtEntidad"
        Me.txtEntidad.Size = New System.Drawing.Size(238, 21)
        Me.txtEntidad.TabIndex = 1
        '
        'txtBuscar
        '
        Me.txtBuscar.DisabledBackColor = System.Drawing.Color.White
        Me.txtBuscar.Enabled = False
        Me.txtBuscar.Location = New System.Drawing.Point(98, 122)
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(238, 21)
        Me.txtBuscar.TabIndex = 2
        '
        'lblBuscar
        '
        Me.lblBuscar.Location = New System.Drawing.Point(4, 126)
        Me.lblBuscar.Name = "lblBuscar"
        Me.lblBuscar.Size = New System.Drawing.Size(46, 13)
        Me.lblBuscar.TabIndex = 3
        Me.lblBuscar.Text = "Buscar"
        '
        'lblRemplazarPor
        '
        Me.lblRemplazarPor.Location = New System.Drawing.Point(4, 151)
        Me.lblRemplazarPor.Name = "lblRemplazarPor"
        Me.lblRemplazarPor.Size = New System.Drawing.Size(91, 13)
        Me.lblRemplazarPor.TabIndex = 5
        Me.lblRemplazarPor.Text = "Remplazar por"
        '
        'AdvRemplazarPor
        '
        Me.AdvRemplazarPor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRemplazarPor.Location = New System.Drawing.Point(98, 146)
        Me.AdvRemplazarPor.Name = "AdvRemplazarPor"
        Me.AdvRemplazarPor.Size = New System.Drawing.Size(134, 23)
        Me.AdvRemplazarPor.TabIndex = 3
        '
        'FraConfigRemplazo
        '
        Me.FraConfigRemplazo.Controls.Add(Me.opReplaceAllErrors)
        Me.FraConfigRemplazo.Controls.Add(Me.optReplaceSelectedRecord)
        Me.FraConfigRemplazo.Controls.Add(Me.opReplaceAllEqualErrors)
        Me.FraConfigRemplazo.Location = New System.Drawing.Point(7, 6)
        Me.FraConfigRemplazo.Name = "FraConfigRemplazo"
        Me.FraConfigRemplazo.Size = New System.Drawing.Size(330, 86)
        Me.FraConfigRemplazo.TabIndex = 0
        Me.FraConfigRemplazo.TabStop = False
        Me.FraConfigRemplazo.Text = "Remplazar"
        '
        'opReplaceAllErrors
        '
        Me.opReplaceAllErrors.Location = New System.Drawing.Point(12, 61)
        Me.opReplaceAllErrors.Name = "opReplaceAllErrors"
        Me.opReplaceAllErrors.Size = New System.Drawing.Size(181, 23)
        Me.opReplaceAllErrors.TabIndex = 2
        Me.opReplaceAllErrors.Text = "Todos los registros erroneos"
        '
        'optReplaceSelectedRecord
        '
        Me.optReplaceSelectedRecord.Checked = True
        Me.optReplaceSelectedRecord.Location = New System.Drawing.Point(12, 20)
        Me.optReplaceSelectedRecord.Name = "optReplaceSelectedRecord"
        Me.optReplaceSelectedRecord.Size = New System.Drawing.Size(222, 23)
        Me.optReplaceSelectedRecord.TabIndex = 0
        Me.optReplaceSelectedRecord.TabStop = True
        Me.optReplaceSelectedRecord.Text = "El registro seleccionado"
        '
        'opReplaceAllEqualErrors
        '
        Me.opReplaceAllEqualErrors.Location = New System.Drawing.Point(12, 41)
        Me.opReplaceAllEqualErrors.Name = "opReplaceAllEqualErrors"
        Me.opReplaceAllEqualErrors.Size = New System.Drawing.Size(317, 23)
        Me.opReplaceAllEqualErrors.TabIndex = 1
        Me.opReplaceAllEqualErrors.Text = "Todos los registros erroneos con el mismo valor"
        '
        'frmRemplazar
        '
        Me.ClientSize = New System.Drawing.Size(344, 213)
        Me.Controls.Add(Me.FraConfigRemplazo)
        Me.Controls.Add(Me.AdvRemplazarPor)
        Me.Controls.Add(Me.lblRemplazarPor)
        Me.Controls.Add(Me.txtBuscar)
        Me.Controls.Add(Me.lblBuscar)
        Me.Controls.Add(Me.txtEntidad)
        Me.Controls.Add(Me.lblEntidad)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmRemplazar"
        Me.Text = "Remplazar Datos"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraConfigRemplazo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblEntidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEntidad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtBuscar As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblBuscar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRemplazarPor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvRemplazarPor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraConfigRemplazo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents opReplaceAllErrors As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optReplaceSelectedRecord As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents opReplaceAllEqualErrors As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbReplace As Cyrinex.Expertis.Engine.UI.Button
End Class
