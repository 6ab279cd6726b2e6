<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVisorXML
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.rtxtTexto = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'rtxtTexto
        '
        Me.rtxtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtTexto.Location = New System.Drawing.Point(0, 0)
        Me.rtxtTexto.Name = "rtxtTexto"
        Me.rtxtTexto.ReadOnly = True
        Me.rtxtTexto.Size = New System.Drawing.Size(1210, 793)
        Me.rtxtTexto.TabIndex = 0
        Me.rtxtTexto.Text = ""
        '
        'frmVisorXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1210, 793)
        Me.Controls.Add(Me.rtxtTexto)
        Me.Name = "frmVisorXML"
        Me.Text = "Visor XML"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents rtxtTexto As System.Windows.Forms.RichTextBox
End Class
