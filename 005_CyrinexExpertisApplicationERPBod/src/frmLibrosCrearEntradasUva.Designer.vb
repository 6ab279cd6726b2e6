<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLibrosCrearEntradasUva
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxlFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txttexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblVendimia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxlFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim fwiVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLibrosCrearEntradasUva))
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxlFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxlFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txttexto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblVendimia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.pnlBottom.suspendlayout()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 139)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(473, 39)
        Me.pnlBottom.TabIndex = 7
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(239, 5)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 4
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Location = New System.Drawing.Point(139, 5)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 3
        Me.CmbAceptar.Text = "Aceptar"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(8, 50)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 8
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'cbxlFechaDesde
        '
        Me.cbxlFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxlFechaDesde.Location = New System.Drawing.Point(128, 49)
        Me.cbxlFechaDesde.Name = "cbxlFechaDesde"
        Me.cbxlFechaDesde.Size = New System.Drawing.Size(112, 21)
        Me.cbxlFechaDesde.TabIndex = 0
        '
        'cbxlFechaHasta
        '
        Me.cbxlFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxlFechaHasta.Location = New System.Drawing.Point(128, 78)
        Me.cbxlFechaHasta.Name = "cbxlFechaHasta"
        Me.cbxlFechaHasta.Size = New System.Drawing.Size(112, 21)
        Me.cbxlFechaHasta.TabIndex = 1
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(8, 79)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 10
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'txttexto
        '
        Me.txttexto.DisabledBackColor = System.Drawing.Color.White
        Me.txttexto.Enabled = False
        Me.txttexto.Location = New System.Drawing.Point(12, 12)
        Me.txttexto.Name = "txttexto"
        Me.txttexto.Size = New System.Drawing.Size(449, 21)
        Me.txttexto.TabIndex = 86
        '
        'lblVendimia
        '
        Me.lblVendimia.Location = New System.Drawing.Point(8, 107)
        Me.lblVendimia.Name = "lblVendimia"
        Me.lblVendimia.Size = New System.Drawing.Size(60, 13)
        Me.lblVendimia.TabIndex = 88
        Me.lblVendimia.Text = "Vendimia"
        Me.lblVendimia.Visible = False
        '
        'fwiVendimia
        '
        fwiVendimia_DesignTimeLayout.LayoutString = resources.GetString("fwiVendimia_DesignTimeLayout.LayoutString")
        Me.fwiVendimia.DesignTimeLayout = fwiVendimia_DesignTimeLayout
        Me.fwiVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiVendimia.DisplayMember = "Vendimia"
        Me.fwiVendimia.Location = New System.Drawing.Point(128, 107)
        Me.fwiVendimia.Name = "fwiVendimia"
        Me.fwiVendimia.SecondaryDataFields = "Vendimia"
        Me.fwiVendimia.SelectedIndex = -1
        Me.fwiVendimia.SelectedItem = Nothing
        Me.fwiVendimia.Size = New System.Drawing.Size(112, 21)
        Me.fwiVendimia.TabIndex = 2
        Me.fwiVendimia.ValueMember = "Vendimia"
        Me.fwiVendimia.ViewName = "tbBdgVendimia"
        Me.fwiVendimia.Visible = False
        '
        'frmLibrosCrearEntradasUva
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(473, 178)
        Me.Controls.Add(Me.lblVendimia)
        Me.Controls.Add(Me.fwiVendimia)
        Me.Controls.Add(Me.txttexto)
        Me.Controls.Add(Me.cbxlFechaHasta)
        Me.Controls.Add(Me.lblFechaHasta)
        Me.Controls.Add(Me.cbxlFechaDesde)
        Me.Controls.Add(Me.lblFechaDesde)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLibrosCrearEntradasUva"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
