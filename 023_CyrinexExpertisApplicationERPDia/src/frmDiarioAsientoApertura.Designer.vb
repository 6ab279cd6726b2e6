Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiarioAsientoApertura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiNAsiento As Cyrinex.Expertis.Engine.UI.TextBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblfwiNAsiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaAsiento = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaAsiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiNAsiento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.SuspendLayout()
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(46, 79)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(89, 25)
        Me.cmbAceptar.TabIndex = 4
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(142, 79)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(89, 25)
        Me.cmbCancelar.TabIndex = 3
        Me.cmbCancelar.Text = "Cancelar"
        '
        'lblfwiNAsiento
        '
        Me.lblfwiNAsiento.Location = New System.Drawing.Point(19, 22)
        Me.lblfwiNAsiento.Name = "lblfwiNAsiento"
        Me.lblfwiNAsiento.Size = New System.Drawing.Size(95, 17)
        Me.lblfwiNAsiento.TabIndex = 5
        Me.lblfwiNAsiento.Text = "Número Asiento"
        '
        'fwiFechaAsiento
        '
        Me.fwiFechaAsiento.Location = New System.Drawing.Point(120, 45)
        Me.fwiFechaAsiento.Name = "fwiFechaAsiento"
        Me.fwiFechaAsiento.Size = New System.Drawing.Size(96, 21)
        Me.fwiFechaAsiento.TabIndex = 1
        '
        'lblfwiFechaAsiento
        '
        Me.lblfwiFechaAsiento.Location = New System.Drawing.Point(19, 48)
        Me.lblfwiFechaAsiento.Name = "lblfwiFechaAsiento"
        Me.lblfwiFechaAsiento.Size = New System.Drawing.Size(83, 17)
        Me.lblfwiFechaAsiento.TabIndex = 6
        Me.lblfwiFechaAsiento.Text = "Fecha Asiento"
        '
        'WLFrame1
        '
        Me.WLFrame1.Location = New System.Drawing.Point(8, 8)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(224, 64)
        Me.WLFrame1.TabIndex = 2
        Me.WLFrame1.TabStop = False
        '
        'fwiNAsiento
        '
        Me.fwiNAsiento.Location = New System.Drawing.Point(120, 18)
        Me.fwiNAsiento.Name = "fwiNAsiento"
        Me.fwiNAsiento.Size = New System.Drawing.Size(96, 21)
        Me.fwiNAsiento.TabIndex = 7
        '
        'frmDiarioAsientoApertura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(242, 109)
        Me.Controls.Add(Me.fwiNAsiento)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.lblfwiNAsiento)
        Me.Controls.Add(Me.lblfwiFechaAsiento)
        Me.Controls.Add(Me.fwiFechaAsiento)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiarioAsientoApertura"
        Me.Text = "Asiento de Apertura"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
