Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiarioAsientoRegulariz
#Region "Código generado por el Diseñador de Windows Forms "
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblfwiNAsiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaAsiento As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaAsiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIIDCContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIIDCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiNAsiento As Cyrinex.Expertis.Engine.UI.TextBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblfwiNAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaAsiento = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIDCContable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwIIDCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiNAsiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.WLFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(57, 120)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(89, 25)
        Me.cmbAceptar.TabIndex = 5
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(153, 120)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(89, 25)
        Me.cmbCancelar.TabIndex = 4
        Me.cmbCancelar.Text = "Cancelar"
        '
        'lblfwiNAsiento
        '
        Me.lblfwiNAsiento.Location = New System.Drawing.Point(19, 24)
        Me.lblfwiNAsiento.Name = "lblfwiNAsiento"
        Me.lblfwiNAsiento.Size = New System.Drawing.Size(95, 17)
        Me.lblfwiNAsiento.TabIndex = 6
        Me.lblfwiNAsiento.Text = "Número Asiento"
        '
        'fwiFechaAsiento
        '
        Me.fwiFechaAsiento.Location = New System.Drawing.Point(126, 48)
        Me.fwiFechaAsiento.Name = "fwiFechaAsiento"
        Me.fwiFechaAsiento.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaAsiento.TabIndex = 1
        '
        'lblfwiFechaAsiento
        '
        Me.lblfwiFechaAsiento.Location = New System.Drawing.Point(19, 50)
        Me.lblfwiFechaAsiento.Name = "lblfwiFechaAsiento"
        Me.lblfwiFechaAsiento.Size = New System.Drawing.Size(83, 17)
        Me.lblfwiFechaAsiento.TabIndex = 7
        Me.lblfwiFechaAsiento.Text = "Fecha Asiento"
        '
        'FwIIDCContable
        '
        Me.FwIIDCContable.EntityName = "PlanContable"
        Me.FwIIDCContable.Location = New System.Drawing.Point(126, 74)
        Me.FwIIDCContable.Name = "FwIIDCContable"
        Me.FwIIDCContable.SecondaryDataFields = "IDCContable"
        Me.FwIIDCContable.Size = New System.Drawing.Size(100, 21)
        Me.FwIIDCContable.TabIndex = 2
        Me.FwIIDCContable.ViewName = "tbPlanContable"
        '
        'lblFwIIDCContable
        '
        Me.lblFwIIDCContable.Location = New System.Drawing.Point(18, 75)
        Me.lblFwIIDCContable.Name = "lblFwIIDCContable"
        Me.lblFwIIDCContable.Size = New System.Drawing.Size(97, 17)
        Me.lblFwIIDCContable.TabIndex = 8
        Me.lblFwIIDCContable.Text = "Cuenta Pérdidas"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.fwiNAsiento)
        Me.WLFrame1.Location = New System.Drawing.Point(8, 8)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(234, 105)
        Me.WLFrame1.TabIndex = 3
        Me.WLFrame1.TabStop = False
        '
        'fwiNAsiento
        '
        Me.fwiNAsiento.Location = New System.Drawing.Point(118, 13)
        Me.fwiNAsiento.Name = "fwiNAsiento"
        Me.fwiNAsiento.Size = New System.Drawing.Size(100, 21)
        Me.fwiNAsiento.TabIndex = 0
        Me.fwiNAsiento.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'frmDiarioAsientoRegulariz
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(248, 149)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.lblfwiNAsiento)
        Me.Controls.Add(Me.lblfwiFechaAsiento)
        Me.Controls.Add(Me.fwiFechaAsiento)
        Me.Controls.Add(Me.lblFwIIDCContable)
        Me.Controls.Add(Me.FwIIDCContable)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiarioAsientoRegulariz"
        Me.Text = "Asiento de Regularización"
        Me.WLFrame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
