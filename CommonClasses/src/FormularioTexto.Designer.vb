<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormularioTexto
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlEntidad = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbObservacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblObservacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEntidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEntidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.TextBox = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnCrearObservacion = New Cyrinex.Expertis.Engine.UI.Button
        Me.ButtonCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.ButtonOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlEntidad.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlEntidad
        '
        Me.pnlEntidad.Controls.Add(Me.cmbObservacion)
        Me.pnlEntidad.Controls.Add(Me.lblObservacion)
        Me.pnlEntidad.Controls.Add(Me.cmbEntidad)
        Me.pnlEntidad.Controls.Add(Me.lblEntidad)
        Me.pnlEntidad.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEntidad.Location = New System.Drawing.Point(0, 0)
        Me.pnlEntidad.Name = "pnlEntidad"
        Me.pnlEntidad.Size = New System.Drawing.Size(544, 34)
        Me.pnlEntidad.TabIndex = 0
        '
        'lblEntidad
        '
        Me.lblEntidad.Location = New System.Drawing.Point(8, 10)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(50, 13)
        Me.lblEntidad.TabIndex = 0
        Me.lblEntidad.Text = "Entidad"
        '
        'cmbEntidad
        '
        Me.cmbEntidad.Location = New System.Drawing.Point(62, 6)
        Me.cmbEntidad.Name = "cmbEntidad"
        Me.cmbEntidad.Size = New System.Drawing.Size(160, 21)
        Me.cmbEntidad.TabIndex = 1
        '
        'lblObservacion
        '
        Me.lblObservacion.Location = New System.Drawing.Point(234, 10)
        Me.lblObservacion.Name = "lblObservacion"
        Me.lblObservacion.Size = New System.Drawing.Size(72, 13)
        Me.lblObservacion.TabIndex = 2
        Me.lblObservacion.Text = "Observación"
        '
        'cmbObservacion
        '
        Me.cmbObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbObservacion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.cmbObservacion.Location = New System.Drawing.Point(310, 6)
        Me.cmbObservacion.Name = "cmbObservacion"
        Me.cmbObservacion.Size = New System.Drawing.Size(226, 21)
        Me.cmbObservacion.TabIndex = 3
        '
        'TextBox
        '
        Me.TextBox.AcceptsReturn = True
        Me.TextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox.Location = New System.Drawing.Point(0, 34)
        Me.TextBox.MaxLength = 0
        Me.TextBox.Multiline = True
        Me.TextBox.Name = "TextBox"
        Me.TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox.Size = New System.Drawing.Size(544, 268)
        Me.TextBox.TabIndex = 1
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCrearObservacion)
        Me.pnlBotones.Controls.Add(Me.ButtonCancel)
        Me.pnlBotones.Controls.Add(Me.ButtonOK)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 302)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(544, 40)
        Me.pnlBotones.TabIndex = 2
        '
        'btnCrearObservacion
        '
        Me.btnCrearObservacion.Location = New System.Drawing.Point(8, 6)
        Me.btnCrearObservacion.Name = "btnCrearObservacion"
        Me.btnCrearObservacion.Size = New System.Drawing.Size(130, 28)
        Me.btnCrearObservacion.TabIndex = 0
        Me.btnCrearObservacion.Text = "Crear Observación"
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK.Location = New System.Drawing.Point(326, 6)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(102, 28)
        Me.ButtonOK.TabIndex = 1
        Me.ButtonOK.Text = "Aceptar"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.Location = New System.Drawing.Point(434, 6)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(102, 28)
        Me.ButtonCancel.TabIndex = 2
        Me.ButtonCancel.Text = "Cancelar"
        '
        'FormularioTexto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 342)
        Me.Controls.Add(Me.TextBox)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.pnlEntidad)
        Me.MinimizeBox = False
        Me.Name = "FormularioTexto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Texto"
        Me.pnlEntidad.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlEntidad As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblEntidad As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cmbEntidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblObservacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cmbObservacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents TextBox As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents btnCrearObservacion As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents ButtonOK As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents ButtonCancel As Cyrinex.Expertis.Engine.UI.Button
End Class
