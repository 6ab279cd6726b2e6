Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmModificarAsiento
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiNAsiento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiNAsiento As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwiNAsiento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiNAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(112, 56)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(67, 25)
        Me.cmbCancelar.TabIndex = 2
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(32, 56)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(67, 25)
        Me.cmbAceptar.TabIndex = 1
        Me.cmbAceptar.Text = "Aceptar"
        '
        'fwiNAsiento
        '
        Me.fwiNAsiento.EntityName = "DiarioContable"
        Me.fwiNAsiento.Location = New System.Drawing.Point(110, 18)
        Me.fwiNAsiento.Name = "fwiNAsiento"
        Me.fwiNAsiento.SecondaryDataFields = "NAsiento"
        Me.fwiNAsiento.Size = New System.Drawing.Size(67, 21)
        Me.fwiNAsiento.TabIndex = 0
        Me.fwiNAsiento.ViewName = "tbdiariocontable"
        '
        'lblfwiNAsiento
        '
        Me.lblfwiNAsiento.Location = New System.Drawing.Point(11, 18)
        Me.lblfwiNAsiento.Name = "lblfwiNAsiento"
        Me.lblfwiNAsiento.Size = New System.Drawing.Size(95, 17)
        Me.lblfwiNAsiento.TabIndex = 3
        Me.lblfwiNAsiento.Text = "Número Asiento"
        '
        'frmModificarAsiento
        '
        Me.AcceptButton = Me.cmbAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(200, 93)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.lblfwiNAsiento)
        Me.Controls.Add(Me.fwiNAsiento)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModificarAsiento"
        Me.Text = "Modificar Asiento"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
