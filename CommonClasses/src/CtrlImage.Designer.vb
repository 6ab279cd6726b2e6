<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlImage
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PicFoto = New System.Windows.Forms.PictureBox
        Me.MnuFoto = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuCargar = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuQuitar = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuVer = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuFoto.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicFoto
        '
        Me.PicFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicFoto.ContextMenuStrip = Me.MnuFoto
        Me.PicFoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicFoto.Location = New System.Drawing.Point(0, 0)
        Me.PicFoto.Name = "PicFoto"
        Me.PicFoto.Size = New System.Drawing.Size(75, 75)
        Me.PicFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicFoto.TabIndex = 0
        Me.PicFoto.TabStop = False
        '
        'MnuFoto
        '
        Me.MnuFoto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuCargar, Me.MnuQuitar, Me.MnuVer})
        Me.MnuFoto.Name = "MnuFoto"
        '
        'MnuCargar
        '
        Me.MnuCargar.Name = "MnuCargar"
        Me.MnuCargar.Text = "Cargar imagen..."
        '
        'MnuQuitar
        '
        Me.MnuQuitar.Name = "MnuQuitar"
        Me.MnuQuitar.Text = "Quitar imagen"
        '
        'MnuVer
        '
        Me.MnuVer.Name = "MnuVer"
        Me.MnuVer.Text = "Ver imagen"
        '
        'CtrlImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PicFoto)
        Me.Name = "CtrlImage"
        Me.Size = New System.Drawing.Size(75, 75)
        CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuFoto.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicFoto As System.Windows.Forms.PictureBox
    Friend WithEvents MnuFoto As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuCargar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuQuitar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuVer As System.Windows.Forms.ToolStripMenuItem
End Class
