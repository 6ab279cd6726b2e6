Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General.BEGetQueryMultipleDB

Partial Class NotaTransportista
    Inherits Expertis.Engine.UI.CIMnto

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents fwiAlbaranDesde As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblAlbaranDesde As Expertis.Engine.UI.Label
    Friend WithEvents AdvAlbaranDesde As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblAlbaranHasta As Expertis.Engine.UI.Label
    Friend WithEvents AdvAlbaranHasta As Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFormaEnvio As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTransportista As Expertis.Engine.UI.Label
    Friend WithEvents LblEntregados As Expertis.Engine.UI.Label
    Friend WithEvents CmbEntregados As Expertis.Engine.UI.ComboBox
    Friend WithEvents LblFechaDesde As Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaDesde As Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaHasta As Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblNotaDesde As Expertis.Engine.UI.Label
    Friend WithEvents LblNotaHasta As Expertis.Engine.UI.Label
    Friend WithEvents TxtNotaDesde As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ChkMultiEmpresa As Expertis.Engine.UI.CheckBox
    Friend WithEvents pnlMain As Expertis.Engine.UI.Panel
    Friend WithEvents pnlIzda As Expertis.Engine.UI.Frame
    Friend WithEvents pnlDcha As Expertis.Engine.UI.Frame
    Friend WithEvents Label2 As Expertis.Engine.UI.Label
    Friend WithEvents advCifCliente As Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblNif As Expertis.Engine.UI.Label
    Friend WithEvents advCliente As Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCliente As Expertis.Engine.UI.Label
    Friend WithEvents CmbEmpresaAlbaran As Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEmpresaAlbaran As Expertis.Engine.UI.Label
    Friend WithEvents CmbTieneDAA As Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTieneDAA As Expertis.Engine.UI.Label
    Friend WithEvents AdvNDAA As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblDAA As Expertis.Engine.UI.Label
    Friend WithEvents CmbEmpresaNota As Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresaNota As Expertis.Engine.UI.Label
    Friend WithEvents CmbEmpresaDAA As Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresaDAA As Expertis.Engine.UI.Label
    Friend WithEvents TxtNotaHasta As Expertis.Engine.UI.NumericTextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEntregados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEmpresaAlbaran_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTieneDAA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEmpresaNota_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEmpresaDAA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NotaTransportista))
        Me.AdvAlbaranDesde = New Expertis.Engine.UI.AdvSearch()
        Me.LblAlbaranDesde = New Expertis.Engine.UI.Label()
        Me.LblAlbaranHasta = New Expertis.Engine.UI.Label()
        Me.AdvAlbaranHasta = New Expertis.Engine.UI.AdvSearch()
        Me.AdvFormaEnvio = New Expertis.Engine.UI.AdvSearch()
        Me.LblTransportista = New Expertis.Engine.UI.Label()
        Me.LblEntregados = New Expertis.Engine.UI.Label()
        Me.CmbEntregados = New Expertis.Engine.UI.ComboBox()
        Me.LblFechaDesde = New Expertis.Engine.UI.Label()
        Me.LblFechaHasta = New Expertis.Engine.UI.Label()
        Me.ClbFechaDesde = New Expertis.Engine.UI.CalendarBox()
        Me.ClbFechaHasta = New Expertis.Engine.UI.CalendarBox()
        Me.LblNotaDesde = New Expertis.Engine.UI.Label()
        Me.LblNotaHasta = New Expertis.Engine.UI.Label()
        Me.TxtNotaDesde = New Expertis.Engine.UI.NumericTextBox()
        Me.TxtNotaHasta = New Expertis.Engine.UI.NumericTextBox()
        Me.ChkMultiEmpresa = New Expertis.Engine.UI.CheckBox()
        Me.pnlMain = New Expertis.Engine.UI.Panel()
        Me.pnlIzda = New Expertis.Engine.UI.Frame()
        Me.advCifCliente = New Expertis.Engine.UI.AdvSearch()
        Me.lblNif = New Expertis.Engine.UI.Label()
        Me.advCliente = New Expertis.Engine.UI.AdvSearch()
        Me.lblCliente = New Expertis.Engine.UI.Label()
        Me.pnlDcha = New Expertis.Engine.UI.Frame()
        Me.Label2 = New Expertis.Engine.UI.Label()
        Me.LblEmpresaAlbaran = New Expertis.Engine.UI.Label()
        Me.CmbEmpresaAlbaran = New Expertis.Engine.UI.ComboBox()
        Me.LblDAA = New Expertis.Engine.UI.Label()
        Me.AdvNDAA = New Expertis.Engine.UI.AdvSearch()
        Me.LblTieneDAA = New Expertis.Engine.UI.Label()
        Me.CmbTieneDAA = New Expertis.Engine.UI.ComboBox()
        Me.CmbEmpresaNota = New Expertis.Engine.UI.ComboBox()
        Me.lblEmpresaNota = New Expertis.Engine.UI.Label()
        Me.CmbEmpresaDAA = New Expertis.Engine.UI.ComboBox()
        Me.lblEmpresaDAA = New Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbEntregados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.suspendlayout()
        Me.pnlIzda.SuspendLayout()
        Me.pnlDcha.SuspendLayout()
        CType(Me.CmbEmpresaAlbaran, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTieneDAA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEmpresaNota, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEmpresaDAA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbEmpresaDAA)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaDAA)
        Me.FilterPanel.Controls.Add(Me.CmbEmpresaNota)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaNota)
        Me.FilterPanel.Controls.Add(Me.CmbTieneDAA)
        Me.FilterPanel.Controls.Add(Me.LblTieneDAA)
        Me.FilterPanel.Controls.Add(Me.AdvNDAA)
        Me.FilterPanel.Controls.Add(Me.LblDAA)
        Me.FilterPanel.Controls.Add(Me.CmbEmpresaAlbaran)
        Me.FilterPanel.Controls.Add(Me.LblEmpresaAlbaran)
        Me.FilterPanel.Controls.Add(Me.TxtNotaHasta)
        Me.FilterPanel.Controls.Add(Me.TxtNotaDesde)
        Me.FilterPanel.Controls.Add(Me.LblNotaHasta)
        Me.FilterPanel.Controls.Add(Me.LblNotaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.CmbEntregados)
        Me.FilterPanel.Controls.Add(Me.LblEntregados)
        Me.FilterPanel.Controls.Add(Me.AdvAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.LblAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.LblAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.AdvAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.ChkMultiEmpresa)
        resources.ApplyResources(Me.FilterPanel, "FilterPanel")
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlMain)
        resources.ApplyResources(Me.CIMntoGridPanel, "CIMntoGridPanel")
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlMain, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        resources.ApplyResources(Grid_DesignTimeLayout, "Grid_DesignTimeLayout")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        resources.ApplyResources(Me.Grid, "Grid")
        Me.Grid.KeyField = "IDAlbaran;Empresa"
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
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
        resources.ApplyResources(Me.Toolbar, "Toolbar")
        '
        'Menubar
        '
        resources.ApplyResources(Me.Menubar, "Menubar")
        '
        'MainPanel
        '
        resources.ApplyResources(Me.MainPanel, "MainPanel")
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        resources.ApplyResources(Me.MainPanelCIMntoContainer, "MainPanelCIMntoContainer")
        '
        'AdvAlbaranDesde
        '
        Me.AdvAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlbaranDesde.DisplayField = "NAlbaran"
        Me.AdvAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        resources.ApplyResources(Me.AdvAlbaranDesde, "AdvAlbaranDesde")
        Me.AdvAlbaranDesde.Name = "AdvAlbaranDesde"
        Me.AdvAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.AdvAlbaranDesde.ViewName = "tbAlbaranVentaCabecera"
        '
        'LblAlbaranDesde
        '
        resources.ApplyResources(Me.LblAlbaranDesde, "LblAlbaranDesde")
        Me.LblAlbaranDesde.Name = "LblAlbaranDesde"
        '
        'LblAlbaranHasta
        '
        resources.ApplyResources(Me.LblAlbaranHasta, "LblAlbaranHasta")
        Me.LblAlbaranHasta.Name = "LblAlbaranHasta"
        '
        'AdvAlbaranHasta
        '
        Me.AdvAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlbaranHasta.DisplayField = "NAlbaran"
        Me.AdvAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        resources.ApplyResources(Me.AdvAlbaranHasta, "AdvAlbaranHasta")
        Me.AdvAlbaranHasta.Name = "AdvAlbaranHasta"
        Me.AdvAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.AdvAlbaranHasta.ViewName = "tbAlbaranVentaCabecera"
        '
        'AdvFormaEnvio
        '
        Me.AdvFormaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFormaEnvio.DisplayField = "IDFormaEnvio"
        Me.AdvFormaEnvio.EntityName = "FormaEnvio"
        resources.ApplyResources(Me.AdvFormaEnvio, "AdvFormaEnvio")
        Me.AdvFormaEnvio.Name = "AdvFormaEnvio"
        Me.AdvFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        '
        'LblTransportista
        '
        resources.ApplyResources(Me.LblTransportista, "LblTransportista")
        Me.LblTransportista.Name = "LblTransportista"
        '
        'LblEntregados
        '
        resources.ApplyResources(Me.LblEntregados, "LblEntregados")
        Me.LblEntregados.Name = "LblEntregados"
        '
        'CmbEntregados
        '
        resources.ApplyResources(CmbEntregados_DesignTimeLayout, "CmbEntregados_DesignTimeLayout")
        Me.CmbEntregados.DesignTimeLayout = CmbEntregados_DesignTimeLayout
        Me.CmbEntregados.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEntregados.DisplayMember = "Text"
        resources.ApplyResources(Me.CmbEntregados, "CmbEntregados")
        Me.CmbEntregados.Name = "CmbEntregados"
        Me.CmbEntregados.SelectedIndex = -1
        Me.CmbEntregados.SelectedItem = Nothing
        Me.CmbEntregados.ValueMember = "Value"
        '
        'LblFechaDesde
        '
        resources.ApplyResources(Me.LblFechaDesde, "LblFechaDesde")
        Me.LblFechaDesde.Name = "LblFechaDesde"
        '
        'LblFechaHasta
        '
        resources.ApplyResources(Me.LblFechaHasta, "LblFechaHasta")
        Me.LblFechaHasta.Name = "LblFechaHasta"
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ClbFechaDesde, "ClbFechaDesde")
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ClbFechaHasta, "ClbFechaHasta")
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        '
        'LblNotaDesde
        '
        resources.ApplyResources(Me.LblNotaDesde, "LblNotaDesde")
        Me.LblNotaDesde.Name = "LblNotaDesde"
        '
        'LblNotaHasta
        '
        resources.ApplyResources(Me.LblNotaHasta, "LblNotaHasta")
        Me.LblNotaHasta.Name = "LblNotaHasta"
        '
        'TxtNotaDesde
        '
        Me.TxtNotaDesde.DecimalDigits = 0
        Me.TxtNotaDesde.DisabledBackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TxtNotaDesde, "TxtNotaDesde")
        Me.TxtNotaDesde.Name = "TxtNotaDesde"
        Me.TxtNotaDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        '
        'TxtNotaHasta
        '
        Me.TxtNotaHasta.DecimalDigits = 0
        Me.TxtNotaHasta.DisabledBackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TxtNotaHasta, "TxtNotaHasta")
        Me.TxtNotaHasta.Name = "TxtNotaHasta"
        Me.TxtNotaHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        '
        'ChkMultiEmpresa
        '
        Me.ChkMultiEmpresa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        resources.ApplyResources(Me.ChkMultiEmpresa, "ChkMultiEmpresa")
        Me.ChkMultiEmpresa.Name = "ChkMultiEmpresa"
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.pnlIzda)
        Me.pnlMain.Controls.Add(Me.pnlDcha)
        resources.ApplyResources(Me.pnlMain, "pnlMain")
        Me.pnlMain.Name = "pnlMain"
        '
        'pnlIzda
        '
        Me.pnlIzda.Controls.Add(Me.advCifCliente)
        Me.pnlIzda.Controls.Add(Me.lblNif)
        Me.pnlIzda.Controls.Add(Me.advCliente)
        Me.pnlIzda.Controls.Add(Me.lblCliente)
        resources.ApplyResources(Me.pnlIzda, "pnlIzda")
        Me.pnlIzda.Name = "pnlIzda"
        Me.pnlIzda.TabStop = False
        '
        'advCifCliente
        '
        Me.advCifCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advCifCliente.DisplayField = "CifCliente"
        Me.advCifCliente.EntityName = "Cliente"
        resources.ApplyResources(Me.advCifCliente, "advCifCliente")
        Me.advCifCliente.Name = "advCifCliente"
        Me.advCifCliente.SecondaryDataFields = "IDCliente"
        '
        'lblNif
        '
        resources.ApplyResources(Me.lblNif, "lblNif")
        Me.lblNif.Name = "lblNif"
        '
        'advCliente
        '
        Me.advCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advCliente.EntityName = "Cliente"
        resources.ApplyResources(Me.advCliente, "advCliente")
        Me.advCliente.Name = "advCliente"
        Me.advCliente.SecondaryDataFields = "IDCliente"
        '
        'lblCliente
        '
        resources.ApplyResources(Me.lblCliente, "lblCliente")
        Me.lblCliente.Name = "lblCliente"
        '
        'pnlDcha
        '
        Me.pnlDcha.Controls.Add(Me.Label2)
        Me.pnlDcha.Controls.Add(Me.AdvFormaEnvio)
        Me.pnlDcha.Controls.Add(Me.LblTransportista)
        resources.ApplyResources(Me.pnlDcha, "pnlDcha")
        Me.pnlDcha.Name = "pnlDcha"
        Me.pnlDcha.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'LblEmpresaAlbaran
        '
        resources.ApplyResources(Me.LblEmpresaAlbaran, "LblEmpresaAlbaran")
        Me.LblEmpresaAlbaran.Name = "LblEmpresaAlbaran"
        '
        'CmbEmpresaAlbaran
        '
        resources.ApplyResources(CmbEmpresaAlbaran_DesignTimeLayout, "CmbEmpresaAlbaran_DesignTimeLayout")
        Me.CmbEmpresaAlbaran.DesignTimeLayout = CmbEmpresaAlbaran_DesignTimeLayout
        Me.CmbEmpresaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEmpresaAlbaran.DisplayMember = "DescBaseDatos"
        resources.ApplyResources(Me.CmbEmpresaAlbaran, "CmbEmpresaAlbaran")
        Me.CmbEmpresaAlbaran.Name = "CmbEmpresaAlbaran"
        Me.CmbEmpresaAlbaran.SelectedIndex = -1
        Me.CmbEmpresaAlbaran.SelectedItem = Nothing
        Me.CmbEmpresaAlbaran.ValueMember = "IDBaseDatos"
        '
        'LblDAA
        '
        resources.ApplyResources(Me.LblDAA, "LblDAA")
        Me.LblDAA.Name = "LblDAA"
        '
        'AdvNDAA
        '
        Me.AdvNDAA.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNDAA.DisplayField = "NDAA"
        Me.AdvNDAA.EntityName = "BdgDAACabecera"
        resources.ApplyResources(Me.AdvNDAA, "AdvNDAA")
        Me.AdvNDAA.Name = "AdvNDAA"
        Me.AdvNDAA.SecondaryDataFields = "IDDAA"
        '
        'LblTieneDAA
        '
        resources.ApplyResources(Me.LblTieneDAA, "LblTieneDAA")
        Me.LblTieneDAA.Name = "LblTieneDAA"
        '
        'CmbTieneDAA
        '
        Me.CmbTieneDAA.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        resources.ApplyResources(CmbTieneDAA_DesignTimeLayout, "CmbTieneDAA_DesignTimeLayout")
        Me.CmbTieneDAA.DesignTimeLayout = CmbTieneDAA_DesignTimeLayout
        Me.CmbTieneDAA.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTieneDAA.DisplayMember = "Text"
        resources.ApplyResources(Me.CmbTieneDAA, "CmbTieneDAA")
        Me.CmbTieneDAA.Name = "CmbTieneDAA"
        Me.CmbTieneDAA.SelectedIndex = -1
        Me.CmbTieneDAA.SelectedItem = Nothing
        Me.CmbTieneDAA.ValueMember = "Value"
        '
        'CmbEmpresaNota
        '
        resources.ApplyResources(CmbEmpresaNota_DesignTimeLayout, "CmbEmpresaNota_DesignTimeLayout")
        Me.CmbEmpresaNota.DesignTimeLayout = CmbEmpresaNota_DesignTimeLayout
        Me.CmbEmpresaNota.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEmpresaNota.DisplayMember = "DescBaseDatos"
        resources.ApplyResources(Me.CmbEmpresaNota, "CmbEmpresaNota")
        Me.CmbEmpresaNota.Name = "CmbEmpresaNota"
        Me.CmbEmpresaNota.SelectedIndex = -1
        Me.CmbEmpresaNota.SelectedItem = Nothing
        Me.CmbEmpresaNota.ValueMember = "IDBaseDatos"
        '
        'lblEmpresaNota
        '
        resources.ApplyResources(Me.lblEmpresaNota, "lblEmpresaNota")
        Me.lblEmpresaNota.Name = "lblEmpresaNota"
        '
        'CmbEmpresaDAA
        '
        resources.ApplyResources(CmbEmpresaDAA_DesignTimeLayout, "CmbEmpresaDAA_DesignTimeLayout")
        Me.CmbEmpresaDAA.DesignTimeLayout = CmbEmpresaDAA_DesignTimeLayout
        Me.CmbEmpresaDAA.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEmpresaDAA.DisplayMember = "DescBaseDatos"
        resources.ApplyResources(Me.CmbEmpresaDAA, "CmbEmpresaDAA")
        Me.CmbEmpresaDAA.Name = "CmbEmpresaDAA"
        Me.CmbEmpresaDAA.SelectedIndex = -1
        Me.CmbEmpresaDAA.SelectedItem = Nothing
        Me.CmbEmpresaDAA.ValueMember = "IDBaseDatos"
        '
        'lblEmpresaDAA
        '
        resources.ApplyResources(Me.lblEmpresaDAA, "lblEmpresaDAA")
        Me.lblEmpresaDAA.Name = "lblEmpresaDAA"
        '
        'NotaTransportista
        '
        resources.ApplyResources(Me, "$this")
        Me.EntityName = ""
        Me.KeyField = "IDAlbaran;Empresa"
        Me.Name = "NotaTransportista"
        Me.UseCheck = True
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbEntregados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlIzda.ResumeLayout(False)
        Me.pnlIzda.PerformLayout()
        Me.pnlDcha.ResumeLayout(False)
        Me.pnlDcha.PerformLayout()
        CType(Me.CmbEmpresaAlbaran, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTieneDAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEmpresaNota, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEmpresaDAA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
