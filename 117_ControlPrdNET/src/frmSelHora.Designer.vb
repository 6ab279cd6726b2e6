<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelHora
    Inherits ControlPrdNET.frmActionBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblDia As Cyrinex.Expertis.Engine.UI.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtHora = New Janus.Windows.GridEX.EditControls.EditBox
        Me.pnlCabecera.suspendlayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(320, 52)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(77, 60)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.lblDia)
        Me.pnlCabecera.Controls.Add(Me.txtHora)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(488, 136)
        Me.pnlCabecera.Controls.SetChildIndex(Me.txtHora, 0)
        Me.pnlCabecera.Controls.SetChildIndex(Me.lblDia, 0)
        Me.pnlCabecera.Controls.SetChildIndex(Me.btnOk, 0)
        '
        'pnlBody
        '
        Me.pnlBody.Location = New System.Drawing.Point(0, 136)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(488, 130)
        '
        'lblDia
        '
        Me.lblDia.AutoSize = False
        Me.lblDia.Font = New System.Drawing.Font("Verdana", 14.0!)
        Me.lblDia.Location = New System.Drawing.Point(8, 48)
        Me.lblDia.Name = "lblDia"
        Me.lblDia.Size = New System.Drawing.Size(216, 23)
        Me.lblDia.TabIndex = 14
        Me.lblDia.Text = "Día: "
        Me.lblDia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHora
        '
        Me.txtHora.AcceptsReturn = True
        Me.txtHora.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHora.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHora.AutoSize = False
        Me.txtHora.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHora.Font = New System.Drawing.Font("Verdana", 14.0!)
        Me.txtHora.Location = New System.Drawing.Point(8, 72)
        Me.txtHora.MaxLength = 0
        Me.txtHora.Name = "txtHora"
        Me.txtHora.ReadOnly = True
        Me.txtHora.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHora.Size = New System.Drawing.Size(80, 40)
        Me.txtHora.TabIndex = 13
        Me.txtHora.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'frmSelHora
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(488, 266)
        Me.Name = "frmSelHora"
        Me.Text = "frmSelHora"
        Me.pnlCabecera.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents txtHora As Janus.Windows.GridEX.EditControls.EditBox
End Class
