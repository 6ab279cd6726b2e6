Option Strict Off
Option Explicit On
<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class CIFacturacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblEstado As Cyrinex.expertis.engine.ui.Label
    Friend WithEvents advIDObra As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdObra As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents advIDTipoLocal As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDTipoLocal As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents advIDCliente As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdCliente As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents cbxFechaHasta As Cyrinex.expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaHasta As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents cbxFechaDesde As Cyrinex.expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaDesde As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents cmbTipoFactura As Cyrinex.expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoFactura As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents txtLetra As Cyrinex.expertis.Engine.UI.TextBox
    Friend WithEvents lblLetra As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents txtPiso As Cyrinex.expertis.Engine.UI.TextBox
    Friend WithEvents lblPiso As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents lblCobrado As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents cbxEstado As Cyrinex.expertis.Engine.UI.ComboBox
    Friend WithEvents cbxCobrado As Cyrinex.expertis.Engine.UI.ComboBox
    Friend WithEvents lblContador As Cyrinex.expertis.Engine.UI.Label
    Friend WithEvents advIDContador As Cyrinex.expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlConfig As Cyrinex.expertis.engine.ui.Panel
    Friend WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents nxtTotalMarcado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nxtTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotal As Cyrinex.expertis.engine.ui.Label
    Friend WithEvents lblTotalSeleccionado As Cyrinex.expertis.engine.ui.Label
    Friend WithEvents lblTipoAgrupacion As Cyrinex.expertis.engine.ui.Label
    Friend WithEvents cbxTipoAgrupacion As Cyrinex.Expertis.Engine.UI.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFacturacion))
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDObra = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.lblIdObra = New Cyrinex.expertis.Engine.UI.Label()
        Me.advIDTipoLocal = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.lblIDTipoLocal = New Cyrinex.expertis.Engine.UI.Label()
        Me.advIDCliente = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.lblIdCliente = New Cyrinex.expertis.Engine.UI.Label()
        Me.cbxFechaHasta = New Cyrinex.expertis.Engine.UI.CalendarBox()
        Me.lblFechaHasta = New Cyrinex.expertis.Engine.UI.Label()
        Me.cbxFechaDesde = New Cyrinex.expertis.Engine.UI.CalendarBox()
        Me.lblFechaDesde = New Cyrinex.expertis.Engine.UI.Label()
        Me.cmbTipoFactura = New Cyrinex.expertis.Engine.UI.ComboBox()
        Me.lblTipoFactura = New Cyrinex.expertis.Engine.UI.Label()
        Me.txtLetra = New Cyrinex.expertis.Engine.UI.TextBox()
        Me.lblLetra = New Cyrinex.expertis.Engine.UI.Label()
        Me.txtPiso = New Cyrinex.expertis.Engine.UI.TextBox()
        Me.lblPiso = New Cyrinex.expertis.Engine.UI.Label()
        Me.lblCobrado = New Cyrinex.expertis.Engine.UI.Label()
        Me.cbxCobrado = New Cyrinex.expertis.Engine.UI.ComboBox()
        Me.pnlConfig = New Cyrinex.expertis.engine.ui.Panel()
        Me.lblTipoAgrupacion = New Cyrinex.expertis.engine.ui.Label()
        Me.cbxTipoAgrupacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblContador = New Cyrinex.expertis.Engine.UI.Label()
        Me.advIDContador = New Cyrinex.expertis.Engine.UI.AdvSearch()
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblTotalSeleccionado = New Cyrinex.expertis.engine.ui.Label()
        Me.lblTotal = New Cyrinex.expertis.engine.ui.Label()
        Me.nxtTotalMarcado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nxtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxCobrado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConfig.suspendlayout()
        CType(Me.cbxTipoAgrupacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotales.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblCobrado)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblIdObra)
        Me.FilterPanel.Controls.Add(Me.lblIDTipoLocal)
        Me.FilterPanel.Controls.Add(Me.lblIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblTipoFactura)
        Me.FilterPanel.Controls.Add(Me.lblLetra)
        Me.FilterPanel.Controls.Add(Me.lblPiso)
        Me.FilterPanel.Controls.Add(Me.cbxCobrado)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.advIDObra)
        Me.FilterPanel.Controls.Add(Me.advIDTipoLocal)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cmbTipoFactura)
        Me.FilterPanel.Controls.Add(Me.txtLetra)
        Me.FilterPanel.Controls.Add(Me.txtPiso)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 263)
        Me.FilterPanel.Size = New System.Drawing.Size(568, 102)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTotales)
        Me.CIMntoGridPanel.Controls.Add(Me.pnlConfig)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(568, 263)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlConfig, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "ObraPromoLocalVencimiento"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 5
        Me.Grid.KeyField = "IDLocalVencimiento"
        Me.Grid.Location = New System.Drawing.Point(0, 32)
        Me.Grid.Size = New System.Drawing.Size(568, 199)
        Me.Grid.TabIndex = 12
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vObraPromoCIFacturacion"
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
        Me.MainPanel.Size = New System.Drawing.Size(568, 365)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(568, 365)
        '
        'cbxEstado
        '
        GridEXLayout2.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = GridEXLayout2
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.Location = New System.Drawing.Point(470, 23)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(88, 21)
        Me.cbxEstado.TabIndex = 9
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(390, 27)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 0
        Me.lblEstado.Text = "Estado"
        '
        'advIDObra
        '
        Me.advIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObra.DisplayField = "NObra"
        Me.advIDObra.EntityName = "ObraCabecera"
        Me.advIDObra.Location = New System.Drawing.Point(76, 21)
        Me.advIDObra.Name = "advIDObra"
        Me.advIDObra.SecondaryDataFields = "IDObra"
        Me.advIDObra.Size = New System.Drawing.Size(100, 23)
        Me.advIDObra.TabIndex = 2
        Me.advIDObra.ViewName = "tbObraCabecera"
        '
        'lblIdObra
        '
        Me.lblIdObra.Location = New System.Drawing.Point(10, 26)
        Me.lblIdObra.Name = "lblIdObra"
        Me.lblIdObra.Size = New System.Drawing.Size(35, 13)
        Me.lblIdObra.TabIndex = 5
        Me.lblIdObra.Tag = "IdRec=5301;"
        Me.lblIdObra.Text = "Obra"
        '
        'advIDTipoLocal
        '
        Me.advIDTipoLocal.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoLocal.EntityName = "ObraPromoClaseLocal"
        Me.advIDTipoLocal.Location = New System.Drawing.Point(76, 73)
        Me.advIDTipoLocal.Name = "advIDTipoLocal"
        Me.advIDTipoLocal.SecondaryDataFields = "IDClaseLocal"
        Me.advIDTipoLocal.Size = New System.Drawing.Size(100, 23)
        Me.advIDTipoLocal.TabIndex = 4
        Me.advIDTipoLocal.ViewName = "tbObraPromoClaseLocal"
        '
        'lblIDTipoLocal
        '
        Me.lblIDTipoLocal.Location = New System.Drawing.Point(10, 78)
        Me.lblIDTipoLocal.Name = "lblIDTipoLocal"
        Me.lblIDTipoLocal.Size = New System.Drawing.Size(64, 13)
        Me.lblIDTipoLocal.TabIndex = 7
        Me.lblIDTipoLocal.Text = "Tipo Local"
        '
        'advIDCliente
        '
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(76, 47)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(100, 23)
        Me.advIDCliente.TabIndex = 3
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'lblIdCliente
        '
        Me.lblIdCliente.Location = New System.Drawing.Point(10, 52)
        Me.lblIdCliente.Name = "lblIdCliente"
        Me.lblIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblIdCliente.TabIndex = 9
        Me.lblIdCliente.Tag = "IdRec=4365;"
        Me.lblIdCliente.Text = "Cliente"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(280, 47)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.cbxFechaHasta.TabIndex = 6
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(200, 51)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 11
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(280, 23)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.cbxFechaDesde.TabIndex = 5
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(200, 27)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 12
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'cmbTipoFactura
        '
        GridEXLayout3.LayoutString = resources.GetString("cmbTipoFactura_DesignTimeLayout.LayoutString")
        Me.cmbTipoFactura.DesignTimeLayout = GridEXLayout3
        Me.cmbTipoFactura.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoFactura.Location = New System.Drawing.Point(470, 71)
        Me.cmbTipoFactura.Name = "cmbTipoFactura"
        Me.cmbTipoFactura.SelectedIndex = -1
        Me.cmbTipoFactura.SelectedItem = Nothing
        Me.cmbTipoFactura.Size = New System.Drawing.Size(88, 21)
        Me.cmbTipoFactura.TabIndex = 11
        '
        'lblTipoFactura
        '
        Me.lblTipoFactura.Location = New System.Drawing.Point(390, 75)
        Me.lblTipoFactura.Name = "lblTipoFactura"
        Me.lblTipoFactura.Size = New System.Drawing.Size(77, 13)
        Me.lblTipoFactura.TabIndex = 13
        Me.lblTipoFactura.Text = "Tipo Factura"
        '
        'txtLetra
        '
        Me.txtLetra.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetra.Location = New System.Drawing.Point(320, 72)
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(48, 21)
        Me.txtLetra.TabIndex = 8
        '
        'lblLetra
        '
        Me.lblLetra.Location = New System.Drawing.Point(280, 76)
        Me.lblLetra.Name = "lblLetra"
        Me.lblLetra.Size = New System.Drawing.Size(36, 13)
        Me.lblLetra.TabIndex = 14
        Me.lblLetra.Text = "Letra"
        '
        'txtPiso
        '
        Me.txtPiso.DisabledBackColor = System.Drawing.Color.White
        Me.txtPiso.Location = New System.Drawing.Point(232, 72)
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(48, 21)
        Me.txtPiso.TabIndex = 7
        '
        'lblPiso
        '
        Me.lblPiso.Location = New System.Drawing.Point(200, 76)
        Me.lblPiso.Name = "lblPiso"
        Me.lblPiso.Size = New System.Drawing.Size(30, 13)
        Me.lblPiso.TabIndex = 15
        Me.lblPiso.Text = "Piso"
        '
        'lblCobrado
        '
        Me.lblCobrado.Location = New System.Drawing.Point(390, 51)
        Me.lblCobrado.Name = "lblCobrado"
        Me.lblCobrado.Size = New System.Drawing.Size(56, 13)
        Me.lblCobrado.TabIndex = 18
        Me.lblCobrado.Text = "Cobrado"
        '
        'cbxCobrado
        '
        GridEXLayout4.LayoutString = resources.GetString("cbxCobrado_DesignTimeLayout.LayoutString")
        Me.cbxCobrado.DesignTimeLayout = GridEXLayout4
        Me.cbxCobrado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCobrado.Location = New System.Drawing.Point(470, 47)
        Me.cbxCobrado.Name = "cbxCobrado"
        Me.cbxCobrado.SelectedIndex = -1
        Me.cbxCobrado.SelectedItem = Nothing
        Me.cbxCobrado.Size = New System.Drawing.Size(88, 21)
        Me.cbxCobrado.TabIndex = 10
        '
        'pnlConfig
        '
        Me.pnlConfig.Controls.Add(Me.lblTipoAgrupacion)
        Me.pnlConfig.Controls.Add(Me.cbxTipoAgrupacion)
        Me.pnlConfig.Controls.Add(Me.lblContador)
        Me.pnlConfig.Controls.Add(Me.advIDContador)
        Me.pnlConfig.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfig.Location = New System.Drawing.Point(0, 0)
        Me.pnlConfig.Name = "pnlConfig"
        Me.pnlConfig.Size = New System.Drawing.Size(568, 32)
        Me.pnlConfig.TabIndex = 12
        '
        'lblTipoAgrupacion
        '
        Me.lblTipoAgrupacion.Location = New System.Drawing.Point(184, 9)
        Me.lblTipoAgrupacion.Name = "lblTipoAgrupacion"
        Me.lblTipoAgrupacion.Size = New System.Drawing.Size(99, 13)
        Me.lblTipoAgrupacion.TabIndex = 24
        Me.lblTipoAgrupacion.Text = "Tipo Agrupación"
        '
        'cbxTipoAgrupacion
        '
        GridEXLayout5.LayoutString = resources.GetString("cbxTipoAgrupacion_DesignTimeLayout.LayoutString")
        Me.cbxTipoAgrupacion.DesignTimeLayout = GridEXLayout5
        Me.cbxTipoAgrupacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoAgrupacion.Location = New System.Drawing.Point(288, 5)
        Me.cbxTipoAgrupacion.Name = "cbxTipoAgrupacion"
        Me.cbxTipoAgrupacion.SelectedIndex = -1
        Me.cbxTipoAgrupacion.SelectedItem = Nothing
        Me.cbxTipoAgrupacion.Size = New System.Drawing.Size(96, 21)
        Me.cbxTipoAgrupacion.TabIndex = 1
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(7, 10)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 22
        Me.lblContador.Text = "Contador"
        '
        'advIDContador
        '
        Me.advIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContador.EntityName = "EntidadContador"
        Me.advIDContador.Location = New System.Drawing.Point(72, 5)
        Me.advIDContador.Name = "advIDContador"
        Me.advIDContador.SecondaryDataFields = "IDContador"
        Me.advIDContador.Size = New System.Drawing.Size(96, 23)
        Me.advIDContador.TabIndex = 0
        Me.advIDContador.ViewName = "tbEntidadContador"
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.lblTotalSeleccionado)
        Me.pnlTotales.Controls.Add(Me.lblTotal)
        Me.pnlTotales.Controls.Add(Me.nxtTotalMarcado)
        Me.pnlTotales.Controls.Add(Me.nxtTotal)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 231)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(568, 32)
        Me.pnlTotales.TabIndex = 13
        '
        'lblTotalSeleccionado
        '
        Me.lblTotalSeleccionado.Location = New System.Drawing.Point(195, 10)
        Me.lblTotalSeleccionado.Name = "lblTotalSeleccionado"
        Me.lblTotalSeleccionado.Size = New System.Drawing.Size(112, 13)
        Me.lblTotalSeleccionado.TabIndex = 19
        Me.lblTotalSeleccionado.Text = "Total seleccionado"
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(424, 10)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(35, 13)
        Me.lblTotal.TabIndex = 18
        Me.lblTotal.Text = "Total"
        '
        'nxtTotalMarcado
        '
        Me.nxtTotalMarcado.DisabledBackColor = System.Drawing.Color.White
        Me.nxtTotalMarcado.Enabled = False
        Me.nxtTotalMarcado.Location = New System.Drawing.Point(312, 6)
        Me.nxtTotalMarcado.Name = "nxtTotalMarcado"
        Me.nxtTotalMarcado.Size = New System.Drawing.Size(101, 21)
        Me.nxtTotalMarcado.TabIndex = 17
        Me.nxtTotalMarcado.Value = 0
        '
        'nxtTotal
        '
        Me.nxtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.nxtTotal.Enabled = False
        Me.nxtTotal.Location = New System.Drawing.Point(462, 6)
        Me.nxtTotal.Name = "nxtTotal"
        Me.nxtTotal.Size = New System.Drawing.Size(101, 21)
        Me.nxtTotal.TabIndex = 16
        '
        'CIFacturacion
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(576, 453)
        Me.EntityName = "ObraPromoLocalVencimiento"
        Me.KeyField = "IDLocalVencimiento"
        Me.Name = "CIFacturacion"
        Me.UseCheck = True
        Me.ViewName = "vObraPromoCIFacturacion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoFactura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxCobrado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConfig.ResumeLayout(False)
        Me.pnlConfig.PerformLayout()
        CType(Me.cbxTipoAgrupacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
