Partial Public Class MntoOT
    Inherits Engine.UI.SimpleMnto
#Region " Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoOT))
        Dim GridContratas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridContratas_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim GridContratas_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim GridContratas_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim GridContratas_DesignTimeLayout_Reference_3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridGastos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridGastos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim GridGastos_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridManoObraCtrl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridManoObraCtrl_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim GridManoObraCtrl_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim GridManoObraCtrl_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim GridManoObraCtrl_DesignTimeLayout_Reference_3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column9.ButtonImage")
        Dim GridManoObraCtrl_DesignTimeLayout_Reference_4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridMaterialesCtrl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        '
        'GridMateriales
        '
        Me.GridMateriales.SecondaryDataFields = "IDOT"
        Me.GridMateriales.Size = New System.Drawing.Size(796, 312)
        Me.GridMateriales.TabIndex = 22
        Me.GridMateriales.ViewName = "vFrmMntoOTMat"
        '
        'FraTotalMaterial
        '
        Me.FraTotalMaterial.Controls.Add(Me.lblTotalMat)
        Me.FraTotalMaterial.Controls.Add(Me.nbxGridMat)
        Me.FraTotalMaterial.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalMaterial.Location = New System.Drawing.Point(0, 312)
        Me.FraTotalMaterial.Name = "FraTotalMaterial"
        Me.FraTotalMaterial.Size = New System.Drawing.Size(796, 64)
        Me.FraTotalMaterial.TabIndex = 21
        Me.FraTotalMaterial.TabStop = False
        Me.FraTotalMaterial.Text = "Totales"
        '
        'lblTotalMat
        '
        Me.lblTotalMat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalMat.AutoSize = False
        Me.lblTotalMat.Location = New System.Drawing.Point(680, 16)
        Me.lblTotalMat.Name = "lblTotalMat"
        Me.lblTotalMat.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalMat.TabIndex = 19
        Me.lblTotalMat.Text = "Total"
        Me.lblTotalMat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nbxGridMat
        '
        Me.nbxGridMat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridMat.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMat.Enabled = False
        Me.nbxGridMat.Location = New System.Drawing.Point(680, 35)
        Me.nbxGridMat.Name = "nbxGridMat"
        Me.nbxGridMat.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMat.TabIndex = 19
        Me.nbxGridMat.TabStop = False
        '
        'TabPagePrevistoContrata
        '
        Me.TabPagePrevistoContrata.Controls.Add(Me.GridContratas)
        Me.TabPagePrevistoContrata.Controls.Add(Me.FraTotalContratas)
        Me.TabPagePrevistoContrata.Key = "PrevistoContrata"
        Me.TabPagePrevistoContrata.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePrevistoContrata.Name = "TabPagePrevistoContrata"
        Me.TabPagePrevistoContrata.Size = New System.Drawing.Size(796, 376)
        Me.TabPagePrevistoContrata.TabStop = True
        Me.TabPagePrevistoContrata.Text = "Contratas"
        '
        'GridContratas
        '
        Me.GridContratas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDContrata", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDProveedor", "IDContrata"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescContrata")}), "tbMaestroProveedor"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCategoria", "IDCategoria"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")}), "tbMaestroCategoria"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDHora", "IDHora"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescHora", "DescHora")}), "tbMaestroHora")})
        GridContratas_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridContratas_DesignTimeLayout_Reference_0.Instance"), Object)
        GridContratas_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridContratas_DesignTimeLayout_Reference_1.Instance"), Object)
        GridContratas_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("GridContratas_DesignTimeLayout_Reference_2.Instance"), Object)
        GridContratas_DesignTimeLayout_Reference_3.Instance = CType(resources.GetObject("GridContratas_DesignTimeLayout_Reference_3.Instance"), Object)
        GridContratas_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridContratas_DesignTimeLayout_Reference_0, GridContratas_DesignTimeLayout_Reference_1, GridContratas_DesignTimeLayout_Reference_2, GridContratas_DesignTimeLayout_Reference_3})
        GridContratas_DesignTimeLayout.LayoutString = resources.GetString("GridContratas_DesignTimeLayout.LayoutString")
        Me.GridContratas.DesignTimeLayout = GridContratas_DesignTimeLayout
        Me.GridContratas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridContratas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridContratas.EntityName = "MntoOTPrevLinea"
        Me.GridContratas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridContratas.FrozenColumns = 4
        Me.GridContratas.ImageList = Me.ImageList1
        Me.GridContratas.Location = New System.Drawing.Point(0, 0)
        Me.GridContratas.Name = "GridContratas"
        Me.GridContratas.PrimaryDataFields = "IDOT"
        Me.GridContratas.SecondaryDataFields = "IDOT"
        Me.GridContratas.Size = New System.Drawing.Size(796, 312)
        Me.GridContratas.TabIndex = 49
        Me.GridContratas.ViewName = "vFrmMntoOTContrata"
        '
        'FraTotalContratas
        '
        Me.FraTotalContratas.Controls.Add(Me.nbxGridContratasMOD)
        Me.FraTotalContratas.Controls.Add(Me.nbxGridContratas)
        Me.FraTotalContratas.Controls.Add(Me.nbxGridContratasGastos)
        Me.FraTotalContratas.Controls.Add(Me.nbxGridContratasParadas)
        Me.FraTotalContratas.Controls.Add(Me.lblTotalParadaCon)
        Me.FraTotalContratas.Controls.Add(Me.nbxGridContratasMat)
        Me.FraTotalContratas.Controls.Add(Me.nbxGridContratasImpParadas)
        Me.FraTotalContratas.Controls.Add(Me.lblTotalContrata)
        Me.FraTotalContratas.Controls.Add(Me.nbxGridContratasHoras)
        Me.FraTotalContratas.Controls.Add(Me.lblTotalGastosCON)
        Me.FraTotalContratas.Controls.Add(Me.lblTotalOpeCon)
        Me.FraTotalContratas.Controls.Add(Me.lblImpParadaCon)
        Me.FraTotalContratas.Controls.Add(Me.lblTotalMODCon)
        Me.FraTotalContratas.Controls.Add(Me.lblTotalMatCon)
        Me.FraTotalContratas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalContratas.Location = New System.Drawing.Point(0, 312)
        Me.FraTotalContratas.Name = "FraTotalContratas"
        Me.FraTotalContratas.Size = New System.Drawing.Size(796, 64)
        Me.FraTotalContratas.TabIndex = 48
        Me.FraTotalContratas.TabStop = False
        Me.FraTotalContratas.Text = "Totales"
        '
        'nbxGridContratasMOD
        '
        Me.nbxGridContratasMOD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridContratasMOD.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridContratasMOD.Enabled = False
        Me.nbxGridContratasMOD.Location = New System.Drawing.Point(344, 35)
        Me.nbxGridContratasMOD.Name = "nbxGridContratasMOD"
        Me.nbxGridContratasMOD.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridContratasMOD.TabIndex = 36
        Me.nbxGridContratasMOD.TabStop = False
        '
        'nbxGridContratas
        '
        Me.nbxGridContratas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridContratas.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridContratas.Enabled = False
        Me.nbxGridContratas.Location = New System.Drawing.Point(680, 35)
        Me.nbxGridContratas.Name = "nbxGridContratas"
        Me.nbxGridContratas.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridContratas.TabIndex = 46
        Me.nbxGridContratas.TabStop = False
        '
        'nbxGridContratasGastos
        '
        Me.nbxGridContratasGastos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridContratasGastos.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridContratasGastos.Enabled = False
        Me.nbxGridContratasGastos.Location = New System.Drawing.Point(568, 35)
        Me.nbxGridContratasGastos.Name = "nbxGridContratasGastos"
        Me.nbxGridContratasGastos.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridContratasGastos.TabIndex = 25
        Me.nbxGridContratasGastos.TabStop = False
        '
        'nbxGridContratasParadas
        '
        Me.nbxGridContratasParadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridContratasParadas.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridContratasParadas.Enabled = False
        Me.nbxGridContratasParadas.Location = New System.Drawing.Point(120, 35)
        Me.nbxGridContratasParadas.Name = "nbxGridContratasParadas"
        Me.nbxGridContratasParadas.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridContratasParadas.TabIndex = 34
        Me.nbxGridContratasParadas.TabStop = False
        '
        'lblTotalParadaCon
        '
        Me.lblTotalParadaCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalParadaCon.AutoSize = False
        Me.lblTotalParadaCon.Location = New System.Drawing.Point(120, 16)
        Me.lblTotalParadaCon.Name = "lblTotalParadaCon"
        Me.lblTotalParadaCon.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalParadaCon.TabIndex = 41
        Me.lblTotalParadaCon.Text = "Tiempo Parada"
        Me.lblTotalParadaCon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nbxGridContratasMat
        '
        Me.nbxGridContratasMat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridContratasMat.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridContratasMat.Enabled = False
        Me.nbxGridContratasMat.Location = New System.Drawing.Point(456, 35)
        Me.nbxGridContratasMat.Name = "nbxGridContratasMat"
        Me.nbxGridContratasMat.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridContratasMat.TabIndex = 35
        Me.nbxGridContratasMat.TabStop = False
        '
        'nbxGridContratasImpParadas
        '
        Me.nbxGridContratasImpParadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridContratasImpParadas.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridContratasImpParadas.Enabled = False
        Me.nbxGridContratasImpParadas.Location = New System.Drawing.Point(232, 35)
        Me.nbxGridContratasImpParadas.Name = "nbxGridContratasImpParadas"
        Me.nbxGridContratasImpParadas.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridContratasImpParadas.TabIndex = 44
        Me.nbxGridContratasImpParadas.TabStop = False
        '
        'lblTotalContrata
        '
        Me.lblTotalContrata.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalContrata.AutoSize = False
        Me.lblTotalContrata.Location = New System.Drawing.Point(680, 16)
        Me.lblTotalContrata.Name = "lblTotalContrata"
        Me.lblTotalContrata.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalContrata.TabIndex = 25
        Me.lblTotalContrata.Text = "Total"
        Me.lblTotalContrata.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nbxGridContratasHoras
        '
        Me.nbxGridContratasHoras.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridContratasHoras.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridContratasHoras.Enabled = False
        Me.nbxGridContratasHoras.Location = New System.Drawing.Point(8, 35)
        Me.nbxGridContratasHoras.Name = "nbxGridContratasHoras"
        Me.nbxGridContratasHoras.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridContratasHoras.TabIndex = 33
        Me.nbxGridContratasHoras.TabStop = False
        '
        'lblTotalGastosCON
        '
        Me.lblTotalGastosCON.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalGastosCON.AutoSize = False
        Me.lblTotalGastosCON.Location = New System.Drawing.Point(568, 16)
        Me.lblTotalGastosCON.Name = "lblTotalGastosCON"
        Me.lblTotalGastosCON.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalGastosCON.TabIndex = 43
        Me.lblTotalGastosCON.Text = "Gastos"
        Me.lblTotalGastosCON.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalOpeCon
        '
        Me.lblTotalOpeCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalOpeCon.AutoSize = False
        Me.lblTotalOpeCon.Location = New System.Drawing.Point(8, 16)
        Me.lblTotalOpeCon.Name = "lblTotalOpeCon"
        Me.lblTotalOpeCon.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalOpeCon.TabIndex = 42
        Me.lblTotalOpeCon.Text = "Tiempo Operario"
        Me.lblTotalOpeCon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblImpParadaCon
        '
        Me.lblImpParadaCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblImpParadaCon.AutoSize = False
        Me.lblImpParadaCon.Location = New System.Drawing.Point(232, 16)
        Me.lblImpParadaCon.Name = "lblImpParadaCon"
        Me.lblImpParadaCon.Size = New System.Drawing.Size(109, 17)
        Me.lblImpParadaCon.TabIndex = 45
        Me.lblImpParadaCon.Text = "Imp. Paradas"
        Me.lblImpParadaCon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalMODCon
        '
        Me.lblTotalMODCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalMODCon.AutoSize = False
        Me.lblTotalMODCon.Location = New System.Drawing.Point(344, 16)
        Me.lblTotalMODCon.Name = "lblTotalMODCon"
        Me.lblTotalMODCon.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalMODCon.TabIndex = 39
        Me.lblTotalMODCon.Text = "Mano Obra"
        Me.lblTotalMODCon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalMatCon
        '
        Me.lblTotalMatCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalMatCon.AutoSize = False
        Me.lblTotalMatCon.Location = New System.Drawing.Point(456, 16)
        Me.lblTotalMatCon.Name = "lblTotalMatCon"
        Me.lblTotalMatCon.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalMatCon.TabIndex = 40
        Me.lblTotalMatCon.Text = "Materiales"
        Me.lblTotalMatCon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPagePrevistoGasto
        '
        Me.TabPagePrevistoGasto.Controls.Add(Me.GridGastos)
        Me.TabPagePrevistoGasto.Controls.Add(Me.FraTotalGastos)
        Me.TabPagePrevistoGasto.Key = "PrevistoGasto"
        Me.TabPagePrevistoGasto.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePrevistoGasto.Name = "TabPagePrevistoGasto"
        Me.TabPagePrevistoGasto.Size = New System.Drawing.Size(796, 376)
        Me.TabPagePrevistoGasto.TabStop = True
        Me.TabPagePrevistoGasto.Text = "Gastos"
        '
        'GridGastos
        '
        Me.GridGastos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDGasto", "Gasto", "IDGasto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescGasto", "DescGasto")}), "tbMaestroGasto")})
        GridGastos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridGastos_DesignTimeLayout_Reference_0.Instance"), Object)
        GridGastos_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridGastos_DesignTimeLayout_Reference_1.Instance"), Object)
        GridGastos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridGastos_DesignTimeLayout_Reference_0, GridGastos_DesignTimeLayout_Reference_1})
        GridGastos_DesignTimeLayout.LayoutString = resources.GetString("GridGastos_DesignTimeLayout.LayoutString")
        Me.GridGastos.DesignTimeLayout = GridGastos_DesignTimeLayout
        Me.GridGastos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGastos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridGastos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridGastos.EntityName = "MntoOTPrevLinea"
        Me.GridGastos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridGastos.FrozenColumns = 4
        Me.GridGastos.ImageList = Me.ImageList1
        Me.GridGastos.Location = New System.Drawing.Point(0, 0)
        Me.GridGastos.Name = "GridGastos"
        Me.GridGastos.PrimaryDataFields = "IDOT"
        Me.GridGastos.SecondaryDataFields = "IDOT"
        Me.GridGastos.Size = New System.Drawing.Size(796, 312)
        Me.GridGastos.TabIndex = 31
        Me.GridGastos.ViewName = "vFRmMntoOTGastos"
        '
        'FraTotalGastos
        '
        Me.FraTotalGastos.Controls.Add(Me.lblTotalGastos)
        Me.FraTotalGastos.Controls.Add(Me.nbxGridGastos)
        Me.FraTotalGastos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalGastos.Location = New System.Drawing.Point(0, 312)
        Me.FraTotalGastos.Name = "FraTotalGastos"
        Me.FraTotalGastos.Size = New System.Drawing.Size(796, 64)
        Me.FraTotalGastos.TabIndex = 30
        Me.FraTotalGastos.TabStop = False
        Me.FraTotalGastos.Text = "Totales"
        '
        'lblTotalGastos
        '
        Me.lblTotalGastos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalGastos.AutoSize = False
        Me.lblTotalGastos.Location = New System.Drawing.Point(680, 16)
        Me.lblTotalGastos.Name = "lblTotalGastos"
        Me.lblTotalGastos.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalGastos.TabIndex = 28
        Me.lblTotalGastos.Text = "Total"
        Me.lblTotalGastos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nbxGridGastos
        '
        Me.nbxGridGastos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridGastos.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridGastos.Enabled = False
        Me.nbxGridGastos.Location = New System.Drawing.Point(680, 35)
        Me.nbxGridGastos.Name = "nbxGridGastos"
        Me.nbxGridGastos.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridGastos.TabIndex = 28
        Me.nbxGridGastos.TabStop = False
        '
        'TabPageControl
        '
        Me.TabPageControl.Controls.Add(Me.TabControl)
        Me.TabPageControl.Key = "Control"
        Me.TabPageControl.Location = New System.Drawing.Point(1, 21)
        Me.TabPageControl.Name = "TabPageControl"
        Me.TabPageControl.Size = New System.Drawing.Size(819, 378)
        Me.TabPageControl.TabStop = True
        Me.TabPageControl.Text = "Control"
        '
        'TabControl
        '
        Me.TabControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(819, 378)
        Me.TabControl.TabIndex = 1
        Me.TabControl.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageControlMOD, Me.TabPageControlMateriales, Me.TabPageControlContrata, Me.TabPageControlGasto})
        Me.TabControl.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
        Me.TabControl.UseThemes = True
        '
        'TabPageControlMOD
        '
        Me.TabPageControlMOD.Controls.Add(Me.GridManoObraCtrl)
        Me.TabPageControlMOD.Controls.Add(Me.FraTotalesMODControl)
        Me.TabPageControlMOD.Key = "ControlMOD"
        Me.TabPageControlMOD.Location = New System.Drawing.Point(1, 1)
        Me.TabPageControlMOD.Name = "TabPageControlMOD"
        Me.TabPageControlMOD.Size = New System.Drawing.Size(796, 376)
        Me.TabPageControlMOD.TabStop = True
        Me.TabPageControlMOD.Text = "M.O.D."
        '
        'GridManoObraCtrl
        '
        Me.GridManoObraCtrl.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOperario", "IDOperario"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCategoria", "IDCategoria"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOficio", "IDOficio")}), "tbMaestroOperario"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCategoria", "IDCategoria"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")}), "tbMaestroCategoria"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOficio", "Oficio", "IDOficio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOficio", "IDOficio"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOficio", "DescOficio")}), "tbMaestroOficio"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDHora", "IDHora"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescHora", "DescHora")}), "tbMaestroHora")})
        GridManoObraCtrl_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridManoObraCtrl_DesignTimeLayout_Reference_0.Instance"), Object)
        GridManoObraCtrl_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridManoObraCtrl_DesignTimeLayout_Reference_1.Instance"), Object)
        GridManoObraCtrl_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("GridManoObraCtrl_DesignTimeLayout_Reference_2.Instance"), Object)
        GridManoObraCtrl_DesignTimeLayout_Reference_3.Instance = CType(resources.GetObject("GridManoObraCtrl_DesignTimeLayout_Reference_3.Instance"), Object)
        GridManoObraCtrl_DesignTimeLayout_Reference_4.Instance = CType(resources.GetObject("GridManoObraCtrl_DesignTimeLayout_Reference_4.Instance"), Object)
        GridManoObraCtrl_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridManoObraCtrl_DesignTimeLayout_Reference_0, GridManoObraCtrl_DesignTimeLayout_Reference_1, GridManoObraCtrl_DesignTimeLayout_Reference_2, GridManoObraCtrl_DesignTimeLayout_Reference_3, GridManoObraCtrl_DesignTimeLayout_Reference_4})
        GridManoObraCtrl_DesignTimeLayout.LayoutString = resources.GetString("GridManoObraCtrl_DesignTimeLayout.LayoutString")
        Me.GridManoObraCtrl.DesignTimeLayout = GridManoObraCtrl_DesignTimeLayout
        Me.GridManoObraCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridManoObraCtrl.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridManoObraCtrl.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridManoObraCtrl.EntityName = "MntoOTControlLinea"
        Me.GridManoObraCtrl.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridManoObraCtrl.FrozenColumns = 4
        Me.GridManoObraCtrl.ImageList = Me.ImageList1
        Me.GridManoObraCtrl.Location = New System.Drawing.Point(0, 0)
        Me.GridManoObraCtrl.Name = "GridManoObraCtrl"
        Me.GridManoObraCtrl.PrimaryDataFields = "IDOT"
        Me.GridManoObraCtrl.SecondaryDataFields = "IDOT"
        Me.GridManoObraCtrl.Size = New System.Drawing.Size(796, 312)
        Me.GridManoObraCtrl.TabIndex = 62
        Me.GridManoObraCtrl.ViewName = "vFrmMntoOTModCtl"
        '
        'FraTotalesMODControl
        '
        Me.FraTotalesMODControl.Controls.Add(Me.nbxGridMODCtlImp)
        Me.FraTotalesMODControl.Controls.Add(Me.nbxGridMODCtlImpParada)
        Me.FraTotalesMODControl.Controls.Add(Me.nbxGridMODCtlHoras)
        Me.FraTotalesMODControl.Controls.Add(Me.nbxGridMODCtlParada)
        Me.FraTotalesMODControl.Controls.Add(Me.nbxGridMODCtl)
        Me.FraTotalesMODControl.Controls.Add(Me.lblTotalMODImpControl)
        Me.FraTotalesMODControl.Controls.Add(Me.lblTotalImpParadaControl)
        Me.FraTotalesMODControl.Controls.Add(Me.lblTotalOperarioControl)
        Me.FraTotalesMODControl.Controls.Add(Me.lblTotalParadaControl)
        Me.FraTotalesMODControl.Controls.Add(Me.lblTotalMODControl)
        Me.FraTotalesMODControl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalesMODControl.Location = New System.Drawing.Point(0, 312)
        Me.FraTotalesMODControl.Name = "FraTotalesMODControl"
        Me.FraTotalesMODControl.Size = New System.Drawing.Size(796, 64)
        Me.FraTotalesMODControl.TabIndex = 50
        Me.FraTotalesMODControl.TabStop = False
        Me.FraTotalesMODControl.Text = "Totales"
        '
        'nbxGridMODCtlImp
        '
        Me.nbxGridMODCtlImp.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMODCtlImp.Enabled = False
        Me.nbxGridMODCtlImp.Location = New System.Drawing.Point(568, 35)
        Me.nbxGridMODCtlImp.Name = "nbxGridMODCtlImp"
        Me.nbxGridMODCtlImp.ReadOnly = True
        Me.nbxGridMODCtlImp.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMODCtlImp.TabIndex = 47
        Me.nbxGridMODCtlImp.TabStop = False
        '
        'nbxGridMODCtlImpParada
        '
        Me.nbxGridMODCtlImpParada.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMODCtlImpParada.Enabled = False
        Me.nbxGridMODCtlImpParada.Location = New System.Drawing.Point(456, 35)
        Me.nbxGridMODCtlImpParada.Name = "nbxGridMODCtlImpParada"
        Me.nbxGridMODCtlImpParada.ReadOnly = True
        Me.nbxGridMODCtlImpParada.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMODCtlImpParada.TabIndex = 45
        Me.nbxGridMODCtlImpParada.TabStop = False
        '
        'nbxGridMODCtlHoras
        '
        Me.nbxGridMODCtlHoras.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMODCtlHoras.Enabled = False
        Me.nbxGridMODCtlHoras.Location = New System.Drawing.Point(232, 35)
        Me.nbxGridMODCtlHoras.Name = "nbxGridMODCtlHoras"
        Me.nbxGridMODCtlHoras.ReadOnly = True
        Me.nbxGridMODCtlHoras.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMODCtlHoras.TabIndex = 42
        Me.nbxGridMODCtlHoras.TabStop = False
        '
        'nbxGridMODCtlParada
        '
        Me.nbxGridMODCtlParada.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMODCtlParada.Enabled = False
        Me.nbxGridMODCtlParada.Location = New System.Drawing.Point(344, 35)
        Me.nbxGridMODCtlParada.Name = "nbxGridMODCtlParada"
        Me.nbxGridMODCtlParada.ReadOnly = True
        Me.nbxGridMODCtlParada.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMODCtlParada.TabIndex = 41
        Me.nbxGridMODCtlParada.TabStop = False
        '
        'nbxGridMODCtl
        '
        Me.nbxGridMODCtl.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMODCtl.Enabled = False
        Me.nbxGridMODCtl.Location = New System.Drawing.Point(680, 35)
        Me.nbxGridMODCtl.Name = "nbxGridMODCtl"
        Me.nbxGridMODCtl.ReadOnly = True
        Me.nbxGridMODCtl.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMODCtl.TabIndex = 40
        Me.nbxGridMODCtl.TabStop = False
        '
        'lblTotalMODImpControl
        '
        Me.lblTotalMODImpControl.AutoSize = False
        Me.lblTotalMODImpControl.Location = New System.Drawing.Point(568, 16)
        Me.lblTotalMODImpControl.Name = "lblTotalMODImpControl"
        Me.lblTotalMODImpControl.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalMODImpControl.TabIndex = 48
        Me.lblTotalMODImpControl.Text = "Mano Obra"
        Me.lblTotalMODImpControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalImpParadaControl
        '
        Me.lblTotalImpParadaControl.AutoSize = False
        Me.lblTotalImpParadaControl.Location = New System.Drawing.Point(456, 16)
        Me.lblTotalImpParadaControl.Name = "lblTotalImpParadaControl"
        Me.lblTotalImpParadaControl.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalImpParadaControl.TabIndex = 46
        Me.lblTotalImpParadaControl.Text = "Importe Parada"
        Me.lblTotalImpParadaControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalOperarioControl
        '
        Me.lblTotalOperarioControl.AutoSize = False
        Me.lblTotalOperarioControl.Location = New System.Drawing.Point(232, 16)
        Me.lblTotalOperarioControl.Name = "lblTotalOperarioControl"
        Me.lblTotalOperarioControl.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalOperarioControl.TabIndex = 39
        Me.lblTotalOperarioControl.Text = "Tiempo Operario"
        Me.lblTotalOperarioControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalParadaControl
        '
        Me.lblTotalParadaControl.AutoSize = False
        Me.lblTotalParadaControl.Location = New System.Drawing.Point(344, 16)
        Me.lblTotalParadaControl.Name = "lblTotalParadaControl"
        Me.lblTotalParadaControl.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalParadaControl.TabIndex = 43
        Me.lblTotalParadaControl.Text = "Tiempo Parada"
        Me.lblTotalParadaControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalMODControl
        '
        Me.lblTotalMODControl.AutoSize = False
        Me.lblTotalMODControl.Location = New System.Drawing.Point(680, 16)
        Me.lblTotalMODControl.Name = "lblTotalMODControl"
        Me.lblTotalMODControl.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalMODControl.TabIndex = 44
        Me.lblTotalMODControl.Text = "Total"
        Me.lblTotalMODControl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPageControlMateriales
        '
        Me.TabPageControlMateriales.Controls.Add(Me.GridMaterialesCtrl)
        Me.TabPageControlMateriales.Controls.Add(Me.FraTotalesContratasControl)
        Me.TabPageControlMateriales.Key = "ControlMateriales"
        Me.TabPageControlMateriales.Location = New System.Drawing.Point(1, 1)
        Me.TabPageControlMateriales.Name = "TabPageControlMateriales"
        Me.TabPageControlMateriales.Size = New System.Drawing.Size(796, 376)
        Me.TabPageControlMateriales.TabStop = True
        Me.TabPageControlMateriales.Text = "Materiales"
        Me.TabPageControlMateriales.Visible = False
        '
        'GridMaterialesCtrl
        '
        Me.GridMaterialesCtrl.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("GestionStockPorLotes", "GestionStockPorLotes"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdInterna", "IdUDMedida"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PrecioEstandarA", "PrecioMatA"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PrecioEstandarB", "PrecioMatB"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("NSerieObligatorio", "NSerieObligatorio")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDAlmacen", "IDAlmacen"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAlmacen", "DescAlmacen")}), "tbMaestroAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdUDMedida", "UdMedida", "IdUDMedida", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdMedida", "IdUDMedida")}), "tbMaestroUdMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Lote", "ArticuloAlmacenLote", "Lote", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Ubicacion", "Ubicacion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Ubicacion", "AlmacenUbicacion", "IDUbicacion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario")})
        GridMaterialesCtrl_DesignTimeLayout.LayoutString = resources.GetString("GridMaterialesCtrl_DesignTimeLayout.LayoutString")
        Me.GridMaterialesCtrl.DesignTimeLayout = GridMaterialesCtrl_DesignTimeLayout
        Me.GridMaterialesCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMaterialesCtrl.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMaterialesCtrl.EntityName = "MntoOTControlLinea"
        Me.GridMaterialesCtrl.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMaterialesCtrl.FrozenColumns = 4
        Me.GridMaterialesCtrl.ImageList = Me.ImageList1
        Me.GridMaterialesCtrl.Location = New System.Drawing.Point(0, 0)
        Me.GridMaterialesCtrl.Name = "GridMaterialesCtrl"
        Me.GridMaterialesCtrl.PrimaryDataFields = "IDOT"
        Me.GridMaterialesCtrl.SecondaryDataFields = "IDOT"
        Me.GridMaterialesCtrl.Size = New System.Drawing.Size(796, 312)
        Me.GridMaterialesCtrl.TabIndex = 51
        Me.GridMaterialesCtrl.ViewName = "vFrmMntoOTMatCtl"
        '
        'FraTotalesContratasControl
        '
        Me.FraTotalesContratasControl.Controls.Add(Me.nbxGridMatCtl)
        Me.FraTotalesContratasControl.Controls.Add(Me.lblnbxTotalMatCtl)
        Me.FraTotalesContratasControl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalesContratasControl.Location = New System.Drawing.Point(0, 312)
        Me.FraTotalesContratasControl.Name = "FraTotalesContratasControl"
        Me.FraTotalesContratasControl.Size = New System.Drawing.Size(796, 64)
        Me.FraTotalesContratasControl.TabIndex = 50
        Me.FraTotalesContratasControl.TabStop = False
        Me.FraTotalesContratasControl.Text = "Totales"
        '
        'nbxGridMatCtl
        '
        Me.nbxGridMatCtl.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMatCtl.Enabled = False
        Me.nbxGridMatCtl.Location = New System.Drawing.Point(680, 35)
        Me.nbxGridMatCtl.Name = "nbxGridMatCtl"
        Me.nbxGridMatCtl.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMatCtl.TabIndex = 48
        Me.nbxGridMatCtl.TabStop = False
        '
        'lblnbxTotalMatCtl
        '
        Me.lblnbxTotalMatCtl.AutoSize = False
        Me.lblnbxTotalMatCtl.Location = New System.Drawing.Point(680, 16)
        Me.lblnbxTotalMatCtl.Name = "lblnbxTotalMatCtl"

    End Sub


#End Region


End Class
