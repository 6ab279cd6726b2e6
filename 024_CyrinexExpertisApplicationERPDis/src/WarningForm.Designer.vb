<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarningForm
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblPrompt As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents chkMostrar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WarningForm))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblPrompt = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.chkMostrar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(47, 45)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblPrompt
        '
        Me.lblPrompt.AutoSize = False
        Me.lblPrompt.Location = New System.Drawing.Point(60, 7)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(380, 57)
        Me.lblPrompt.TabIndex = 1
        Me.lblPrompt.Text = "<prompt>"
        Me.lblPrompt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdOk
        '
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(109, 104)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(113, 30)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Text = "Aceptar"
        '
        'chkMostrar
        '
        Me.chkMostrar.Location = New System.Drawing.Point(13, 72)
        Me.chkMostrar.Name = "chkMostrar"
        Me.chkMostrar.Size = New System.Drawing.Size(227, 21)
        Me.chkMostrar.TabIndex = 3
        Me.chkMostrar.Text = "No volver a mostrar este mensaje"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(229, 104)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(113, 30)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancelar"
        '
        'WarningForm
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(450, 144)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.chkMostrar)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.lblPrompt)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WarningForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

End Class
