Partial Public Class MntoOT
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoOT))
        Dim GridContratasCtrl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridContratasCtrl_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim GridContratasCtrl_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim GridContratasCtrl_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim GridContratasCtrl_DesignTimeLayout_Reference_3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column9.ButtonImage")
        Dim GridContratasCtrl_DesignTimeLayout_Reference_4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridGastosCtrl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridGastosCtrl_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim GridGastosCtrl_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridAccion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridAccion_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim GridCausa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridCausa_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim GridDefecto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridDefecto_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        lblnbxTotalMatCtl.Size = New System.Drawing.Size(109, 17)
        lblnbxTotalMatCtl.TabIndex = 48
        lblnbxTotalMatCtl.Text = "Total"
        lblnbxTotalMatCtl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TabPageControlContrata.Controls.Add(Me.GridContratasCtrl)
        TabPageControlContrata.Controls.Add(Me.FraTotalContratasControl)
        TabPageControlContrata.Key = "ControlContrata"
        TabPageControlContrata.Location = New System.Drawing.Point(1, 1)
        TabPageControlContrata.Name = "TabPageControlContrata"
        TabPageControlContrata.Size = New System.Drawing.Size(796, 376)
        TabPageControlContrata.TabStop = True
        TabPageControlContrata.Text = "Contratas"
        TabPageControlContrata.Visible = False
        GridContratasCtrl.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDContrata", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDProveedor", "IDContrata"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescContrata")}), "tbMaestroProveedor"),
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOperario", "IDOperario"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")}), "tbMaestroOperario"),
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCategoria", "IDCategoria"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")}), "tbMaestroCategoria"),
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDHora", "IDHora"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescHora", "DescHora")}), "tbMaestroHora")})
        GridContratasCtrl_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridContratasCtrl_DesignTimeLayout_Reference_0.Instance"), Object)
        GridContratasCtrl_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridContratasCtrl_DesignTimeLayout_Reference_1.Instance"), Object)
        GridContratasCtrl_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("GridContratasCtrl_DesignTimeLayout_Reference_2.Instance"), Object)
        GridContratasCtrl_DesignTimeLayout_Reference_3.Instance = CType(resources.GetObject("GridContratasCtrl_DesignTimeLayout_Reference_3.Instance"), Object)
        GridContratasCtrl_DesignTimeLayout_Reference_4.Instance = CType(resources.GetObject("GridContratasCtrl_DesignTimeLayout_Reference_4.Instance"), Object)
        GridContratasCtrl_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridContratasCtrl_DesignTimeLayout_Reference_0, GridContratasCtrl_DesignTimeLayout_Reference_1, GridContratasCtrl_DesignTimeLayout_Reference_2, GridContratasCtrl_DesignTimeLayout_Reference_3, GridContratasCtrl_DesignTimeLayout_Reference_4})
        GridContratasCtrl_DesignTimeLayout.LayoutString = resources.GetString("GridContratasCtrl_DesignTimeLayout.LayoutString")
        GridContratasCtrl.DesignTimeLayout = GridContratasCtrl_DesignTimeLayout
        GridContratasCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        GridContratasCtrl.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        GridContratasCtrl.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        GridContratasCtrl.EntityName = "MntoOTControlLinea"
        GridContratasCtrl.Font = New System.Drawing.Font("Verdana", 8.25!)
        GridContratasCtrl.FrozenColumns = 4
        GridContratasCtrl.ImageList = Me.ImageList1
        GridContratasCtrl.Location = New System.Drawing.Point(0, 0)
        GridContratasCtrl.Name = "GridContratasCtrl"
        GridContratasCtrl.PrimaryDataFields = "IDOT"
        GridContratasCtrl.SecondaryDataFields = "IDOT"
        GridContratasCtrl.Size = New System.Drawing.Size(796, 312)
        GridContratasCtrl.TabIndex = 64
        GridContratasCtrl.ViewName = "vFrmMntoOTContrataCtl"
        FraTotalContratasControl.Controls.Add(Me.nbxGridContratasCtlImpParadas)
        FraTotalContratasControl.Controls.Add(Me.nbxGridContratasCtlHoras)
        FraTotalContratasControl.Controls.Add(Me.nbxGridContratasCtlMOD)
        FraTotalContratasControl.Controls.Add(Me.nbxGridContratasCtlGastos)
        FraTotalContratasControl.Controls.Add(Me.nbxGridContratasCtlParadas)
        FraTotalContratasControl.Controls.Add(Me.nbxGridContratasCtlMat)
        FraTotalContratasControl.Controls.Add(Me.nbxGridContratasCtl)
        FraTotalContratasControl.Controls.Add(Me.lblTotalContrataControl)
        FraTotalContratasControl.Controls.Add(Me.lblTotalMODConControl)
        FraTotalContratasControl.Controls.Add(Me.lblTotalOpeConControl)
        FraTotalContratasControl.Controls.Add(Me.lblTotalMatConControl)
        FraTotalContratasControl.Controls.Add(Me.lblTotalParadaConControl)
        FraTotalContratasControl.Controls.Add(Me.lblTotalGastosConControl)
        FraTotalContratasControl.Controls.Add(Me.lblImpParadaConControl)
        FraTotalContratasControl.Dock = System.Windows.Forms.DockStyle.Bottom
        FraTotalContratasControl.Location = New System.Drawing.Point(0, 312)
        FraTotalContratasControl.Name = "FraTotalContratasControl"
        FraTotalContratasControl.Size = New System.Drawing.Size(796, 64)
        FraTotalContratasControl.TabIndex = 47
        FraTotalContratasControl.TabStop = False
        FraTotalContratasControl.Text = "Totales"
        nbxGridContratasCtlImpParadas.DisabledBackColor = System.Drawing.Color.White
        nbxGridContratasCtlImpParadas.Enabled = False
        nbxGridContratasCtlImpParadas.Location = New System.Drawing.Point(232, 35)
        nbxGridContratasCtlImpParadas.Name = "nbxGridContratasCtlImpParadas"
        nbxGridContratasCtlImpParadas.Size = New System.Drawing.Size(109, 21)
        nbxGridContratasCtlImpParadas.TabIndex = 44
        nbxGridContratasCtlImpParadas.TabStop = False
        nbxGridContratasCtlHoras.DisabledBackColor = System.Drawing.Color.White
        nbxGridContratasCtlHoras.Enabled = False
        nbxGridContratasCtlHoras.Location = New System.Drawing.Point(8, 35)
        nbxGridContratasCtlHoras.Name = "nbxGridContratasCtlHoras"
        nbxGridContratasCtlHoras.Size = New System.Drawing.Size(109, 21)
        nbxGridContratasCtlHoras.TabIndex = 33
        nbxGridContratasCtlHoras.TabStop = False
        nbxGridContratasCtlMOD.DisabledBackColor = System.Drawing.Color.White
        nbxGridContratasCtlMOD.Enabled = False
        nbxGridContratasCtlMOD.Location = New System.Drawing.Point(344, 35)
        nbxGridContratasCtlMOD.Name = "nbxGridContratasCtlMOD"
        nbxGridContratasCtlMOD.Size = New System.Drawing.Size(109, 21)
        nbxGridContratasCtlMOD.TabIndex = 36
        nbxGridContratasCtlMOD.TabStop = False
        nbxGridContratasCtlGastos.DisabledBackColor = System.Drawing.Color.White
        nbxGridContratasCtlGastos.Enabled = False
        nbxGridContratasCtlGastos.Location = New System.Drawing.Point(568, 35)
        nbxGridContratasCtlGastos.Name = "nbxGridContratasCtlGastos"
        nbxGridContratasCtlGastos.Size = New System.Drawing.Size(109, 21)
        nbxGridContratasCtlGastos.TabIndex = 25
        nbxGridContratasCtlGastos.TabStop = False
        nbxGridContratasCtlParadas.DisabledBackColor = System.Drawing.Color.White
        nbxGridContratasCtlParadas.Enabled = False
        nbxGridContratasCtlParadas.Location = New System.Drawing.Point(120, 35)
        nbxGridContratasCtlParadas.Name = "nbxGridContratasCtlParadas"
        nbxGridContratasCtlParadas.Size = New System.Drawing.Size(109, 21)
        nbxGridContratasCtlParadas.TabIndex = 34
        nbxGridContratasCtlParadas.TabStop = False
        nbxGridContratasCtlMat.DisabledBackColor = System.Drawing.Color.White
        nbxGridContratasCtlMat.Enabled = False
        nbxGridContratasCtlMat.Location = New System.Drawing.Point(456, 35)
        nbxGridContratasCtlMat.Name = "nbxGridContratasCtlMat"
        nbxGridContratasCtlMat.Size = New System.Drawing.Size(109, 21)
        nbxGridContratasCtlMat.TabIndex = 35
        nbxGridContratasCtlMat.TabStop = False
        nbxGridContratasCtl.DisabledBackColor = System.Drawing.Color.White
        nbxGridContratasCtl.Enabled = False
        nbxGridContratasCtl.Location = New System.Drawing.Point(680, 35)
        nbxGridContratasCtl.Name = "nbxGridContratasCtl"
        nbxGridContratasCtl.Size = New System.Drawing.Size(109, 21)
        nbxGridContratasCtl.TabIndex = 38
        nbxGridContratasCtl.TabStop = False
        lblTotalContrataControl.AutoSize = False
        lblTotalContrataControl.Location = New System.Drawing.Point(680, 16)
        lblTotalContrataControl.Name = "lblTotalContrataControl"
        lblTotalContrataControl.Size = New System.Drawing.Size(109, 17)
        lblTotalContrataControl.TabIndex = 25
        lblTotalContrataControl.Text = "Total"
        lblTotalContrataControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lblTotalMODConControl.AutoSize = False
        lblTotalMODConControl.Location = New System.Drawing.Point(344, 16)
        lblTotalMODConControl.Name = "lblTotalMODConControl"
        lblTotalMODConControl.Size = New System.Drawing.Size(109, 17)
        lblTotalMODConControl.TabIndex = 39
        lblTotalMODConControl.Text = "Mano Obra"
        lblTotalMODConControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lblTotalOpeConControl.AutoSize = False
        lblTotalOpeConControl.Location = New System.Drawing.Point(8, 16)
        lblTotalOpeConControl.Name = "lblTotalOpeConControl"
        lblTotalOpeConControl.Size = New System.Drawing.Size(109, 17)
        lblTotalOpeConControl.TabIndex = 42
        lblTotalOpeConControl.Text = "Tiempo Operario"
        lblTotalOpeConControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lblTotalMatConControl.AutoSize = False
        lblTotalMatConControl.Location = New System.Drawing.Point(456, 16)
        lblTotalMatConControl.Name = "lblTotalMatConControl"
        lblTotalMatConControl.Size = New System.Drawing.Size(109, 17)
        lblTotalMatConControl.TabIndex = 40
        lblTotalMatConControl.Text = "Materiales"
        lblTotalMatConControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lblTotalParadaConControl.AutoSize = False
        lblTotalParadaConControl.Location = New System.Drawing.Point(120, 16)
        lblTotalParadaConControl.Name = "lblTotalParadaConControl"
        lblTotalParadaConControl.Size = New System.Drawing.Size(109, 17)
        lblTotalParadaConControl.TabIndex = 41
        lblTotalParadaConControl.Text = "Tiempo Parada"
        lblTotalParadaConControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lblTotalGastosConControl.AutoSize = False
        lblTotalGastosConControl.Location = New System.Drawing.Point(568, 16)
        lblTotalGastosConControl.Name = "lblTotalGastosConControl"
        lblTotalGastosConControl.Size = New System.Drawing.Size(109, 17)
        lblTotalGastosConControl.TabIndex = 43
        lblTotalGastosConControl.Text = "Gastos"
        lblTotalGastosConControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lblImpParadaConControl.AutoSize = False
        lblImpParadaConControl.Location = New System.Drawing.Point(232, 16)
        lblImpParadaConControl.Name = "lblImpParadaConControl"
        lblImpParadaConControl.Size = New System.Drawing.Size(109, 17)
        lblImpParadaConControl.TabIndex = 45
        lblImpParadaConControl.Text = "Imp. Paradas"
        lblImpParadaConControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TabPageControlGasto.Controls.Add(Me.GridGastosCtrl)
        TabPageControlGasto.Controls.Add(Me.FrameTotalesGastosCtl)
        TabPageControlGasto.Key = "ControlGasto"
        TabPageControlGasto.Location = New System.Drawing.Point(1, 1)
        TabPageControlGasto.Name = "TabPageControlGasto"
        TabPageControlGasto.Size = New System.Drawing.Size(796, 376)
        TabPageControlGasto.TabStop = True
        TabPageControlGasto.Text = "Gastos"
        TabPageControlGasto.Visible = False
        GridGastosCtrl.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDGasto", "Gasto", "IDGasto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescGasto", "DescGasto")}), "tbMaestroGasto")})
        GridGastosCtrl_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridGastosCtrl_DesignTimeLayout_Reference_0.Instance"), Object)
        GridGastosCtrl_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridGastosCtrl_DesignTimeLayout_Reference_1.Instance"), Object)
        GridGastosCtrl_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridGastosCtrl_DesignTimeLayout_Reference_0, GridGastosCtrl_DesignTimeLayout_Reference_1})
        GridGastosCtrl_DesignTimeLayout.LayoutString = resources.GetString("GridGastosCtrl_DesignTimeLayout.LayoutString")
        GridGastosCtrl.DesignTimeLayout = GridGastosCtrl_DesignTimeLayout
        GridGastosCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        GridGastosCtrl.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        GridGastosCtrl.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        GridGastosCtrl.EntityName = "MntoOTControlLinea"
        GridGastosCtrl.Font = New System.Drawing.Font("Verdana", 8.25!)
        GridGastosCtrl.ImageList = Me.ImageList1
        GridGastosCtrl.Location = New System.Drawing.Point(0, 0)
        GridGastosCtrl.Name = "GridGastosCtrl"
        GridGastosCtrl.PrimaryDataFields = "IDOT"
        GridGastosCtrl.SecondaryDataFields = "IDOT"
        GridGastosCtrl.Size = New System.Drawing.Size(796, 312)
        GridGastosCtrl.TabIndex = 48
        GridGastosCtrl.ViewName = "vFrmMntoOTGastosCtl"
        FrameTotalesGastosCtl.Controls.Add(Me.nbxGridGastosCtl)
        FrameTotalesGastosCtl.Controls.Add(Me.lblTotalGastosControl)
        FrameTotalesGastosCtl.Dock = System.Windows.Forms.DockStyle.Bottom
        FrameTotalesGastosCtl.Location = New System.Drawing.Point(0, 312)
        FrameTotalesGastosCtl.Name = "FrameTotalesGastosCtl"
        FrameTotalesGastosCtl.Size = New System.Drawing.Size(796, 64)
        FrameTotalesGastosCtl.TabIndex = 47
        FrameTotalesGastosCtl.TabStop = False
        FrameTotalesGastosCtl.Text = "Totales"
        nbxGridGastosCtl.DisabledBackColor = System.Drawing.Color.White
        nbxGridGastosCtl.Enabled = False
        nbxGridGastosCtl.Location = New System.Drawing.Point(680, 35)
        nbxGridGastosCtl.Name = "nbxGridGastosCtl"
        nbxGridGastosCtl.Size = New System.Drawing.Size(109, 21)
        nbxGridGastosCtl.TabIndex = 45
        nbxGridGastosCtl.TabStop = False
        lblTotalGastosControl.AutoSize = False
        lblTotalGastosControl.Location = New System.Drawing.Point(680, 16)
        lblTotalGastosControl.Name = "lblTotalGastosControl"
        lblTotalGastosControl.Size = New System.Drawing.Size(109, 17)
        lblTotalGastosControl.TabIndex = 45
        lblTotalGastosControl.Text = "Total"
        lblTotalGastosControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TabPageDCAs.Controls.Add(Me.Splitter2)
        TabPageDCAs.Controls.Add(Me.Splitter1)
        TabPageDCAs.Controls.Add(Me.GridAccion)
        TabPageDCAs.Controls.Add(Me.GridCausa)
        TabPageDCAs.Controls.Add(Me.GridDefecto)
        TabPageDCAs.Key = "DCAs"
        TabPageDCAs.Location = New System.Drawing.Point(1, 21)
        TabPageDCAs.Name = "TabPageDCAs"
        TabPageDCAs.Size = New System.Drawing.Size(819, 378)
        TabPageDCAs.TabStop = True
        TabPageDCAs.Text = "DCA'S"
        Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Splitter2.Location = New System.Drawing.Point(0, 216)
        Splitter2.Name = "Splitter2"
        Splitter2.Size = New System.Drawing.Size(819, 5)
        Splitter2.TabIndex = 93
        Splitter2.TabStop = False
        Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Splitter1.Location = New System.Drawing.Point(0, 157)
        Splitter1.Name = "Splitter1"
        Splitter1.Size = New System.Drawing.Size(819, 5)
        Splitter1.TabIndex = 92
        Splitter1.TabStop = False
        GridAccion.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAccionOT", "MntoAccionOT", "IDAccionOT", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDAccionOT", "IDAccionOT"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAccionOT", "DescAccionOT")}), "tbMntoAccionOT")})
        GridAccion_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridAccion_DesignTimeLayout_Reference_0.Instance"), Object)
        GridAccion_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridAccion_DesignTimeLayout_Reference_0})
        GridAccion_DesignTimeLayout.LayoutString = resources.GetString("GridAccion_DesignTimeLayout.LayoutString")
        GridAccion.DesignTimeLayout = GridAccion_DesignTimeLayout
        GridAccion.Dock = System.Windows.Forms.DockStyle.Bottom
        GridAccion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        GridAccion.EntityName = "MntoOTAccionOT"
        GridAccion.Location = New System.Drawing.Point(0, 221)
        GridAccion.Name = "GridAccion"
        GridAccion.PrimaryDataFields = "IDOT"
        GridAccion.SecondaryDataFields = "IDOT"
        GridAccion.Size = New System.Drawing.Size(819, 157)
        GridAccion.TabIndex = 91
        GridAccion.ViewName = "vCTLCIOTAccion"
        GridCausa.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCausaOT", "MntoCausaOT", "IDCausaOT", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCausaOT", "IDCausaOT"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCausaOT", "DescCausaOT")}), "tbMntoCausaOT")})
        GridCausa_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridCausa_DesignTimeLayout_Reference_0.Instance"), Object)
        GridCausa_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridCausa_DesignTimeLayout_Reference_0})
        GridCausa_DesignTimeLayout.LayoutString = resources.GetString("GridCausa_DesignTimeLayout.LayoutString")
        GridCausa.DesignTimeLayout = GridCausa_DesignTimeLayout
        GridCausa.Dock = System.Windows.Forms.DockStyle.Fill
        GridCausa.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        GridCausa.EntityName = "MntoOTCausaOT"
        GridCausa.Location = New System.Drawing.Point(0, 157)
        GridCausa.Name = "GridCausa"
        GridCausa.PrimaryDataFields = "IDOT"
        GridCausa.SecondaryDataFields = "IDOT"
        GridCausa.Size = New System.Drawing.Size(819, 221)
        GridCausa.TabIndex = 90
        GridCausa.ViewName = "vCTLCIOTCausa"
        GridDefecto.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDefecto", "MntoDefecto", "IDDefecto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDDefecto", "IDDefecto"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescDefecto", "DescDefecto")}), "tbMntoDefecto")})
        GridDefecto_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridDefecto_DesignTimeLayout_Reference_0.Instance"), Object)
        GridDefecto_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridDefecto_DesignTimeLayout_Reference_0})
        GridDefecto_DesignTimeLayout.LayoutString = resources.GetString("GridDefecto_DesignTimeLayout.LayoutString")
        GridDefecto.DesignTimeLayout = GridDefecto_DesignTimeLayout
        GridDefecto.Dock = System.Windows.Forms.DockStyle.Top
        GridDefecto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        GridDefecto.EntityName = "MntoOTDefectoOT"
        GridDefecto.Location = New System.Drawing.Point(0, 0)
        GridDefecto.Name = "GridDefecto"
        GridDefecto.PrimaryDataFields = "IDOT"
        GridDefecto.SecondaryDataFields = "IDOT"
        GridDefecto.Size = New System.Drawing.Size(819, 157)
        GridDefecto.TabIndex = 88
        GridDefecto.ViewName = "vCTLCIOTDefecto"
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(829, 566)
        Me.EntityName = "MntoOT"
        Me.Name = "MntoOT"
        Me.NavigationFields = "NROT"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {CntNROT})
        Me.ShowInTaskbar = True
        Me.ViewName = "frmMntoOT"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicCabecera1.ResumeLayout(False)
        Me.PicCabecera1.PerformLayout()
        Me.FraEstadoOT.ResumeLayout(False)
        Me.FraEstadoOT.PerformLayout()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOT.ResumeLayout(False)
        Me.TabPageCabecera.ResumeLayout(False)
        Me.TabPageCabecera.PerformLayout()
        Me.PrevenActivo.ResumeLayout(False)
        Me.PrevenActivo.PerformLayout()
        Me.FraRealizacion.ResumeLayout(False)
        Me.FraRealizacion.PerformLayout()
        Me.FraSolicitud.ResumeLayout(False)
        Me.FraSolicitud.PerformLayout()
        Me.FraCierre.ResumeLayout(False)
        Me.FraCierre.PerformLayout()
        Me.FraInicio.ResumeLayout(False)
        Me.FraInicio.PerformLayout()
        Me.TabPageCondFacturacion.ResumeLayout(False)
        Me.FraInfoAdicional.ResumeLayout(False)
        Me.FraInfoAdicional.PerformLayout()
        Me.FraCondFacturacion.ResumeLayout(False)
        Me.FraCondFacturacion.PerformLayout()
        Me.FraEstadoFactura.ResumeLayout(False)
        Me.FraEstadoFactura.PerformLayout()
        CType(Me.cboEstadoFactura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageResumen.ResumeLayout(False)
        Me.TabPageResumen.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePrevistos.ResumeLayout(False)
        CType(Me.TabPrevistos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPrevistos.ResumeLayout(False)
        Me.TabPagePrevistoMOD.ResumeLayout(False)
        CType(Me.GridManoObra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraTotalMOD.ResumeLayout(False)
        Me.FraTotalMOD.PerformLayout()
        Me.TabPagePrevistoMaterial.ResumeLayout(False)
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraTotalMaterial.ResumeLayout(False)
        Me.FraTotalMaterial.PerformLayout()
        Me.TabPagePrevistoContrata.ResumeLayout(False)
        CType(Me.GridContratas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraTotalContratas.ResumeLayout(False)
        Me.FraTotalContratas.PerformLayout()
        Me.TabPagePrevistoGasto.ResumeLayout(False)
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraTotalGastos.ResumeLayout(False)
        Me.FraTotalGastos.PerformLayout()
        Me.TabPageControl.ResumeLayout(False)
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPageControlMOD.ResumeLayout(False)
        CType(Me.GridManoObraCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraTotalesMODControl.ResumeLayout(False)
        Me.FraTotalesMODControl.PerformLayout()
        Me.TabPageControlMateriales.ResumeLayout(False)
        CType(Me.GridMaterialesCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraTotalesContratasControl.ResumeLayout(False)
        Me.FraTotalesContratasControl.PerformLayout()
        Me.TabPageControlContrata.ResumeLayout(False)
        CType(Me.GridContratasCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraTotalContratasControl.ResumeLayout(False)
        Me.FraTotalContratasControl.PerformLayout()
        Me.TabPageControlGasto.ResumeLayout(False)
        CType(Me.GridGastosCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameTotalesGastosCtl.ResumeLayout(False)
        Me.FrameTotalesGastosCtl.PerformLayout()
        Me.TabPageDCAs.ResumeLayout(False)
        CType(Me.GridAccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCausa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDefecto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
