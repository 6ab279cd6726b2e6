<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfoVariables
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.FrmVar = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PaintMain = New Cyrinex.Expertis.Application.ERP.Bodega.PaintPanel
        Me.FrmVar.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmVar
        '
        Me.FrmVar.Controls.Add(Me.PaintMain)
        Me.FrmVar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmVar.Location = New System.Drawing.Point(0, 0)
        Me.FrmVar.Name = "FrmVar"
        Me.FrmVar.Size = New System.Drawing.Size(254, 175)
        Me.FrmVar.TabIndex = 1
        Me.FrmVar.TabStop = False
        Me.FrmVar.Text = "VARIABLES"
        '
        'PaintMain
        '
        Me.PaintMain.AutoScroll = True
        Me.PaintMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PaintMain.HScroll = False
        Me.PaintMain.Location = New System.Drawing.Point(3, 17)
        Me.PaintMain.Name = "PaintMain"
        Me.PaintMain.Size = New System.Drawing.Size(248, 155)
        Me.PaintMain.TabIndex = 0
        Me.PaintMain.VScroll = False
        '
        'frmInfoVariables
        '
        Me.ClientSize = New System.Drawing.Size(254, 175)
        Me.Controls.Add(Me.FrmVar)
        Me.Name = "frmInfoVariables"
        Me.Text = ""
        Me.FrmVar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PaintMain As Cyrinex.Expertis.Application.ERP.Bodega.PaintPanel
    Friend WithEvents FrmVar As Cyrinex.Expertis.Engine.UI.Frame

End Class
