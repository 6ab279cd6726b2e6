Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopiarBalancePersonalizado
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiIDInforme As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcfwiIDInforme As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.fwiIDInforme = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblcfwiIDInforme = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(208, 56)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(74, 24)
        Me.cmbCancelar.TabIndex = 2
        Me.cmbCancelar.Text = "&Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(120, 56)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(74, 24)
        Me.cmbAceptar.TabIndex = 1
        Me.cmbAceptar.Text = "&Aceptar"
        '
        'fwiIDInforme
        '
        Me.fwiIDInforme.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescInforme", Me.lblcfwiIDInforme)})
        Me.fwiIDInforme.DisplayField = "IDInforme"
        Me.fwiIDInforme.EntityName = "TipoBalance"
        Me.fwiIDInforme.Location = New System.Drawing.Point(14, 11)
        Me.fwiIDInforme.Name = "fwiIDInforme"
        Me.fwiIDInforme.SecondaryDataFields = "IDInforme"
        Me.fwiIDInforme.Size = New System.Drawing.Size(65, 21)
        Me.fwiIDInforme.TabIndex = 0
        Me.fwiIDInforme.ViewName = "tbTipoBalance"
        '
        'lblcfwiIDInforme
        '
        Me.lblcfwiIDInforme.Location = New System.Drawing.Point(80, 11)
        Me.lblcfwiIDInforme.Name = "lblcfwiIDInforme"
        Me.lblcfwiIDInforme.Size = New System.Drawing.Size(200, 21)
        Me.lblcfwiIDInforme.TabIndex = 3
        '
        'frmCopiarBalancePersonalizado
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(290, 85)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.lblcfwiIDInforme)
        Me.Controls.Add(Me.fwiIDInforme)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopiarBalancePersonalizado"
        Me.Text = "Copiar Balances"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
