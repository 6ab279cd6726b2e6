Partial Class frmHistoricoMoneda
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox

    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents gridHistoricoMoneda As Cyrinex.Expertis.Engine.UI.Grid
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistoricoMoneda))
        Me.gridHistoricoMoneda = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        CType(Me.gridHistoricoMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBotones.suspendlayout()
        Me.FraCriterios.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridHistoricoMoneda
        '
        Me.gridHistoricoMoneda.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.gridHistoricoMoneda.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.gridHistoricoMoneda.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = resources.GetString("gridHistoricoMoneda_DesignTimeLayout.LayoutString")
        Me.gridHistoricoMoneda.DesignTimeLayout = GridEXLayout1
        Me.gridHistoricoMoneda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridHistoricoMoneda.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridHistoricoMoneda.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridHistoricoMoneda.EntityName = "HistoricoMoneda"
        Me.gridHistoricoMoneda.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridHistoricoMoneda.Location = New System.Drawing.Point(0, 0)
        Me.gridHistoricoMoneda.Name = "gridHistoricoMoneda"
        Me.gridHistoricoMoneda.PrimaryDataFields = "IDMoneda"
        Me.gridHistoricoMoneda.SecondaryDataFields = "IDMoneda"
        Me.gridHistoricoMoneda.Size = New System.Drawing.Size(410, 388)
        Me.gridHistoricoMoneda.TabIndex = 0
        Me.gridHistoricoMoneda.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.gridHistoricoMoneda.ViewName = "frmMntoHistoricoMoneda"
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.cmbAceptar)
        Me.pnlBotones.Controls.Add(Me.cmbCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 442)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(410, 43)
        Me.pnlBotones.TabIndex = 1
        Me.pnlBotones.Visible = False
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(124, 8)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(79, 27)
        Me.cmbAceptar.TabIndex = 1
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(208, 8)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(79, 27)
        Me.cmbCancelar.TabIndex = 0
        Me.cmbCancelar.Text = "Cancelar"
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.lblFechaHasta)
        Me.FraCriterios.Controls.Add(Me.lblFechaDesde)
        Me.FraCriterios.Controls.Add(Me.cbxFechaHasta)
        Me.FraCriterios.Controls.Add(Me.cbxFechaDesde)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterios.Location = New System.Drawing.Point(0, 388)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(410, 54)
        Me.FraCriterios.TabIndex = 6
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de selección"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(211, 27)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaHasta.TabIndex = 3
        Me.lblFechaHasta.Text = "Fecha hasta"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(14, 27)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 2
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(289, 23)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(108, 21)
        Me.cbxFechaHasta.TabIndex = 1
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(97, 23)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(108, 21)
        Me.cbxFechaDesde.TabIndex = 0
        '
        'frmHistoricoMoneda
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(410, 485)
        Me.Controls.Add(Me.gridHistoricoMoneda)
        Me.Controls.Add(Me.FraCriterios)
        Me.Controls.Add(Me.pnlBotones)
        Me.EntityName = "HistoricoMoneda"
        Me.Name = "frmHistoricoMoneda"
        Me.Text = "Gestión de cambio"
        Me.ViewName = "tbHistoricoMoneda"
        CType(Me.gridHistoricoMoneda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBotones.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
