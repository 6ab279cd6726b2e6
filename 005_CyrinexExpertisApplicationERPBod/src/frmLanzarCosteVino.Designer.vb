<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanzarCosteVino
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescNave As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDNave As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.advIDNave = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulblDescNave = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel1.suspendlayout()
        Me.pnlBottom.suspendlayout()
        Me.FraMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'advIDNave
        '
        Me.advIDNave.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescNave", Me.ulblDescNave)})
        Me.advIDNave.DisabledBackColor = System.Drawing.Color.White
        Me.advIDNave.EntityName = "BdgNave"
        Me.advIDNave.Location = New System.Drawing.Point(93, 7)
        Me.advIDNave.Name = "advIDNave"
        Me.advIDNave.PrimaryDataFields = "IDNave"
        Me.advIDNave.ReadOnly = True
        Me.advIDNave.SecondaryDataFields = "IDNave"
        Me.advIDNave.Size = New System.Drawing.Size(96, 23)
        Me.advIDNave.TabIndex = 1
        Me.advIDNave.ViewName = "tbBdgNave"
        '
        'ulblDescNave
        '
        Me.ulblDescNave.Location = New System.Drawing.Point(195, 8)
        Me.ulblDescNave.Name = "ulblDescNave"
        Me.ulblDescNave.Size = New System.Drawing.Size(232, 21)
        Me.ulblDescNave.TabIndex = 4
        '
        'lblNave
        '
        Me.lblNave.Location = New System.Drawing.Point(8, 12)
        Me.lblNave.Name = "lblNave"
        Me.lblNave.Size = New System.Drawing.Size(36, 13)
        Me.lblNave.TabIndex = 3
        Me.lblNave.Text = "Nave"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(8, 63)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(55, 13)
        Me.lblFechaDesde.TabIndex = 5
        Me.lblFechaDesde.Text = "F. Desde"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(8, 95)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(51, 13)
        Me.lblFechaHasta.TabIndex = 6
        Me.lblFechaHasta.Text = "F. Hasta"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(96, 59)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaDesde.TabIndex = 2
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(96, 91)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaHasta.TabIndex = 4
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(133, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 33)
        Me.btnAceptar.TabIndex = 5
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(248, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 33)
        Me.btnCancelar.TabIndex = 6
        Me.btnCancelar.Text = "Cancelar"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblNave)
        Me.Panel1.Controls.Add(Me.ulblDescNave)
        Me.Panel1.Controls.Add(Me.advIDNave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(3, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(450, 40)
        Me.Panel1.TabIndex = 7
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnAceptar)
        Me.pnlBottom.Controls.Add(Me.btnCancelar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 123)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(456, 51)
        Me.pnlBottom.TabIndex = 8
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.Panel1)
        Me.FraMain.Controls.Add(Me.cbxFechaDesde)
        Me.FraMain.Controls.Add(Me.cbxFechaHasta)
        Me.FraMain.Controls.Add(Me.lblFechaDesde)
        Me.FraMain.Controls.Add(Me.lblFechaHasta)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(456, 123)
        Me.FraMain.TabIndex = 9
        Me.FraMain.TabStop = False
        '
        'frmLanzarCosteVino
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(456, 174)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLanzarCosteVino"
        Me.Text = "Lanzar Coste Vino por Estancia en Nave"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.FraMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
