<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoControlPresenciaPIN
    Inherits MntoControlPresencia

    'El formulario reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'BtnListado
        '
        Me.BtnListado.Enabled = False
        Me.BtnListado.Location = New System.Drawing.Point(140, 47)
        Me.BtnListado.Size = New System.Drawing.Size(113, 25)
        Me.BtnListado.Visible = False
        '
        'MntoControlPresenciaPIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 592)
        Me.Name = "MntoControlPresenciaPIN"
        Me.Text = "MntoControlPresenciaPIN"
        Me.ResumeLayout(False)

    End Sub

End Class
