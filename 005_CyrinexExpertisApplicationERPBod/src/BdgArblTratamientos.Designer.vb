Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.CommonUI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgArblTratamientos
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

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

    'REQUERIDO POR EL DISEÑADOR DE WINDOWS FORMS
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPrctjInf As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxLitrosHst As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ilstSmallIcons As System.Windows.Forms.ImageList
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDeposito As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulFecha As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescripcion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDMaterial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDNave As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIdTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInferior As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FraInformacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtLoteVino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblLoteVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLoteMaterial As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblLoteMaterial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDArticuloVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDTipoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDSubFamiliaVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDFamiliaVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents mnuOperacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOperaciones As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuOperacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuContraerTodo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExpandirTodo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuContraerTodo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExpandirTodo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents tvwTratamientos As System.Windows.Forms.TreeView
    Friend WithEvents AdvEntrada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEntrada As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BdgArblTratamientos))
        GridEXLayout1 = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraInformacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulFecha = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescripcion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDeposito = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxFechaInferior = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxLitrosHst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPrctjInf = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblEntrada = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvEntrada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtLoteMaterial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLoteMaterial = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDSubFamiliaVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDFamiliaVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDTipoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvIDNave = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLoteVino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLoteVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDMaterial = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDArticuloVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ilstSmallIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.tvwTratamientos = New System.Windows.Forms.TreeView
        Me.mnuOperacion = New Janus.Windows.UI.CommandBars.UICommand("mnuOperacion")
        Me.mnuOperaciones = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.mnuContraerTodo1 = New Janus.Windows.UI.CommandBars.UICommand("mnuContraerTodo")
        Me.mnuExpandirTodo1 = New Janus.Windows.UI.CommandBars.UICommand("mnuExpandirTodo")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuOperacion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOperacion")
        Me.mnuContraerTodo = New Janus.Windows.UI.CommandBars.UICommand("mnuContraerTodo")
        Me.mnuExpandirTodo = New Janus.Windows.UI.CommandBars.UICommand("mnuExpandirTodo")
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FraInformacion.SuspendLayout()
        Me.FraOpciones.SuspendLayout()
        Me.FraCriterios.SuspendLayout()
        CType(Me.mnuOperaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.tvwTratamientos)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(672, 562)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(202, 26)
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(672, 562)
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuOperacion, Me.mnuContraerTodo, Me.mnuExpandirTodo})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.mnuOperaciones})
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FraInformacion)
        Me.Panel1.Controls.Add(Me.FraOpciones)
        Me.Panel1.Controls.Add(Me.FraCriterios)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.DockPadding.Left = 5
        Me.Panel1.DockPadding.Right = 5
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 562)
        Me.Panel1.TabIndex = 0
        '
        'FraInformacion
        '
        Me.FraInformacion.Controls.Add(Me.ulFecha)
        Me.FraInformacion.Controls.Add(Me.Label13)
        Me.FraInformacion.Controls.Add(Me.ulDescripcion)
        Me.FraInformacion.Controls.Add(Me.Label12)
        Me.FraInformacion.Controls.Add(Me.ulArticulo)
        Me.FraInformacion.Controls.Add(Me.Label11)
        Me.FraInformacion.Controls.Add(Me.ulDeposito)
        Me.FraInformacion.Controls.Add(Me.Label10)
        Me.FraInformacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraInformacion.Location = New System.Drawing.Point(5, 413)
        Me.FraInformacion.Name = "FraInformacion"
        Me.FraInformacion.Size = New System.Drawing.Size(230, 144)
        Me.FraInformacion.TabIndex = 2
        Me.FraInformacion.TabStop = False
        Me.FraInformacion.Text = "Información"
        '
        'ulFecha
        '
        Me.ulFecha.Location = New System.Drawing.Point(107, 113)
        Me.ulFecha.Name = "ulFecha"
        Me.ulFecha.Size = New System.Drawing.Size(116, 24)
        Me.ulFecha.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(5, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 17)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Fecha Entrada"
        '
        'ulDescripcion
        '
        Me.ulDescripcion.Location = New System.Drawing.Point(107, 81)
        Me.ulDescripcion.Name = "ulDescripcion"
        Me.ulDescripcion.Size = New System.Drawing.Size(116, 24)
        Me.ulDescripcion.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(5, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 17)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Descripción"
        '
        'ulArticulo
        '
        Me.ulArticulo.Location = New System.Drawing.Point(107, 49)
        Me.ulArticulo.Name = "ulArticulo"
        Me.ulArticulo.Size = New System.Drawing.Size(116, 24)
        Me.ulArticulo.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(5, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 17)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Vino"
        '
        'ulDeposito
        '
        Me.ulDeposito.Location = New System.Drawing.Point(107, 17)
        Me.ulDeposito.Name = "ulDeposito"
        Me.ulDeposito.Size = New System.Drawing.Size(116, 24)
        Me.ulDeposito.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(5, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 17)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Depósito"
        '
        'FraOpciones
        '
        Me.FraOpciones.Controls.Add(Me.cbxFechaInferior)
        Me.FraOpciones.Controls.Add(Me.Label5)
        Me.FraOpciones.Controls.Add(Me.Label3)
        Me.FraOpciones.Controls.Add(Me.ntxLitrosHst)
        Me.FraOpciones.Controls.Add(Me.Label4)
        Me.FraOpciones.Controls.Add(Me.Label2)
        Me.FraOpciones.Controls.Add(Me.ntxPrctjInf)
        Me.FraOpciones.Controls.Add(Me.Label1)
        Me.FraOpciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraOpciones.Location = New System.Drawing.Point(5, 309)
        Me.FraOpciones.Name = "FraOpciones"
        Me.FraOpciones.Size = New System.Drawing.Size(230, 104)
        Me.FraOpciones.TabIndex = 12
        Me.FraOpciones.TabStop = False
        Me.FraOpciones.Text = "Opciones Arbol"
        '
        'cbxFechaInferior
        '
        Me.cbxFechaInferior.Location = New System.Drawing.Point(128, 72)
        Me.cbxFechaInferior.Name = "cbxFechaInferior"
        Me.cbxFechaInferior.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInferior.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 17)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Fecha limite inferior"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(213, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "L"
        '
        'ntxLitrosHst
        '
        Me.ntxLitrosHst.DecimalDigits = 0
        Me.ntxLitrosHst.Location = New System.Drawing.Point(176, 48)
        Me.ntxLitrosHst.Name = "ntxLitrosHst"
        Me.ntxLitrosHst.Size = New System.Drawing.Size(32, 21)
        Me.ntxLitrosHst.TabIndex = 14
        Me.ntxLitrosHst.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Ocultar entradas hasta"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(213, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "%"
        '
        'ntxPrctjInf
        '
        Me.ntxPrctjInf.DecimalDigits = 0
        Me.ntxPrctjInf.Location = New System.Drawing.Point(176, 24)
        Me.ntxPrctjInf.Name = "ntxPrctjInf"
        Me.ntxPrctjInf.Size = New System.Drawing.Size(32, 21)
        Me.ntxPrctjInf.TabIndex = 13
        Me.ntxPrctjInf.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ignorar mezclas inferiores a"
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.lblEntrada)
        Me.FraCriterios.Controls.Add(Me.AdvEntrada)
        Me.FraCriterios.Controls.Add(Me.txtLoteMaterial)
        Me.FraCriterios.Controls.Add(Me.lblLoteMaterial)
        Me.FraCriterios.Controls.Add(Me.lblIDFamilia)
        Me.FraCriterios.Controls.Add(Me.lblIDSubFamilia)
        Me.FraCriterios.Controls.Add(Me.AdvIDSubFamiliaVino)
        Me.FraCriterios.Controls.Add(Me.AdvIDFamiliaVino)
        Me.FraCriterios.Controls.Add(Me.lblIdTipo)
        Me.FraCriterios.Controls.Add(Me.AdvIDTipoVino)
        Me.FraCriterios.Controls.Add(Me.Label14)
        Me.FraCriterios.Controls.Add(Me.cbxTipoDeposito)
        Me.FraCriterios.Controls.Add(Me.AdvIDNave)
        Me.FraCriterios.Controls.Add(Me.lblNave)
        Me.FraCriterios.Controls.Add(Me.txtLoteVino)
        Me.FraCriterios.Controls.Add(Me.lblLoteVino)
        Me.FraCriterios.Controls.Add(Me.AdvIDMaterial)
        Me.FraCriterios.Controls.Add(Me.Label8)
        Me.FraCriterios.Controls.Add(Me.AdvIDArticuloVino)
        Me.FraCriterios.Controls.Add(Me.Label7)
        Me.FraCriterios.Controls.Add(Me.AdvIDDeposito)
        Me.FraCriterios.Controls.Add(Me.Label6)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCriterios.Location = New System.Drawing.Point(5, 0)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(230, 309)
        Me.FraCriterios.TabIndex = 0
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios Selección Vino"
        '
        'lblEntrada
        '
        Me.lblEntrada.Location = New System.Drawing.Point(5, 278)
        Me.lblEntrada.Name = "lblEntrada"
        Me.lblEntrada.Size = New System.Drawing.Size(74, 17)
        Me.lblEntrada.TabIndex = 66
        Me.lblEntrada.Text = "Entrada Uva"
        '
        'AdvEntrada
        '
        Me.AdvEntrada.DisplayField = "NEntrada"
        Me.AdvEntrada.EntityName = "BdgEntrada"
        Me.AdvEntrada.Location = New System.Drawing.Point(107, 278)
        Me.AdvEntrada.Name = "AdvEntrada"
        Me.AdvEntrada.SecondaryDataFields = "IDEntrada"
        Me.AdvEntrada.Size = New System.Drawing.Size(116, 23)
        Me.AdvEntrada.TabIndex = 11
        '
        'txtLoteMaterial
        '
        Me.txtLoteMaterial.Location = New System.Drawing.Point(107, 254)
        Me.txtLoteMaterial.Name = "txtLoteMaterial"
        Me.txtLoteMaterial.Size = New System.Drawing.Size(116, 21)
        Me.txtLoteMaterial.TabIndex = 10
        '
        'lblLoteMaterial
        '
        Me.lblLoteMaterial.Location = New System.Drawing.Point(5, 254)
        Me.lblLoteMaterial.Name = "lblLoteMaterial"
        Me.lblLoteMaterial.Size = New System.Drawing.Size(78, 17)
        Me.lblLoteMaterial.TabIndex = 64
        Me.lblLoteMaterial.Text = "Lote Material"
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(5, 152)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(74, 17)
        Me.lblIDFamilia.TabIndex = 63
        Me.lblIDFamilia.Text = "Familia Vino"
        '
        'lblIDSubFamilia
        '
        Me.lblIDSubFamilia.Location = New System.Drawing.Point(5, 178)
        Me.lblIDSubFamilia.Name = "lblIDSubFamilia"
        Me.lblIDSubFamilia.Size = New System.Drawing.Size(95, 17)
        Me.lblIDSubFamilia.TabIndex = 62
        Me.lblIDSubFamilia.Text = "SubFamilia Vino"
        '
        'AdvIDSubFamiliaVino
        '
        Me.AdvIDSubFamiliaVino.EntityName = "Subfamilia"
        Me.AdvIDSubFamiliaVino.Location = New System.Drawing.Point(107, 178)
        Me.AdvIDSubFamiliaVino.Name = "AdvIDSubFamiliaVino"
        Me.AdvIDSubFamiliaVino.SecondaryDataFields = "IDSubfamilia"
        Me.AdvIDSubFamiliaVino.Size = New System.Drawing.Size(116, 23)
        Me.AdvIDSubFamiliaVino.TabIndex = 7
        '
        'AdvIDFamiliaVino
        '
        Me.AdvIDFamiliaVino.EntityName = "Familia"
        Me.AdvIDFamiliaVino.Location = New System.Drawing.Point(107, 152)
        Me.AdvIDFamiliaVino.Name = "AdvIDFamiliaVino"
        Me.AdvIDFamiliaVino.SecondaryDataFields = "IDFamilia"
        Me.AdvIDFamiliaVino.Size = New System.Drawing.Size(116, 23)
        Me.AdvIDFamiliaVino.TabIndex = 6
        '
        'lblIdTipo
        '
        Me.lblIdTipo.Location = New System.Drawing.Point(5, 126)
        Me.lblIdTipo.Name = "lblIdTipo"
        Me.lblIdTipo.Size = New System.Drawing.Size(57, 17)
        Me.lblIdTipo.TabIndex = 59
        Me.lblIdTipo.Tag = "IdRec=4456;"
        Me.lblIdTipo.Text = "Tipo Vino"
        '
        'AdvIDTipoVino
        '
        Me.AdvIDTipoVino.EntityName = "TipoArticulo"
        Me.AdvIDTipoVino.Location = New System.Drawing.Point(107, 126)
        Me.AdvIDTipoVino.Name = "AdvIDTipoVino"
        Me.AdvIDTipoVino.SecondaryDataFields = "IDTipo"
        Me.AdvIDTipoVino.Size = New System.Drawing.Size(116, 23)
        Me.AdvIDTipoVino.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(5, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 17)
        Me.Label14.TabIndex = 57
        Me.Label14.Text = "Tipo Depósito"
        '
        'cbxTipoDeposito
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cbxTipoDeposito.DesignTimeLayout = GridEXLayout1
        Me.cbxTipoDeposito.Location = New System.Drawing.Point(107, 76)
        Me.cbxTipoDeposito.Name = "cbxTipoDeposito"
        Me.cbxTipoDeposito.SelectedIndex = -1
        Me.cbxTipoDeposito.SelectedItem = Nothing
        Me.cbxTipoDeposito.Size = New System.Drawing.Size(116, 21)
        Me.cbxTipoDeposito.TabIndex = 3
        Me.cbxTipoDeposito.Value = Nothing
        '
        'AdvIDNave
        '
        Me.AdvIDNave.EntityName = "BdgNave"
        Me.AdvIDNave.Location = New System.Drawing.Point(107, 24)
        Me.AdvIDNave.Name = "AdvIDNave"
        Me.AdvIDNave.SecondaryDataFields = "IDNave"
        Me.AdvIDNave.Size = New System.Drawing.Size(116, 23)
        Me.AdvIDNave.TabIndex = 1
        '
        'lblNave
        '
        Me.lblNave.Location = New System.Drawing.Point(5, 24)
        Me.lblNave.Name = "lblNave"
        Me.lblNave.Size = New System.Drawing.Size(33, 17)
        Me.lblNave.TabIndex = 8
        Me.lblNave.Text = "Nave"
        '
        'txtLoteVino
        '
        Me.txtLoteVino.Location = New System.Drawing.Point(107, 204)
        Me.txtLoteVino.Name = "txtLoteVino"
        Me.txtLoteVino.Size = New System.Drawing.Size(116, 21)
        Me.txtLoteVino.TabIndex = 8
        '
        'lblLoteVino
        '
        Me.lblLoteVino.Location = New System.Drawing.Point(5, 204)
        Me.lblLoteVino.Name = "lblLoteVino"
        Me.lblLoteVino.Size = New System.Drawing.Size(57, 17)
        Me.lblLoteVino.TabIndex = 6
        Me.lblLoteVino.Text = "Lote Vino"
        '
        'AdvIDMaterial
        '
        Me.AdvIDMaterial.EntityName = "Articulo"
        Me.AdvIDMaterial.Location = New System.Drawing.Point(107, 228)
        Me.AdvIDMaterial.Name = "AdvIDMaterial"
        Me.AdvIDMaterial.SecondaryDataFields = "IDArticulo"
        Me.AdvIDMaterial.Size = New System.Drawing.Size(116, 23)
        Me.AdvIDMaterial.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 228)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 17)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Material"
        '
        'AdvIDArticuloVino
        '
        Me.AdvIDArticuloVino.EntityName = "Articulo"
        Me.AdvIDArticuloVino.Location = New System.Drawing.Point(107, 100)
        Me.AdvIDArticuloVino.Name = "AdvIDArticuloVino"
        Me.AdvIDArticuloVino.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticuloVino.Size = New System.Drawing.Size(116, 23)
        Me.AdvIDArticuloVino.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(5, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 17)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Vino"
        '
        'AdvIDDeposito
        '
        Me.AdvIDDeposito.EntityName = "BdgDeposito"
        Me.AdvIDDeposito.Location = New System.Drawing.Point(107, 50)
        Me.AdvIDDeposito.Name = "AdvIDDeposito"
        Me.AdvIDDeposito.SecondaryDataFields = "IDDeposito"
        Me.AdvIDDeposito.Size = New System.Drawing.Size(116, 23)
        Me.AdvIDDeposito.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Depósito"
        '
        'ilstSmallIcons
        '
        Me.ilstSmallIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilstSmallIcons.ImageStream = CType(resources.GetObject("ilstSmallIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstSmallIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(240, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 562)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'tvwTratamientos
        '
        Me.tvwTratamientos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvwTratamientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwTratamientos.ImageList = Me.ilstSmallIcons
        Me.tvwTratamientos.Location = New System.Drawing.Point(245, 0)
        Me.tvwTratamientos.Name = "tvwTratamientos"
        Me.tvwTratamientos.Size = New System.Drawing.Size(427, 562)
        Me.tvwTratamientos.TabIndex = 4
        '
        'mnuOperacion
        '
        Me.mnuOperacion.Icon = CType(resources.GetObject("mnuOperacion.Icon"), System.Drawing.Icon)
        Me.mnuOperacion.Key = "mnuOperacion"
        Me.mnuOperacion.Name = "mnuOperacion"
        Me.mnuOperacion.Text = "Abrir Operación"
        '
        'mnuOperaciones
        '
        Me.mnuOperaciones.CommandManager = Me.UiCommandManager1
        Me.mnuOperaciones.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuContraerTodo1, Me.mnuExpandirTodo1, Me.Separator2, Me.mnuOperacion1})
        Me.mnuOperaciones.Key = "mnuOperaciones"
        '
        'mnuContraerTodo1
        '
        Me.mnuContraerTodo1.Key = "mnuContraerTodo"
        Me.mnuContraerTodo1.Name = "mnuContraerTodo1"
        '
        'mnuExpandirTodo1
        '
        Me.mnuExpandirTodo1.Key = "mnuExpandirTodo"
        Me.mnuExpandirTodo1.Name = "mnuExpandirTodo1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'mnuOperacion1
        '
        Me.mnuOperacion1.Key = "mnuOperacion"
        Me.mnuOperacion1.Name = "mnuOperacion1"
        '
        'mnuContraerTodo
        '
        Me.mnuContraerTodo.Key = "mnuContraerTodo"
        Me.mnuContraerTodo.Name = "mnuContraerTodo"
        Me.mnuContraerTodo.Text = "Contraer todo"
        '
        'mnuExpandirTodo
        '
        Me.mnuExpandirTodo.Key = "mnuExpandirTodo"
        Me.mnuExpandirTodo.Name = "mnuExpandirTodo"
        Me.mnuExpandirTodo.Text = "Expandir todo"
        '
        'BdgArblTratamientos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(680, 646)
        Me.Name = "BdgArblTratamientos"
        Me.Text = "BdgArblTratamientos"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.FraInformacion.ResumeLayout(False)
        Me.FraOpciones.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        CType(Me.mnuOperaciones, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
