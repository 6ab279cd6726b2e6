Partial Class frmSelFecha
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtFecha = New Janus.Windows.GridEX.EditControls.EditBox
        Me.pnlCalCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblMesAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnMesAnt = New Boton
        Me.btnMesSgte = New Boton
        Me.pnlCalendario = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlCabecera.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.pnlCalCabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(318, 40)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(77, 60)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.txtFecha)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(488, 104)
        Me.pnlCabecera.Controls.SetChildIndex(Me.txtFecha, 0)
        Me.pnlCabecera.Controls.SetChildIndex(Me.btnOk, 0)
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.pnlCalendario)
        Me.pnlBody.Controls.Add(Me.pnlCalCabecera)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(488, 126)
        '
        'txtFecha
        '
        Me.txtFecha.AcceptsReturn = True
        Me.txtFecha.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFecha.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFecha.AutoSize = False
        Me.txtFecha.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFecha.Font = New System.Drawing.Font("Verdana", 14.0!)
        Me.txtFecha.Location = New System.Drawing.Point(8, 56)
        Me.txtFecha.MaxLength = 0
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.ReadOnly = True
        Me.txtFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFecha.Size = New System.Drawing.Size(120, 32)
        Me.txtFecha.TabIndex = 7
        Me.txtFecha.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'pnlCalCabecera
        '
        Me.pnlCalCabecera.Controls.Add(Me.lblMesAño)
        Me.pnlCalCabecera.Controls.Add(Me.btnMesAnt)
        Me.pnlCalCabecera.Controls.Add(Me.btnMesSgte)
        Me.pnlCalCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCalCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCalCabecera.Name = "pnlCalCabecera"
        Me.pnlCalCabecera.Size = New System.Drawing.Size(488, 56)
        Me.pnlCalCabecera.TabIndex = 12
        '
        'lblMesAño
        '
        Me.lblMesAño.AutoSize = False
        Me.lblMesAño.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMesAño.Location = New System.Drawing.Point(120, 16)
        Me.lblMesAño.Name = "lblMesAño"
        Me.lblMesAño.Size = New System.Drawing.Size(248, 23)
        Me.lblMesAño.TabIndex = 2
        Me.lblMesAño.Text = "lblMesAño"
        Me.lblMesAño.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMesAnt
        '
        Me.btnMesAnt.BackColor = System.Drawing.Color.AliceBlue
        Me.btnMesAnt.Caption = "<<"
        Me.btnMesAnt.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnMesAnt.Location = New System.Drawing.Point(8, 8)
        Me.btnMesAnt.Name = "btnMesAnt"
        Me.btnMesAnt.Selected = False
        Me.btnMesAnt.Size = New System.Drawing.Size(100, 40)
        Me.btnMesAnt.TabIndex = 1
        Me.btnMesAnt.Text = "<<"
        Me.btnMesAnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMesSgte
        '
        Me.btnMesSgte.BackColor = System.Drawing.Color.AliceBlue
        Me.btnMesSgte.Caption = ">>"
        Me.btnMesSgte.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnMesSgte.Location = New System.Drawing.Point(376, 8)
        Me.btnMesSgte.Name = "btnMesSgte"
        Me.btnMesSgte.Selected = False
        Me.btnMesSgte.Size = New System.Drawing.Size(100, 40)
        Me.btnMesSgte.TabIndex = 0
        Me.btnMesSgte.Text = ">>"
        Me.btnMesSgte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCalendario
        '
        Me.pnlCalendario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCalendario.Location = New System.Drawing.Point(0, 56)
        Me.pnlCalendario.Name = "pnlCalendario"
        Me.pnlCalendario.Size = New System.Drawing.Size(488, 70)
        Me.pnlCalendario.TabIndex = 13
        '
        'frmSelFecha
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(488, 230)
        Me.Name = "frmSelFecha"
        Me.Text = "frmSelFecha"
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        Me.pnlCalCabecera.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents txtFecha As Janus.Windows.GridEX.EditControls.EditBox
#End Region
    Friend WithEvents pnlCalCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlCalendario As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnMesAnt As Boton
    Friend WithEvents lblMesAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnMesSgte As Boton
End Class
