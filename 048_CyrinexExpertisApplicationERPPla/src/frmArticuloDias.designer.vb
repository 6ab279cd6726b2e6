<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArticuloDias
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
    Friend WithEvents LblNumDias As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents NtbNumDias As Cyrinex.Expertis.Engine.UI.NumericTextBox
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblNumDias = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbNumDias = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.BtnOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'LblNumDias
        '
        Me.LblNumDias.Location = New System.Drawing.Point(12, 8)
        Me.LblNumDias.Name = "LblNumDias"
        Me.LblNumDias.Size = New System.Drawing.Size(235, 17)
        Me.LblNumDias.TabIndex = 0
        Me.LblNumDias.Text = "Introduzca el Numero de Días a Agrupar"
        Me.LblNumDias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NtbNumDias
        '
        Me.NtbNumDias.DecimalDigits = 0
        Me.NtbNumDias.Location = New System.Drawing.Point(85, 32)
        Me.NtbNumDias.Name = "NtbNumDias"
        Me.NtbNumDias.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.NtbNumDias.Size = New System.Drawing.Size(88, 21)
        Me.NtbNumDias.TabIndex = 0
        '
        'BtnOk
        '
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(45, 64)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(80, 32)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Aceptar"
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(133, 64)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(80, 32)
        Me.BtnCancel.TabIndex = 2
        Me.BtnCancel.Text = "&Cancelar"
        '
        'frmArticuloDias
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(258, 111)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.NtbNumDias)
        Me.Controls.Add(Me.LblNumDias)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArticuloDias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agrupar por Dias"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)

    End Sub

End Class
