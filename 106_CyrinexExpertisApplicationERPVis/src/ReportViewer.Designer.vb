Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportViewer
    Inherits FormBase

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
        Me.MainReporting = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'MainReporting
        '
        Me.MainReporting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainReporting.Location = New System.Drawing.Point(0, 0)
        Me.MainReporting.MinimumSize = New System.Drawing.Size(20, 20)
        Me.MainReporting.Name = "MainReporting"
        Me.MainReporting.Size = New System.Drawing.Size(745, 537)
        Me.MainReporting.TabIndex = 0
        '
        'ReportViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 537)
        Me.Controls.Add(Me.MainReporting)
        Me.Name = "ReportViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Expertis Reporting Viewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainReporting As System.Windows.Forms.WebBrowser
End Class
