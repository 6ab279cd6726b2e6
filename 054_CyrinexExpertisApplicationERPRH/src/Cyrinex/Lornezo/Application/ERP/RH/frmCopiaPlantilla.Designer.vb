Imports Cyrinex.Expertis.Application.ERP.RH
Namespace Global.Cyrinex.Expertis.Application.ERP.RH
Partial Class frmCopiaPlantilla
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblIdPlantilla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIdPlantilla As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescPlantilla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescPlantilla As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblIdPlantilla = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIdPlantilla = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescPlantilla = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescPlantilla = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'lblIdPlantilla
        '
        Me.lblIdPlantilla.Location = New System.Drawing.Point(24, 16)
        Me.lblIdPlantilla.Name = "lblIdPlantilla"
        Me.lblIdPlantilla.Size = New System.Drawing.Size(49, 17)
        Me.lblIdPlantilla.TabIndex = 0
        Me.lblIdPlantilla.Text = "Plantilla"
        '
        'txtIdPlantilla
        '
        Me.txtIdPlantilla.Location = New System.Drawing.Point(104, 12)
        Me.txtIdPlantilla.Name = "txtIdPlantilla"
        Me.txtIdPlantilla.Size = New System.Drawing.Size(64, 21)
        Me.txtIdPlantilla.TabIndex = 1
        '
        'lblDescPlantilla
        '
        Me.lblDescPlantilla.Location = New System.Drawing.Point(24, 48)
        Me.lblDescPlantilla.Name = "lblDescPlantilla"
        Me.lblDescPlantilla.Size = New System.Drawing.Size(70, 17)
        Me.lblDescPlantilla.TabIndex = 2
        Me.lblDescPlantilla.Text = "Descripción"
        '
        'txtDescPlantilla
        '
        Me.txtDescPlantilla.Location = New System.Drawing.Point(104, 44)
        Me.txtDescPlantilla.Name = "txtDescPlantilla"
        Me.txtDescPlantilla.Size = New System.Drawing.Size(416, 21)
        Me.txtDescPlantilla.TabIndex = 3
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(279, 88)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 33
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Location = New System.Drawing.Point(171, 88)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 32
        Me.CmbAceptar.Text = "Aceptar"
        '
        'frmCopiaPlantilla
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 134)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.CmbAceptar)
        Me.Controls.Add(Me.txtDescPlantilla)
        Me.Controls.Add(Me.lblDescPlantilla)
        Me.Controls.Add(Me.txtIdPlantilla)
        Me.Controls.Add(Me.lblIdPlantilla)
        Me.Name = "frmCopiaPlantilla"
        Me.Text = "Copiar Plantilla"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
