Imports Cyrinex.Expertis.Engine.UI

Partial Class frmActionBase
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents btnCancel As Boton
    Friend WithEvents btnAnt As Boton
    Public WithEvents pnlBody As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents btnOk As Boton
    Friend WithEvents lblTitle As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmActionBase))
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnCancel = New Boton
        Me.btnOk = New Boton
        Me.btnAnt = New Boton
        Me.lblTitle = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBody = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlCabecera.suspendlayout()
        Me.SuspendLayout()
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.btnCancel)
        Me.pnlCabecera.Controls.Add(Me.btnOk)
        Me.pnlCabecera.Controls.Add(Me.btnAnt)
        Me.pnlCabecera.Controls.Add(Me.lblTitle)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(502, 104)
        Me.pnlCabecera.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.AliceBlue
        Me.btnCancel.Caption = "Cancelar"
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(416, 40)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Selected = False
        Me.btnCancel.Size = New System.Drawing.Size(80, 60)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.AliceBlue
        Me.btnOk.Caption = "Aceptar"
        Me.btnOk.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnOk.Location = New System.Drawing.Point(328, 40)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Selected = False
        Me.btnOk.Size = New System.Drawing.Size(80, 60)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "Aceptar"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAnt
        '
        Me.btnAnt.BackColor = System.Drawing.Color.AliceBlue
        Me.btnAnt.Caption = "Anterior"
        Me.btnAnt.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAnt.Location = New System.Drawing.Point(240, 40)
        Me.btnAnt.Name = "btnAnt"
        Me.btnAnt.Selected = False
        Me.btnAnt.Size = New System.Drawing.Size(80, 60)
        Me.btnAnt.TabIndex = 2
        Me.btnAnt.Text = "Anterior"
        Me.btnAnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = False
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.0!)
        Me.lblTitle.Location = New System.Drawing.Point(16, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(472, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Titulo"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBody
        '
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Location = New System.Drawing.Point(0, 104)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(502, 160)
        Me.pnlBody.TabIndex = 2
        '
        'frmActionBase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(502, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlCabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActionBase"
        Me.Text = "frmActionBase"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlCabecera.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
