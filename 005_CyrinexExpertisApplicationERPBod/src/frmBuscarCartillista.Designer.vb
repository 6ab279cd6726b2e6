<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscarCartillista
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FwiVendimia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiNCartilla As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiVendimia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiNCartilla As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FwiVendimia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FwiNCartilla = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblFwiVendimia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiNCartilla = New Cyrinex.Expertis.Engine.UI.Label()
        Me.SuspendLayout()
        '
        'FwiVendimia
        '
        Me.FwiVendimia.Location = New System.Drawing.Point(120, 64)
        Me.FwiVendimia.Name = "FwiVendimia"
        Me.FwiVendimia.Size = New System.Drawing.Size(88, 21)
        Me.FwiVendimia.TabIndex = 1
        '
        'FwiNCartilla
        '
        Me.FwiNCartilla.Location = New System.Drawing.Point(120, 24)
        Me.FwiNCartilla.Name = "FwiNCartilla"
        Me.FwiNCartilla.Size = New System.Drawing.Size(88, 21)
        Me.FwiNCartilla.TabIndex = 0
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(40, 104)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(75, 23)
        Me.cmdAceptar.TabIndex = 2
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(128, 104)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "Cancelar"
        '
        'lblFwiVendimia
        '
        Me.lblFwiVendimia.Location = New System.Drawing.Point(16, 68)
        Me.lblFwiVendimia.Name = "lblFwiVendimia"
        Me.lblFwiVendimia.Size = New System.Drawing.Size(83, 17)
        Me.lblFwiVendimia.TabIndex = 4
        Me.lblFwiVendimia.Text = "Año Vendimia"
        '
        'lblFwiNCartilla
        '
        Me.lblFwiNCartilla.Location = New System.Drawing.Point(16, 28)
        Me.lblFwiNCartilla.Name = "lblFwiNCartilla"
        Me.lblFwiNCartilla.Size = New System.Drawing.Size(63, 17)
        Me.lblFwiNCartilla.TabIndex = 5
        Me.lblFwiNCartilla.Text = "Nº Cartilla"
        '
        'frmBuscarCartillista
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(248, 157)
        Me.Controls.Add(Me.lblFwiNCartilla)
        Me.Controls.Add(Me.lblFwiVendimia)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.FwiNCartilla)
        Me.Controls.Add(Me.FwiVendimia)
        Me.Name = "frmBuscarCartillista"
        Me.Text = "frmBuscarCartillista"
        Me.ResumeLayout(False)

    End Sub

End Class
