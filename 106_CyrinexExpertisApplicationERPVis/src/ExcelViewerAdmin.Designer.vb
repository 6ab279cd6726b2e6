<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelViewerAdmin
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExcelViewer))
        Me.MainExcel = New AxSHDocVw.AxWebBrowser
        CType(Me.MainExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainExcel
        '
        Me.MainExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainExcel.Enabled = True
        Me.MainExcel.Location = New System.Drawing.Point(0, 0)
        Me.MainExcel.OcxState = CType(resources.GetObject("MainExcel.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MainExcel.Size = New System.Drawing.Size(745, 537)
        Me.MainExcel.TabIndex = 0
        '
        'ExcelViewerAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 537)
        Me.Controls.Add(Me.MainExcel)
        Me.Name = "ExcelViewerAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Expertis Excel Viewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.MainExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainExcel As AxSHDocVw.AxWebBrowser
End Class
