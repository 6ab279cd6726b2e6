<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegisterClienteGAIA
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmDatosCliente = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtEmailCliente = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblEmailCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtDescCliente = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblDescCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtCifCliente = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblCifCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PnlButtons.SuspendLayout()
        Me.FrmDatosCliente.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 183)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(248, 44)
        Me.PnlButtons.TabIndex = 5
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(127, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(91, 29)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(30, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(91, 29)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmDatosCliente
        '
        Me.FrmDatosCliente.Controls.Add(Me.LblCliente)
        Me.FrmDatosCliente.Controls.Add(Me.AdvCliente)
        Me.FrmDatosCliente.Controls.Add(Me.TxtEmailCliente)
        Me.FrmDatosCliente.Controls.Add(Me.LblEmailCliente)
        Me.FrmDatosCliente.Controls.Add(Me.TxtDescCliente)
        Me.FrmDatosCliente.Controls.Add(Me.LblDescCliente)
        Me.FrmDatosCliente.Controls.Add(Me.TxtCifCliente)
        Me.FrmDatosCliente.Controls.Add(Me.LblCifCliente)
        Me.FrmDatosCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosCliente.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosCliente.Name = "FrmDatosCliente"
        Me.FrmDatosCliente.Size = New System.Drawing.Size(248, 183)
        Me.FrmDatosCliente.TabIndex = 0
        Me.FrmDatosCliente.TabStop = False
        Me.FrmDatosCliente.Text = "Datos Cliente"
        '
        'TxtEmailCliente
        '
        Me.TxtEmailCliente.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEmailCliente.Location = New System.Drawing.Point(6, 155)
        Me.TxtEmailCliente.Name = "TxtEmailCliente"
        Me.TxtEmailCliente.Size = New System.Drawing.Size(235, 21)
        Me.TxtEmailCliente.TabIndex = 4
        '
        'LblEmailCliente
        '
        Me.LblEmailCliente.Location = New System.Drawing.Point(6, 139)
        Me.LblEmailCliente.Name = "LblEmailCliente"
        Me.LblEmailCliente.Size = New System.Drawing.Size(41, 13)
        Me.LblEmailCliente.TabIndex = 4
        Me.LblEmailCliente.Text = "E-Mail"
        '
        'TxtDescCliente
        '
        Me.TxtDescCliente.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescCliente.Location = New System.Drawing.Point(6, 115)
        Me.TxtDescCliente.Name = "TxtDescCliente"
        Me.TxtDescCliente.Size = New System.Drawing.Size(235, 21)
        Me.TxtDescCliente.TabIndex = 3
        '
        'LblDescCliente
        '
        Me.LblDescCliente.Location = New System.Drawing.Point(6, 99)
        Me.LblDescCliente.Name = "LblDescCliente"
        Me.LblDescCliente.Size = New System.Drawing.Size(117, 13)
        Me.LblDescCliente.TabIndex = 2
        Me.LblDescCliente.Text = "Descripción Cliente"
        '
        'TxtCifCliente
        '
        Me.TxtCifCliente.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCifCliente.Location = New System.Drawing.Point(6, 75)
        Me.TxtCifCliente.Name = "TxtCifCliente"
        Me.TxtCifCliente.Size = New System.Drawing.Size(235, 21)
        Me.TxtCifCliente.TabIndex = 2
        '
        'LblCifCliente
        '
        Me.LblCifCliente.Location = New System.Drawing.Point(6, 59)
        Me.LblCifCliente.Name = "LblCifCliente"
        Me.LblCifCliente.Size = New System.Drawing.Size(67, 13)
        Me.LblCifCliente.TabIndex = 0
        Me.LblCifCliente.Text = "Cif Cliente"
        '
        'AdvCliente
        '
        Me.AdvCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.TxtDescCliente), New Cyrinex.Expertis.Engine.UI.ASSelectedField("CifCliente", Me.TxtCifCliente), New Cyrinex.Expertis.Engine.UI.ASSelectedField("Email", Me.TxtEmailCliente)})
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(6, 33)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(235, 23)
        Me.AdvCliente.TabIndex = 1
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(6, 17)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 6
        Me.LblCliente.Text = "Cliente"
        '
        'frmRegisterClienteGAIA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(248, 227)
        Me.Controls.Add(Me.FrmDatosCliente)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegisterClienteGAIA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registrar Cliente en GAIA"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosCliente.ResumeLayout(False)
        Me.FrmDatosCliente.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDatosCliente As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtEmailCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEmailCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCifCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCifCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
