Imports Cyrinex.Expertis.Engine.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendimiaCrear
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

    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiRdtoT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiRdtoT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiRdtoB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiRdtoB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiRdtoxHaB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiRdtoxHaB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiRdtoxHaT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiRdtoxHaT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiVendimia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiVendimiaOrigen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwiRdtoT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiRdtoT = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiRdtoB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiRdtoB = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiRdtoxHaB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiRdtoxHaB = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiRdtoxHaT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiRdtoxHaT = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiVendimia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiVendimiaOrigen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.SuspendLayout()
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Location = New System.Drawing.Point(78, 169)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(88, 33)
        Me.cmdAceptar.TabIndex = 5
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(179, 169)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(88, 33)
        Me.cmdCancelar.TabIndex = 6
        Me.cmdCancelar.Text = "Cancelar"
        '
        'fwiRdtoT
        '
        Me.fwiRdtoT.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRdtoT.Location = New System.Drawing.Point(240, 110)
        Me.fwiRdtoT.Name = "fwiRdtoT"
        Me.fwiRdtoT.Size = New System.Drawing.Size(85, 21)
        Me.fwiRdtoT.TabIndex = 3
        '
        'lblfwiRdtoT
        '
        Me.lblfwiRdtoT.Location = New System.Drawing.Point(18, 110)
        Me.lblfwiRdtoT.Name = "lblfwiRdtoT"
        Me.lblfwiRdtoT.Size = New System.Drawing.Size(170, 13)
        Me.lblfwiRdtoT.TabIndex = 7
        Me.lblfwiRdtoT.Text = "% Rendimiento de Uva Tinta"
        '
        'fwiRdtoB
        '
        Me.fwiRdtoB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRdtoB.Location = New System.Drawing.Point(240, 135)
        Me.fwiRdtoB.Name = "fwiRdtoB"
        Me.fwiRdtoB.Size = New System.Drawing.Size(85, 21)
        Me.fwiRdtoB.TabIndex = 4
        '
        'lblfwiRdtoB
        '
        Me.lblfwiRdtoB.Location = New System.Drawing.Point(18, 135)
        Me.lblfwiRdtoB.Name = "lblfwiRdtoB"
        Me.lblfwiRdtoB.Size = New System.Drawing.Size(180, 13)
        Me.lblfwiRdtoB.TabIndex = 8
        Me.lblfwiRdtoB.Text = "% Rendimiento de Uva Blanca"
        '
        'fwiRdtoxHaB
        '
        Me.fwiRdtoxHaB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRdtoxHaB.Location = New System.Drawing.Point(240, 85)
        Me.fwiRdtoxHaB.Name = "fwiRdtoxHaB"
        Me.fwiRdtoxHaB.Size = New System.Drawing.Size(85, 21)
        Me.fwiRdtoxHaB.TabIndex = 2
        '
        'lblfwiRdtoxHaB
        '
        Me.lblfwiRdtoxHaB.Location = New System.Drawing.Point(18, 85)
        Me.lblfwiRdtoxHaB.Name = "lblfwiRdtoxHaB"
        Me.lblfwiRdtoxHaB.Size = New System.Drawing.Size(206, 13)
        Me.lblfwiRdtoxHaB.TabIndex = 9
        Me.lblfwiRdtoxHaB.Text = "Rendimiento por Ha de Uva Blanca"
        '
        'fwiRdtoxHaT
        '
        Me.fwiRdtoxHaT.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRdtoxHaT.Location = New System.Drawing.Point(240, 60)
        Me.fwiRdtoxHaT.Name = "fwiRdtoxHaT"
        Me.fwiRdtoxHaT.Size = New System.Drawing.Size(85, 21)
        Me.fwiRdtoxHaT.TabIndex = 1
        '
        'lblfwiRdtoxHaT
        '
        Me.lblfwiRdtoxHaT.Location = New System.Drawing.Point(18, 60)
        Me.lblfwiRdtoxHaT.Name = "lblfwiRdtoxHaT"
        Me.lblfwiRdtoxHaT.Size = New System.Drawing.Size(196, 13)
        Me.lblfwiRdtoxHaT.TabIndex = 10
        Me.lblfwiRdtoxHaT.Text = "Rendimiento por Ha de Uva Tinta"
        '
        'fwiVendimia
        '
        Me.fwiVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiVendimia.Location = New System.Drawing.Point(240, 33)
        Me.fwiVendimia.Name = "fwiVendimia"
        Me.fwiVendimia.Size = New System.Drawing.Size(85, 21)
        Me.fwiVendimia.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Vendimia Destino"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(18, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Vendimia Origen"
        '
        'fwiVendimiaOrigen
        '
        Me.fwiVendimiaOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.fwiVendimiaOrigen.Location = New System.Drawing.Point(240, 5)
        Me.fwiVendimiaOrigen.Name = "fwiVendimiaOrigen"
        Me.fwiVendimiaOrigen.Size = New System.Drawing.Size(85, 21)
        Me.fwiVendimiaOrigen.TabIndex = 13
        '
        'frmVendimiaCrear
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(344, 221)
        Me.Controls.Add(Me.fwiVendimiaOrigen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblfwiRdtoT)
        Me.Controls.Add(Me.lblfwiRdtoB)
        Me.Controls.Add(Me.lblfwiRdtoxHaB)
        Me.Controls.Add(Me.lblfwiRdtoxHaT)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.fwiRdtoT)
        Me.Controls.Add(Me.fwiRdtoB)
        Me.Controls.Add(Me.fwiRdtoxHaB)
        Me.Controls.Add(Me.fwiRdtoxHaT)
        Me.Controls.Add(Me.fwiVendimia)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmVendimiaCrear"
        Me.Text = "Crear Vendimia"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
