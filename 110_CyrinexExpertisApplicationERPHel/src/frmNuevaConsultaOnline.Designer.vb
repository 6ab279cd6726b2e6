<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuevaConsultaOnline
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    'Descripción: Sobrecargado. Limpia los recursos utilizados.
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

    Friend WithEvents pnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtPregunta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPregunta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlButtons.suspendlayout()
        Me.pnlTop.suspendlayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.cmbCancelar)
        Me.pnlButtons.Controls.Add(Me.cmbAceptar)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(5, 290)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(491, 39)
        Me.pnlButtons.TabIndex = 7
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(253, 5)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 10
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(153, 5)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.cmbAceptar.TabIndex = 9
        Me.cmbAceptar.Text = "Aceptar"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.Label1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(5, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(491, 27)
        Me.pnlTop.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Pregunta"
        '
        'txtPregunta
        '
        Me.txtPregunta.DisabledBackColor = System.Drawing.Color.White
        Me.txtPregunta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPregunta.Location = New System.Drawing.Point(5, 27)
        Me.txtPregunta.Multiline = True
        Me.txtPregunta.Name = "txtPregunta"
        Me.txtPregunta.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPregunta.Size = New System.Drawing.Size(491, 263)
        Me.txtPregunta.TabIndex = 10
        '
        'frmNuevaConsultaOnline
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 329)
        Me.Controls.Add(Me.txtPregunta)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlButtons)
        Me.Name = "frmNuevaConsultaOnline"
        Me.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nueva Pregunta"
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
