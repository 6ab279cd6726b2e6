Partial Class OrgEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblToolTip As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents _lblArt_0 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PaintPnl As System.Windows.Forms.Panel

    ' NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    ' Se puede modificar usando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PaintPnl = New System.Windows.Forms.Panel
        Me.lblToolTip = New Cyrinex.Expertis.Engine.UI.Label
        Me._lblArt_0 = New Cyrinex.Expertis.Engine.UI.Label
        Me.PaintPnl.SuspendLayout()
        Me.SuspendLayout()
        '
        'PaintPnl
        '
        Me.PaintPnl.AutoScroll = True
        Me.PaintPnl.BackColor = System.Drawing.SystemColors.Window
        Me.PaintPnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PaintPnl.Controls.Add(Me.lblToolTip)
        Me.PaintPnl.Controls.Add(Me._lblArt_0)
        Me.PaintPnl.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaintPnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PaintPnl.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaintPnl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PaintPnl.Location = New System.Drawing.Point(0, 0)
        Me.PaintPnl.Name = "PaintPnl"
        Me.PaintPnl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PaintPnl.Size = New System.Drawing.Size(828, 571)
        Me.PaintPnl.TabIndex = 1
        Me.PaintPnl.TabStop = True
        '
        'lblToolTip
        '
        Me.lblToolTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblToolTip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToolTip.Location = New System.Drawing.Point(184, 96)
        Me.lblToolTip.Name = "lblToolTip"
        Me.lblToolTip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToolTip.Size = New System.Drawing.Size(68, 15)
        Me.lblToolTip.TabIndex = 3
        Me.lblToolTip.Text = "<ToolTip>"
        Me.lblToolTip.Visible = False
        '
        '_lblArt_0
        '
        Me._lblArt_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblArt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblArt_0.Location = New System.Drawing.Point(16, 8)
        Me._lblArt_0.Name = "_lblArt_0"
        Me._lblArt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblArt_0.Size = New System.Drawing.Size(46, 15)
        Me._lblArt_0.TabIndex = 2
        Me._lblArt_0.Text = "Label1"
        Me._lblArt_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblArt_0.Visible = False
        '
        'OrgEmpresa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(828, 571)
        Me.Controls.Add(Me.PaintPnl)
        Me.Name = "OrgEmpresa"
        Me.PaintPnl.ResumeLayout(False)
        Me.PaintPnl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
