Partial Class frmArticuloDias
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents NtbNumDias As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblNumDias As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.NtbNumDias = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblNumDias = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(128, 64)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(80, 32)
        Me.BtnCancel.TabIndex = 6
        Me.BtnCancel.Text = "&Cancelar"
        '
        'BtnOk
        '
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(40, 64)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(80, 32)
        Me.BtnOk.TabIndex = 5
        Me.BtnOk.Text = "&Aceptar"
        '
        'NtbNumDias
        '
        Me.NtbNumDias.DecimalDigits = 0
        Me.NtbNumDias.Location = New System.Drawing.Point(80, 32)
        Me.NtbNumDias.Name = "NtbNumDias"
        Me.NtbNumDias.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ZeroValue
        Me.NtbNumDias.Size = New System.Drawing.Size(88, 21)
        Me.NtbNumDias.TabIndex = 3
        '
        'LblNumDias
        '
        Me.LblNumDias.Location = New System.Drawing.Point(8, 8)
        Me.LblNumDias.Name = "LblNumDias"
        Me.LblNumDias.Size = New System.Drawing.Size(235, 17)
        Me.LblNumDias.TabIndex = 4
        Me.LblNumDias.Text = "Introduzca el Numero de Días a Agrupar"
        Me.LblNumDias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmArticuloDias
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(258, 103)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.NtbNumDias)
        Me.Controls.Add(Me.LblNumDias)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArticuloDias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agrupar por Días"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)

    End Sub

End Class
