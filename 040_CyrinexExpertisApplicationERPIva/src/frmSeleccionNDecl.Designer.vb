<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionNDecl
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiNDecl As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiNDecl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAñoDecl As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiAñoDecl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraDecl As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwiNDecl = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiNDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAñoDecl = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiAñoDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraDecl = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraDecl.SuspendLayout()
        Me.pnlBottom.suspendlayout()
        Me.SuspendLayout()
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(244, 6)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(82, 28)
        Me.cmdCancelar.TabIndex = 5
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(150, 6)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(82, 28)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "Aceptar"
        '
        'fwiNDecl
        '
        Me.fwiNDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNDecl.Location = New System.Drawing.Point(246, 74)
        Me.fwiNDecl.Name = "fwiNDecl"
        Me.fwiNDecl.Size = New System.Drawing.Size(86, 21)
        Me.fwiNDecl.TabIndex = 2
        '
        'lblfwiNDecl
        '
        Me.lblfwiNDecl.Location = New System.Drawing.Point(90, 76)
        Me.lblfwiNDecl.Name = "lblfwiNDecl"
        Me.lblfwiNDecl.Size = New System.Drawing.Size(145, 13)
        Me.lblfwiNDecl.TabIndex = 6
        Me.lblfwiNDecl.Tag = "IdRec=5210;"
        Me.lblfwiNDecl.Text = "Núm. Declaración I.V.A."
        '
        'fwiAñoDecl
        '
        Me.fwiAñoDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAñoDecl.Location = New System.Drawing.Point(246, 46)
        Me.fwiAñoDecl.Name = "fwiAñoDecl"
        Me.fwiAñoDecl.Size = New System.Drawing.Size(86, 21)
        Me.fwiAñoDecl.TabIndex = 1
        '
        'lblfwiAñoDecl
        '
        Me.lblfwiAñoDecl.Location = New System.Drawing.Point(90, 48)
        Me.lblfwiAñoDecl.Name = "lblfwiAñoDecl"
        Me.lblfwiAñoDecl.Size = New System.Drawing.Size(137, 13)
        Me.lblfwiAñoDecl.TabIndex = 7
        Me.lblfwiAñoDecl.Tag = "IdRec=5211;"
        Me.lblfwiAñoDecl.Text = "Año Declaración I.V.A."
        '
        'FraDecl
        '
        Me.FraDecl.Controls.Add(Me.Label1)
        Me.FraDecl.Controls.Add(Me.lblfwiNDecl)
        Me.FraDecl.Controls.Add(Me.lblfwiAñoDecl)
        Me.FraDecl.Controls.Add(Me.fwiNDecl)
        Me.FraDecl.Controls.Add(Me.fwiAñoDecl)
        Me.FraDecl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraDecl.Location = New System.Drawing.Point(0, 0)
        Me.FraDecl.Name = "FraDecl"
        Me.FraDecl.Size = New System.Drawing.Size(476, 114)
        Me.FraDecl.TabIndex = 0
        Me.FraDecl.TabStop = False
        Me.FraDecl.Tag = "IdRec=0;"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(436, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Tag = "IdRec=5212;"
        Me.Label1.Text = "Las Facturas seleccionadas se incluirán en la Declaración de IVA siguiente:"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 114)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(476, 40)
        Me.pnlBottom.TabIndex = 8
        '
        'frmSeleccionNDecl
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(476, 154)
        Me.Controls.Add(Me.FraDecl)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmSeleccionNDecl"
        Me.Text = "Selección de Número Declaración"
        Me.FraDecl.ResumeLayout(False)
        Me.FraDecl.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
