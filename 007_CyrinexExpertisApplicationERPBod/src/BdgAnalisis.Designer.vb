Option Explicit On
Option Strict On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosGenerales
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.Bodega.BusinessProcess.LineasAnalisis
Imports Cyrinex.Expertis.Application.ERP.BodegaCampo.BusinessProcess

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgAnalisis
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgAnalisis))
        Dim GrdMeses_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbAno_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdVariables_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbEstadoNew_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbAnalisisNew_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.SplMain = New System.Windows.Forms.SplitContainer
        Me.GrdMeses = New Cyrinex.Expertis.Engine.UI.Grid
        Me.SplFiltrosAnalisis = New System.Windows.Forms.SplitContainer
        Me.BdgGrafVar = New Cyrinex.Expertis.Application.ERP.Bodega.BdgGraf
        Me.FrmCriteriosGraf = New System.Windows.Forms.GroupBox
        Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCmbOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnVariables = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblVariable = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvVariable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescVariable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvOrigen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescOrigen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblAno = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbAno = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FrmAnalisisSel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdVariables = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlDatosAnalisis = New System.Windows.Forms.Panel
        Me.CmbEstadoNew = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstadoNew = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblNuevo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipoAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodigoFossUva = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodigoFossUva = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDAnalisis = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnNuevo = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnBorrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ClbFechaAnalisis = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CmbAnalisisNew = New Cyrinex.Expertis.Engine.UI.ComboBox
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).SuspendLayout()
        Me.SplMain.Panel1.SuspendLayout()
        Me.SplMain.Panel2.SuspendLayout()
        Me.SplMain.SuspendLayout()
        CType(Me.GrdMeses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplFiltrosAnalisis.Panel1.SuspendLayout()
        Me.SplFiltrosAnalisis.Panel2.SuspendLayout()
        Me.SplFiltrosAnalisis.SuspendLayout()
        CType(Me.BdgGrafVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCriteriosGraf.SuspendLayout()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbAno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrmAnalisisSel, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.GrdVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDatosAnalisis.SuspendLayout()
        CType(Me.CmbEstadoNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbAnalisisNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        CheckAll.Text = ""
        '
        'UncheckAll
        '
        UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        ClearFilter.Text = ""
        '
        'Export
        '
        Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.SplMain)
        Me.MainPanel.Size = New System.Drawing.Size(861, 535)
        '
        'ExecuteActions
        '
        ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(861, 535)
        '
        'SplMain
        '
        Me.SplMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplMain.Location = New System.Drawing.Point(0, 0)
        Me.SplMain.Name = "SplMain"
        Me.SplMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplMain.Panel1
        '
        Me.SplMain.Panel1.Controls.Add(Me.GrdMeses)
        '
        'SplMain.Panel2
        '
        Me.SplMain.Panel2.Controls.Add(Me.SplFiltrosAnalisis)
        Me.SplMain.Size = New System.Drawing.Size(861, 535)
        Me.SplMain.SplitterDistance = 209
        Me.SplMain.TabIndex = 0
        '
        'GrdMeses
        '
        Me.GrdMeses.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdMeses.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdMeses.AlternatingColors = True
        GrdMeses_DesignTimeLayout.LayoutString = resources.GetString("GrdMeses_DesignTimeLayout.LayoutString")
        Me.GrdMeses.DesignTimeLayout = GrdMeses_DesignTimeLayout
        Me.GrdMeses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMeses.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdMeses.EntityName = Nothing
        Me.GrdMeses.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdMeses.Location = New System.Drawing.Point(0, 0)
        Me.GrdMeses.Name = "GrdMeses"
        Me.GrdMeses.PrimaryDataFields = Nothing
        Me.GrdMeses.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OnePrimaryToManySecondary
        Me.GrdMeses.SecondaryDataFields = Nothing
        Me.GrdMeses.Size = New System.Drawing.Size(861, 209)
        Me.GrdMeses.TabIndex = 0
        Me.GrdMeses.ViewName = Nothing
        '
        'SplFiltrosAnalisis
        '
        Me.SplFiltrosAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplFiltrosAnalisis.Location = New System.Drawing.Point(0, 0)
        Me.SplFiltrosAnalisis.Name = "SplFiltrosAnalisis"
        '
        'SplFiltrosAnalisis.Panel1
        '
        Me.SplFiltrosAnalisis.Panel1.Controls.Add(Me.BdgGrafVar)
        Me.SplFiltrosAnalisis.Panel1.Controls.Add(Me.FrmCriteriosGraf)
        '
        'SplFiltrosAnalisis.Panel2
        '
        Me.SplFiltrosAnalisis.Panel2.Controls.Add(Me.FrmAnalisisSel)
        Me.SplFiltrosAnalisis.Size = New System.Drawing.Size(861, 322)
        Me.SplFiltrosAnalisis.SplitterDistance = 409
        Me.SplFiltrosAnalisis.TabIndex = 0
        '
        'BdgGrafVar
        '
        Me.BdgGrafVar.Cursor = System.Windows.Forms.Cursors.Cross
        Me.BdgGrafVar.Data = Nothing
        Me.BdgGrafVar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BdgGrafVar.Enabled = False
        Me.BdgGrafVar.Location = New System.Drawing.Point(0, 168)
        Me.BdgGrafVar.Name = "BdgGrafVar"
        Me.BdgGrafVar.Size = New System.Drawing.Size(409, 154)
        Me.BdgGrafVar.TabIndex = 15
        Me.BdgGrafVar.TabStop = False
        Me.BdgGrafVar.Text = Nothing
        Me.BdgGrafVar.Variable = "y"
        '
        'FrmCriteriosGraf
        '
        Me.FrmCriteriosGraf.Controls.Add(Me.CmbEstado)
        Me.FrmCriteriosGraf.Controls.Add(Me.LblEstado)
        Me.FrmCriteriosGraf.Controls.Add(Me.CmbOrigen)
        Me.FrmCriteriosGraf.Controls.Add(Me.LblCmbOrigen)
        Me.FrmCriteriosGraf.Controls.Add(Me.BtnVariables)
        Me.FrmCriteriosGraf.Controls.Add(Me.LblVariable)
        Me.FrmCriteriosGraf.Controls.Add(Me.LblOrigen)
        Me.FrmCriteriosGraf.Controls.Add(Me.AdvVariable)
        Me.FrmCriteriosGraf.Controls.Add(Me.AdvOrigen)
        Me.FrmCriteriosGraf.Controls.Add(Me.ULblDescVariable)
        Me.FrmCriteriosGraf.Controls.Add(Me.ULblDescOrigen)
        Me.FrmCriteriosGraf.Controls.Add(Me.LblAno)
        Me.FrmCriteriosGraf.Controls.Add(Me.CmbAno)
        Me.FrmCriteriosGraf.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCriteriosGraf.Location = New System.Drawing.Point(0, 0)
        Me.FrmCriteriosGraf.Name = "FrmCriteriosGraf"
        Me.FrmCriteriosGraf.Size = New System.Drawing.Size(409, 168)
        Me.FrmCriteriosGraf.TabIndex = 14
        Me.FrmCriteriosGraf.TabStop = False
        Me.FrmCriteriosGraf.Text = "Criterios de selección"
        '
        'CmbEstado
        '
        CmbEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
        Me.CmbEstado.DesignTimeLayout = CmbEstado_DesignTimeLayout
        Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstado.DisplayMember = "Text"
        Me.CmbEstado.Location = New System.Drawing.Point(114, 74)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.SelectedIndex = -1
        Me.CmbEstado.SelectedItem = Nothing
        Me.CmbEstado.Size = New System.Drawing.Size(103, 21)
        Me.CmbEstado.TabIndex = 2
        Me.CmbEstado.ValueMember = "Value"
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(26, 78)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblEstado.TabIndex = 15
        Me.LblEstado.Text = "Estado"
        '
        'CmbOrigen
        '
        Me.CmbOrigen.ComboStyle = Janus.Windows.GridEX.ComboStyle.List
        CmbOrigen_DesignTimeLayout.LayoutString = resources.GetString("CmbOrigen_DesignTimeLayout.LayoutString")
        Me.CmbOrigen.DesignTimeLayout = CmbOrigen_DesignTimeLayout
        Me.CmbOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.CmbOrigen.DisplayMember = "Text"
        Me.CmbOrigen.Location = New System.Drawing.Point(114, 20)
        Me.CmbOrigen.Name = "CmbOrigen"
        Me.CmbOrigen.SelectedIndex = -1
        Me.CmbOrigen.SelectedItem = Nothing
        Me.CmbOrigen.Size = New System.Drawing.Size(103, 21)
        Me.CmbOrigen.TabIndex = 0
        Me.CmbOrigen.ValueMember = "Value"
        '
        'LblCmbOrigen
        '
        Me.LblCmbOrigen.Location = New System.Drawing.Point(26, 24)
        Me.LblCmbOrigen.Name = "LblCmbOrigen"
        Me.LblCmbOrigen.Size = New System.Drawing.Size(45, 13)
        Me.LblCmbOrigen.TabIndex = 13
        Me.LblCmbOrigen.Text = "Origen"
        '
        'BtnVariables
        '
        Me.BtnVariables.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Toggle
        Me.BtnVariables.Icon = CType(resources.GetObject("BtnVariables.Icon"), System.Drawing.Icon)
        Me.BtnVariables.Location = New System.Drawing.Point(3, 129)
        Me.BtnVariables.Name = "BtnVariables"
        Me.BtnVariables.Size = New System.Drawing.Size(34, 32)
        Me.BtnVariables.TabIndex = 12
        '
        'LblVariable
        '
        Me.LblVariable.Location = New System.Drawing.Point(41, 134)
        Me.LblVariable.Name = "LblVariable"
        Me.LblVariable.Size = New System.Drawing.Size(53, 13)
        Me.LblVariable.TabIndex = 11
        Me.LblVariable.Text = "Variable"
        '
        'LblOrigen
        '
        Me.LblOrigen.Location = New System.Drawing.Point(26, 50)
        Me.LblOrigen.Name = "LblOrigen"
        Me.LblOrigen.Size = New System.Drawing.Size(45, 13)
        Me.LblOrigen.TabIndex = 3
        Me.LblOrigen.Text = "Origen"
        '
        'AdvVariable
        '
        Me.AdvVariable.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescVariable", Me.ULblDescVariable)})
        Me.AdvVariable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvVariable.Enabled = False
        Me.AdvVariable.EntityName = "BdgVariable"
        Me.AdvVariable.Location = New System.Drawing.Point(114, 129)
        Me.AdvVariable.Name = "AdvVariable"
        Me.AdvVariable.SecondaryDataFields = "IDVariable"
        Me.AdvVariable.Size = New System.Drawing.Size(103, 23)
        Me.AdvVariable.TabIndex = 4
        '
        'ULblDescVariable
        '
        Me.ULblDescVariable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ULblDescVariable.Location = New System.Drawing.Point(224, 131)
        Me.ULblDescVariable.Name = "ULblDescVariable"
        Me.ULblDescVariable.Size = New System.Drawing.Size(179, 18)
        Me.ULblDescVariable.TabIndex = 10
        '
        'AdvOrigen
        '
        Me.AdvOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrigen.Location = New System.Drawing.Point(114, 45)
        Me.AdvOrigen.Name = "AdvOrigen"
        Me.AdvOrigen.Size = New System.Drawing.Size(103, 23)
        Me.AdvOrigen.TabIndex = 1
        '
        'ULblDescOrigen
        '
        Me.ULblDescOrigen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ULblDescOrigen.Location = New System.Drawing.Point(223, 47)
        Me.ULblDescOrigen.Name = "ULblDescOrigen"
        Me.ULblDescOrigen.Size = New System.Drawing.Size(180, 18)
        Me.ULblDescOrigen.TabIndex = 1
        '
        'LblAno
        '
        Me.LblAno.Location = New System.Drawing.Point(26, 106)
        Me.LblAno.Name = "LblAno"
        Me.LblAno.Size = New System.Drawing.Size(29, 13)
        Me.LblAno.TabIndex = 4
        Me.LblAno.Text = "Año"
        '
        'CmbAno
        '
        Me.CmbAno.ComboStyle = Janus.Windows.GridEX.ComboStyle.List
        CmbAno_DesignTimeLayout.LayoutString = resources.GetString("CmbAno_DesignTimeLayout.LayoutString")
        Me.CmbAno.DesignTimeLayout = CmbAno_DesignTimeLayout
        Me.CmbAno.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAno.DisplayMember = "Vendimia"
        Me.CmbAno.Location = New System.Drawing.Point(114, 102)
        Me.CmbAno.MaxLength = 4
        Me.CmbAno.Name = "CmbAno"
        Me.CmbAno.SelectedIndex = -1
        Me.CmbAno.SelectedItem = Nothing
        Me.CmbAno.Size = New System.Drawing.Size(103, 21)
        Me.CmbAno.TabIndex = 3
        Me.CmbAno.ValueMember = "Vendimia"
        '
        'FrmAnalisisSel
        '
        Me.FrmAnalisisSel.Controls.Add(Me.GrdVariables)
        Me.FrmAnalisisSel.Controls.Add(Me.PnlDatosAnalisis)
        Me.FrmAnalisisSel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmAnalisisSel.Enabled = False
        Me.FrmAnalisisSel.Location = New System.Drawing.Point(0, 0)
        Me.FrmAnalisisSel.Name = "FrmAnalisisSel"
        Me.FrmAnalisisSel.Size = New System.Drawing.Size(448, 322)
        Me.FrmAnalisisSel.TabIndex = 18
        Me.FrmAnalisisSel.TabStop = False
        Me.FrmAnalisisSel.Text = "Análisis seleccionado"
        '
        'GrdVariables
        '
        Me.GrdVariables.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVariable", "BdgVariable", "IDVariable", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Abreviatura", "Abreviatura"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVariable", "DescVariable"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoVariable", "TipoVariable"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Lista", "Lista"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("UdMedida", "UdMedida"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Minimo", "Minimo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Maximo", "Maximo")}))})
        GrdVariables_DesignTimeLayout.LayoutString = resources.GetString("GrdVariables_DesignTimeLayout.LayoutString")
        Me.GrdVariables.DesignTimeLayout = GrdVariables_DesignTimeLayout
        Me.GrdVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdVariables.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdVariables.EntityName = Nothing
        Me.GrdVariables.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdVariables.Location = New System.Drawing.Point(3, 133)
        Me.GrdVariables.Name = "GrdVariables"
        Me.GrdVariables.PrimaryDataFields = Nothing
        Me.GrdVariables.SecondaryDataFields = Nothing
        Me.GrdVariables.Size = New System.Drawing.Size(442, 186)
        Me.GrdVariables.TabIndex = 5
        Me.GrdVariables.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdVariables.ViewName = Nothing
        '
        'PnlDatosAnalisis
        '
        Me.PnlDatosAnalisis.Controls.Add(Me.CmbEstadoNew)
        Me.PnlDatosAnalisis.Controls.Add(Me.LblEstadoNew)
        Me.PnlDatosAnalisis.Controls.Add(Me.LblNuevo)
        Me.PnlDatosAnalisis.Controls.Add(Me.LblFecha)
        Me.PnlDatosAnalisis.Controls.Add(Me.LblTipoAnalisis)
        Me.PnlDatosAnalisis.Controls.Add(Me.txtCodigoFossUva)
        Me.PnlDatosAnalisis.Controls.Add(Me.lblCodigoFossUva)
        Me.PnlDatosAnalisis.Controls.Add(Me.TxtIDAnalisis)
        Me.PnlDatosAnalisis.Controls.Add(Me.BtnNuevo)
        Me.PnlDatosAnalisis.Controls.Add(Me.BtnBorrar)
        Me.PnlDatosAnalisis.Controls.Add(Me.ClbFechaAnalisis)
        Me.PnlDatosAnalisis.Controls.Add(Me.CmbAnalisisNew)
        Me.PnlDatosAnalisis.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDatosAnalisis.Location = New System.Drawing.Point(3, 17)
        Me.PnlDatosAnalisis.Name = "PnlDatosAnalisis"
        Me.PnlDatosAnalisis.Size = New System.Drawing.Size(442, 116)
        Me.PnlDatosAnalisis.TabIndex = 12
        '
        'CmbEstadoNew
        '
        CmbEstadoNew_DesignTimeLayout.LayoutString = resources.GetString("CmbEstadoNew_DesignTimeLayout.LayoutString")
        Me.CmbEstadoNew.DesignTimeLayout = CmbEstadoNew_DesignTimeLayout
        Me.CmbEstadoNew.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoNew.DisplayMember = "Text"
        Me.CmbEstadoNew.Location = New System.Drawing.Point(68, 35)
        Me.CmbEstadoNew.Name = "CmbEstadoNew"
        Me.CmbEstadoNew.SelectedIndex = -1
        Me.CmbEstadoNew.SelectedItem = Nothing
        Me.CmbEstadoNew.Size = New System.Drawing.Size(106, 21)
        Me.CmbEstadoNew.TabIndex = 20
        Me.CmbEstadoNew.ValueMember = "Value"
        '
        'LblEstadoNew
        '
        Me.LblEstadoNew.Location = New System.Drawing.Point(12, 38)
        Me.LblEstadoNew.Name = "LblEstadoNew"
        Me.LblEstadoNew.Size = New System.Drawing.Size(45, 13)
        Me.LblEstadoNew.TabIndex = 21
        Me.LblEstadoNew.Text = "Estado"
        '
        'LblNuevo
        '
        Me.LblNuevo.Location = New System.Drawing.Point(12, 91)
        Me.LblNuevo.Name = "LblNuevo"
        Me.LblNuevo.Size = New System.Drawing.Size(43, 13)
        Me.LblNuevo.TabIndex = 19
        Me.LblNuevo.Text = "Nuevo"
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(12, 65)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(40, 13)
        Me.LblFecha.TabIndex = 18
        Me.LblFecha.Text = "Fecha"
        '
        'LblTipoAnalisis
        '
        Me.LblTipoAnalisis.Location = New System.Drawing.Point(12, 15)
        Me.LblTipoAnalisis.Name = "LblTipoAnalisis"
        Me.LblTipoAnalisis.Size = New System.Drawing.Size(31, 13)
        Me.LblTipoAnalisis.TabIndex = 17
        Me.LblTipoAnalisis.Text = "Tipo"
        '
        'txtCodigoFossUva
        '
        Me.txtCodigoFossUva.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoFossUva.Enabled = False
        Me.txtCodigoFossUva.Location = New System.Drawing.Point(343, 11)
        Me.txtCodigoFossUva.Name = "txtCodigoFossUva"
        Me.txtCodigoFossUva.Size = New System.Drawing.Size(90, 21)
        Me.txtCodigoFossUva.TabIndex = 16
        '
        'lblCodigoFossUva
        '
        Me.lblCodigoFossUva.Location = New System.Drawing.Point(252, 15)
        Me.lblCodigoFossUva.Name = "lblCodigoFossUva"
        Me.lblCodigoFossUva.Size = New System.Drawing.Size(85, 13)
        Me.lblCodigoFossUva.TabIndex = 15
        Me.lblCodigoFossUva.Text = "Cód Foss Uva"
        '
        'TxtIDAnalisis
        '
        Me.TxtIDAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDAnalisis.Enabled = False
        Me.TxtIDAnalisis.Location = New System.Drawing.Point(68, 11)
        Me.TxtIDAnalisis.Name = "TxtIDAnalisis"
        Me.TxtIDAnalisis.Size = New System.Drawing.Size(106, 21)
        Me.TxtIDAnalisis.TabIndex = 14
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNuevo.Enabled = False
        Me.BtnNuevo.Icon = CType(resources.GetObject("BtnNuevo.Icon"), System.Drawing.Icon)
        Me.BtnNuevo.Location = New System.Drawing.Point(358, 77)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(34, 32)
        Me.BtnNuevo.TabIndex = 9
        '
        'BtnBorrar
        '
        Me.BtnBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnBorrar.Enabled = False
        Me.BtnBorrar.Icon = CType(resources.GetObject("BtnBorrar.Icon"), System.Drawing.Icon)
        Me.BtnBorrar.Location = New System.Drawing.Point(399, 77)
        Me.BtnBorrar.Name = "BtnBorrar"
        Me.BtnBorrar.Size = New System.Drawing.Size(34, 32)
        Me.BtnBorrar.TabIndex = 10
        '
        'ClbFechaAnalisis
        '
        Me.ClbFechaAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAnalisis.Enabled = False
        Me.ClbFechaAnalisis.Location = New System.Drawing.Point(68, 62)
        Me.ClbFechaAnalisis.Name = "ClbFechaAnalisis"
        Me.ClbFechaAnalisis.Nullable = False
        Me.ClbFechaAnalisis.Size = New System.Drawing.Size(106, 21)
        Me.ClbFechaAnalisis.TabIndex = 12
        '
        'CmbAnalisisNew
        '
        Me.CmbAnalisisNew.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbAnalisisNew.ComboStyle = Janus.Windows.GridEX.ComboStyle.List
        CmbAnalisisNew_DesignTimeLayout.LayoutString = resources.GetString("CmbAnalisisNew_DesignTimeLayout.LayoutString")
        Me.CmbAnalisisNew.DesignTimeLayout = CmbAnalisisNew_DesignTimeLayout
        Me.CmbAnalisisNew.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAnalisisNew.DisplayMember = "DescAnalisis"
        Me.CmbAnalisisNew.Enabled = False
        Me.CmbAnalisisNew.Location = New System.Drawing.Point(68, 87)
        Me.CmbAnalisisNew.Name = "CmbAnalisisNew"
        Me.CmbAnalisisNew.SelectedIndex = -1
        Me.CmbAnalisisNew.SelectedItem = Nothing
        Me.CmbAnalisisNew.Size = New System.Drawing.Size(283, 21)
        Me.CmbAnalisisNew.TabIndex = 13
        Me.CmbAnalisisNew.ValueMember = "IDAnalisis"
        '
        'BdgAnalisis
        '
        Me.AllowDynamicFilter = False
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 623)
        Me.Name = "BdgAnalisis"
        Me.Text = "BdgAnalisis"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).ResumeLayout(False)
        Me.SplMain.Panel1.ResumeLayout(False)
        Me.SplMain.Panel2.ResumeLayout(False)
        Me.SplMain.ResumeLayout(False)
        CType(Me.GrdMeses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplFiltrosAnalisis.Panel1.ResumeLayout(False)
        Me.SplFiltrosAnalisis.Panel2.ResumeLayout(False)
        Me.SplFiltrosAnalisis.ResumeLayout(False)
        CType(Me.BdgGrafVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCriteriosGraf.ResumeLayout(False)
        Me.FrmCriteriosGraf.PerformLayout()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbAno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmAnalisisSel.ResumeLayout(False)
        CType(Me.GrdVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDatosAnalisis.ResumeLayout(False)
        Me.PnlDatosAnalisis.PerformLayout()
        CType(Me.CmbEstadoNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbAnalisisNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplMain As System.Windows.Forms.SplitContainer
    Friend WithEvents GrdMeses As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplFiltrosAnalisis As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmCriteriosGraf As System.Windows.Forms.GroupBox
    Friend WithEvents BtnVariables As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblVariable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvVariable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescVariable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblAno As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbAno As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ULblDescOrigen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvOrigen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmAnalisisSel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdVariables As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlDatosAnalisis As System.Windows.Forms.Panel
    Friend WithEvents txtCodigoFossUva As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodigoFossUva As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDAnalisis As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnNuevo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnBorrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ClbFechaAnalisis As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CmbAnalisisNew As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents BdgGrafVar As Cyrinex.Expertis.Application.ERP.Bodega.BdgGraf
    Friend WithEvents LblCmbOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNuevo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbEstadoNew As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEstadoNew As Cyrinex.Expertis.Engine.UI.Label

End Class
