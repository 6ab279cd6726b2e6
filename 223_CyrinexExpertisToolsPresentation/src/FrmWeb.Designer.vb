<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWeb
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
        Me.components = New System.ComponentModel.Container
        Me.WbContent = New System.Windows.Forms.WebBrowser
        Me.TimerFlash = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'WbContent
        '
        Me.WbContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WbContent.Location = New System.Drawing.Point(0, 0)
        Me.WbContent.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WbContent.Name = "WbContent"
        Me.WbContent.ScrollBarsEnabled = False
        Me.WbContent.Size = New System.Drawing.Size(461, 358)
        Me.WbContent.TabIndex = 0
        '
        'TimerFlash
        '
        Me.TimerFlash.Enabled = True
        '
        'FrmWeb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 358)
        Me.ControlBox = False
        Me.Controls.Add(Me.WbContent)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmWeb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WbContent As System.Windows.Forms.WebBrowser
    Friend WithEvents TimerFlash As System.Windows.Forms.Timer
End Class
