<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CITratamientoOferta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Public WithEvents lblfwiNumOferta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiConcepto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiUsuario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiTipoOferta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiFechaOfMayorQue As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiFechaValidez As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiFechaOfMenorQue As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advNumOferta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advConcepto As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advTipoOferta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cboActualizarCliente As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cbxFechaOfMayorQue As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaValidez As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxFechaOfMenorQue As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cboLanzarCompra As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboLanzarVenta As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents txtRevOferta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents CmbUsuario As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim FilterPanel_Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutData_ImageList_ImageStream As New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cboEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboActualizarCliente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboLanzarCompra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboLanzarVenta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CITratamientoOferta))
        Me.advNumOferta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiNumOferta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advConcepto = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiConcepto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiUsuario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advTipoOferta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipoOferta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaOfMayorQue = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaOfMayorQue = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaValidez = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaValidez = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaOfMenorQue = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaOfMenorQue = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRevOferta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cboActualizarCliente = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboLanzarCompra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboLanzarVenta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbUsuario = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboActualizarCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLanzarCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLanzarVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbUsuario)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblfwiNumOferta)
        Me.FilterPanel.Controls.Add(Me.lblfwiConcepto)
        Me.FilterPanel.Controls.Add(Me.lblfwiUsuario)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipoOferta)
        Me.FilterPanel.Controls.Add(Me.lblfwiCentroGestion)
        Me.FilterPanel.Controls.Add(Me.lblfwiEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaOfMayorQue)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaValidez)
        Me.FilterPanel.Controls.Add(Me.lblfwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaOfMenorQue)
        Me.FilterPanel.Controls.Add(Me.advNumOferta)
        Me.FilterPanel.Controls.Add(Me.advConcepto)
        Me.FilterPanel.Controls.Add(Me.advCliente)
        Me.FilterPanel.Controls.Add(Me.advTipoOferta)
        Me.FilterPanel.Controls.Add(Me.advCentroGestion)
        Me.FilterPanel.Controls.Add(Me.advEmpresa)
        Me.FilterPanel.Controls.Add(Me.cbxFechaOfMayorQue)
        Me.FilterPanel.Controls.Add(Me.cbxFechaValidez)
        Me.FilterPanel.Controls.Add(Me.cboEstado)
        Me.FilterPanel.Controls.Add(Me.cbxFechaOfMenorQue)
        Me.FilterPanel.Controls.Add(Me.txtRevOferta)
        Me.FilterPanel.Controls.Add(Me.cboActualizarCliente)
        Me.FilterPanel.Controls.Add(Me.cboLanzarCompra)
        Me.FilterPanel.Controls.Add(Me.cboLanzarVenta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 308)
        Me.FilterPanel.Size = New System.Drawing.Size(703, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(703, 308)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}))})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayoutData_ImageList_ImageStream.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        FilterPanel_Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData_ImageList_ImageStream})
        FilterPanel_Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = FilterPanel_Grid_DesignTimeLayout
        Me.Grid.EntityName = "OfertaComercialDetalle"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDLineaOfertaDetalle"
        Me.Grid.Size = New System.Drawing.Size(703, 308)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmOfertaComercialTratamiento"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(703, 428)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(703, 428)
        '
        'advNumOferta
        '
        Me.advNumOferta.DisabledBackColor = System.Drawing.Color.White
        Me.advNumOferta.EntityName = "OfertaComercialCabecera"
        Me.advNumOferta.Location = New System.Drawing.Point(72, 16)
        Me.advNumOferta.Name = "advNumOferta"
        Me.advNumOferta.PrimaryDataFields = "NumOferta"
        Me.advNumOferta.SecondaryDataFields = "NumOferta"
        Me.advNumOferta.Size = New System.Drawing.Size(67, 23)
        Me.advNumOferta.TabIndex = 0
        Me.advNumOferta.ViewName = "tbOfertaComercialCabecera"
        '
        'lblfwiNumOferta
        '
        Me.lblfwiNumOferta.Location = New System.Drawing.Point(7, 16)
        Me.lblfwiNumOferta.Name = "lblfwiNumOferta"
        Me.lblfwiNumOferta.Size = New System.Drawing.Size(61, 13)
        Me.lblfwiNumOferta.TabIndex = 0
        Me.lblfwiNumOferta.Tag = "IdRec=6930;"
        Me.lblfwiNumOferta.Text = "Nº Oferta"
        '
        'advConcepto
        '
        Me.advConcepto.DisabledBackColor = System.Drawing.Color.White
        Me.advConcepto.EntityName = "OfertaComercialConcepto"
        Me.advConcepto.Location = New System.Drawing.Point(72, 66)
        Me.advConcepto.Name = "advConcepto"
        Me.advConcepto.PrimaryDataFields = "IDConceptoOferta"
        Me.advConcepto.SecondaryDataFields = "IDConceptoOferta"
        Me.advConcepto.Size = New System.Drawing.Size(106, 23)
        Me.advConcepto.TabIndex = 9
        '
        'lblfwiConcepto
        '
        Me.lblfwiConcepto.Location = New System.Drawing.Point(7, 66)
        Me.lblfwiConcepto.Name = "lblfwiConcepto"
        Me.lblfwiConcepto.Size = New System.Drawing.Size(61, 13)
        Me.lblfwiConcepto.TabIndex = 2
        Me.lblfwiConcepto.Tag = "IdRec=4937;"
        Me.lblfwiConcepto.Text = "Concepto"
        '
        'lblfwiUsuario
        '
        Me.lblfwiUsuario.Location = New System.Drawing.Point(7, 91)
        Me.lblfwiUsuario.Name = "lblfwiUsuario"
        Me.lblfwiUsuario.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiUsuario.TabIndex = 10
        Me.lblfwiUsuario.Tag = "IdRec=4362;"
        Me.lblfwiUsuario.Text = "Usuario"
        '
        'advCliente
        '
        Me.advCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advCliente.EntityName = "Cliente"
        Me.advCliente.Location = New System.Drawing.Point(72, 41)
        Me.advCliente.Name = "advCliente"
        Me.advCliente.PrimaryDataFields = "IDCliente"
        Me.advCliente.SecondaryDataFields = "IDCliente"
        Me.advCliente.Size = New System.Drawing.Size(106, 23)
        Me.advCliente.TabIndex = 5
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(7, 41)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiCliente.TabIndex = 14
        Me.lblfwiCliente.Tag = "IdRec=4365;"
        Me.lblfwiCliente.Text = "Cliente"
        '
        'advTipoOferta
        '
        Me.advTipoOferta.DisabledBackColor = System.Drawing.Color.White
        Me.advTipoOferta.EntityName = "OfertaComercialTipo"
        Me.advTipoOferta.Location = New System.Drawing.Point(264, 16)
        Me.advTipoOferta.Name = "advTipoOferta"
        Me.advTipoOferta.PrimaryDataFields = "IDTipoOfertaComercial"
        Me.advTipoOferta.SecondaryDataFields = "IDTipoOfertaComercial"
        Me.advTipoOferta.Size = New System.Drawing.Size(96, 23)
        Me.advTipoOferta.TabIndex = 2
        '
        'lblfwiTipoOferta
        '
        Me.lblfwiTipoOferta.Location = New System.Drawing.Point(188, 16)
        Me.lblfwiTipoOferta.Name = "lblfwiTipoOferta"
        Me.lblfwiTipoOferta.Size = New System.Drawing.Size(71, 13)
        Me.lblfwiTipoOferta.TabIndex = 16
        Me.lblfwiTipoOferta.Tag = "IdRec=9680;"
        Me.lblfwiTipoOferta.Text = "Tipo Oferta"
        '
        'advCentroGestion
        '
        Me.advCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestion.EntityName = "UsuarioCentroGestion"
        Me.advCentroGestion.Location = New System.Drawing.Point(392, 91)
        Me.advCentroGestion.Name = "advCentroGestion"
        Me.advCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.Size = New System.Drawing.Size(136, 23)
        Me.advCentroGestion.TabIndex = 14
        '
        'lblfwiCentroGestion
        '
        Me.lblfwiCentroGestion.Location = New System.Drawing.Point(296, 96)
        Me.lblfwiCentroGestion.Name = "lblfwiCentroGestion"
        Me.lblfwiCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblfwiCentroGestion.TabIndex = 18
        Me.lblfwiCentroGestion.Tag = "IdRec=4409;"
        Me.lblfwiCentroGestion.Text = "Centro Gestión"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "Empresa"
        Me.advEmpresa.Location = New System.Drawing.Point(264, 41)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(96, 23)
        Me.advEmpresa.TabIndex = 6
        '
        'lblfwiEmpresa
        '
        Me.lblfwiEmpresa.Location = New System.Drawing.Point(188, 41)
        Me.lblfwiEmpresa.Name = "lblfwiEmpresa"
        Me.lblfwiEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblfwiEmpresa.TabIndex = 20
        Me.lblfwiEmpresa.Tag = "IdRec=55249;"
        Me.lblfwiEmpresa.Text = "Empresa"
        '
        'cbxFechaOfMayorQue
        '
        Me.cbxFechaOfMayorQue.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaOfMayorQue.Location = New System.Drawing.Point(448, 41)
        Me.cbxFechaOfMayorQue.Name = "cbxFechaOfMayorQue"
        Me.cbxFechaOfMayorQue.Size = New System.Drawing.Size(80, 21)
        Me.cbxFechaOfMayorQue.TabIndex = 7
        '
        'lblfwiFechaOfMayorQue
        '
        Me.lblfwiFechaOfMayorQue.Location = New System.Drawing.Point(368, 40)
        Me.lblfwiFechaOfMayorQue.Name = "lblfwiFechaOfMayorQue"
        Me.lblfwiFechaOfMayorQue.Size = New System.Drawing.Size(79, 13)
        Me.lblfwiFechaOfMayorQue.TabIndex = 22
        Me.lblfwiFechaOfMayorQue.Tag = "IdRec=9690;"
        Me.lblfwiFechaOfMayorQue.Text = "Fecha Of.>="
        '
        'cbxFechaValidez
        '
        Me.cbxFechaValidez.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaValidez.Location = New System.Drawing.Point(623, 16)
        Me.cbxFechaValidez.Name = "cbxFechaValidez"
        Me.cbxFechaValidez.Size = New System.Drawing.Size(72, 21)
        Me.cbxFechaValidez.TabIndex = 4
        '
        'lblfwiFechaValidez
        '
        Me.lblfwiFechaValidez.Location = New System.Drawing.Point(537, 16)
        Me.lblfwiFechaValidez.Name = "lblfwiFechaValidez"
        Me.lblfwiFechaValidez.Size = New System.Drawing.Size(70, 13)
        Me.lblfwiFechaValidez.TabIndex = 23
        Me.lblfwiFechaValidez.Tag = "IdRec=9702;"
        Me.lblfwiFechaValidez.Text = "Validez >="
        '
        'cboEstado
        '
        cboEstado_DesignTimeLayout.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = cboEstado_DesignTimeLayout
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.EntityName = "OfertaComercialEstado"
        Me.cboEstado.Location = New System.Drawing.Point(448, 16)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.PrimaryDataFields = "IDOfertaEstado"
        Me.cboEstado.SecondaryDataFields = "IDEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(80, 21)
        Me.cboEstado.TabIndex = 3
        '
        'lblfwiEstado
        '
        Me.lblfwiEstado.Location = New System.Drawing.Point(368, 16)
        Me.lblfwiEstado.Name = "lblfwiEstado"
        Me.lblfwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblfwiEstado.TabIndex = 24
        Me.lblfwiEstado.Tag = "IdRec=4405;"
        Me.lblfwiEstado.Text = "Estado"
        '
        'cbxFechaOfMenorQue
        '
        Me.cbxFechaOfMenorQue.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaOfMenorQue.Location = New System.Drawing.Point(623, 41)
        Me.cbxFechaOfMenorQue.Name = "cbxFechaOfMenorQue"
        Me.cbxFechaOfMenorQue.Size = New System.Drawing.Size(72, 21)
        Me.cbxFechaOfMenorQue.TabIndex = 8
        '
        'lblfwiFechaOfMenorQue
        '
        Me.lblfwiFechaOfMenorQue.Location = New System.Drawing.Point(537, 41)
        Me.lblfwiFechaOfMenorQue.Name = "lblfwiFechaOfMenorQue"
        Me.lblfwiFechaOfMenorQue.Size = New System.Drawing.Size(79, 13)
        Me.lblfwiFechaOfMenorQue.TabIndex = 25
        Me.lblfwiFechaOfMenorQue.Tag = "IdRec=9691;"
        Me.lblfwiFechaOfMenorQue.Text = "Fecha Of.<="
        '
        'txtRevOferta
        '
        Me.txtRevOferta.DisabledBackColor = System.Drawing.Color.White
        Me.txtRevOferta.Location = New System.Drawing.Point(144, 16)
        Me.txtRevOferta.Name = "txtRevOferta"
        Me.txtRevOferta.Size = New System.Drawing.Size(32, 21)
        Me.txtRevOferta.TabIndex = 1
        '
        'cboActualizarCliente
        '
        cboActualizarCliente_DesignTimeLayout.LayoutString = resources.GetString("cboActualizarCliente_DesignTimeLayout.LayoutString")
        Me.cboActualizarCliente.DesignTimeLayout = cboActualizarCliente_DesignTimeLayout
        Me.cboActualizarCliente.DisabledBackColor = System.Drawing.Color.White
        Me.cboActualizarCliente.Location = New System.Drawing.Point(296, 66)
        Me.cboActualizarCliente.Name = "cboActualizarCliente"
        Me.cboActualizarCliente.SelectedIndex = -1
        Me.cboActualizarCliente.SelectedItem = Nothing
        Me.cboActualizarCliente.Size = New System.Drawing.Size(64, 21)
        Me.cboActualizarCliente.TabIndex = 10
        '
        'cboLanzarCompra
        '
        cboLanzarCompra_DesignTimeLayout.LayoutString = resources.GetString("cboLanzarCompra_DesignTimeLayout.LayoutString")
        Me.cboLanzarCompra.DesignTimeLayout = cboLanzarCompra_DesignTimeLayout
        Me.cboLanzarCompra.DisabledBackColor = System.Drawing.Color.White
        Me.cboLanzarCompra.Location = New System.Drawing.Point(464, 66)
        Me.cboLanzarCompra.Name = "cboLanzarCompra"
        Me.cboLanzarCompra.SelectedIndex = -1
        Me.cboLanzarCompra.SelectedItem = Nothing
        Me.cboLanzarCompra.Size = New System.Drawing.Size(64, 21)
        Me.cboLanzarCompra.TabIndex = 11
        '
        'cboLanzarVenta
        '
        cboLanzarVenta_DesignTimeLayout.LayoutString = resources.GetString("cboLanzarVenta_DesignTimeLayout.LayoutString")
        Me.cboLanzarVenta.DesignTimeLayout = cboLanzarVenta_DesignTimeLayout
        Me.cboLanzarVenta.DisabledBackColor = System.Drawing.Color.White
        Me.cboLanzarVenta.Location = New System.Drawing.Point(623, 66)
        Me.cboLanzarVenta.Name = "cboLanzarVenta"
        Me.cboLanzarVenta.SelectedIndex = -1
        Me.cboLanzarVenta.SelectedItem = Nothing
        Me.cboLanzarVenta.Size = New System.Drawing.Size(72, 21)
        Me.cboLanzarVenta.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(184, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Actualizar Cliente"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(368, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Lanzar Compra"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(536, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Lanzar Venta"
        '
        'CmbUsuario
        '
        CmbUsuario_DesignTimeLayout.LayoutString = resources.GetString("CmbUsuario_DesignTimeLayout.LayoutString")
        Me.CmbUsuario.DesignTimeLayout = CmbUsuario_DesignTimeLayout
        Me.CmbUsuario.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUsuario.DisplayMember = "CUsuario"
        Me.CmbUsuario.Location = New System.Drawing.Point(72, 92)
        Me.CmbUsuario.Name = "CmbUsuario"
        Me.CmbUsuario.SelectedIndex = -1
        Me.CmbUsuario.SelectedItem = Nothing
        Me.CmbUsuario.Size = New System.Drawing.Size(106, 21)
        Me.CmbUsuario.TabIndex = 30
        Me.CmbUsuario.ValueMember = "IDUsuario"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "xObservaciones.ico")
        '
        'CITratamientoOferta
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(711, 516)
        Me.EntityName = "OfertaComercialDetalle"
        Me.KeyField = "IDLineaOfertaDetalle"
        Me.Name = "CITratamientoOferta"
        Me.UseCheck = True
        Me.ViewName = "vFrmOfertaComercialTratamiento"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboActualizarCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLanzarCompra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLanzarVenta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
