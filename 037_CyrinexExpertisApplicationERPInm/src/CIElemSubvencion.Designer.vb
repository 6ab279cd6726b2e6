Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIElemSubvencion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents TxtValorAmortizadoElementoSubHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblValorAmortizadoElementoSubHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtValorAmortizadoElementoSubDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblValorAmortizadoElementoSubDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtValorNetoContableElementoSubHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblValorNetoContableElementoSubHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaAltaSubHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaAltaSubHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDSubvencion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDSubvencion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblIDSubvencion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ClbFechaAltaSubDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaAltaSubDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtValorNetoContableElementoSubDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblValorNetoContableElementoSubDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtValorAmortizadoElementoHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblValorAmortizadoElementoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtValorAmortizadoElementoDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblValorAmortizadoElementoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtValorNetoContableElementoHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblValorNetoContableElementoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaAltaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaAltaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtValorNetoContableElementoDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblValorNetoContableElementoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaAltaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaAltaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblIDElemento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIElemSubvencion))
        Me.TxtValorAmortizadoElementoSubHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblValorAmortizadoElementoSubHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtValorAmortizadoElementoSubDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblValorAmortizadoElementoSubDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtValorNetoContableElementoSubHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblValorNetoContableElementoSubHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaAltaSubHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaAltaSubHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDSubvencion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblIDSubvencion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblIDSubvencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaAltaSubDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaAltaSubDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtValorNetoContableElementoSubDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblValorNetoContableElementoSubDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtValorAmortizadoElementoHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblValorAmortizadoElementoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtValorAmortizadoElementoDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblValorAmortizadoElementoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtValorNetoContableElementoHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblValorNetoContableElementoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaAltaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaAltaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtValorNetoContableElementoDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblValorNetoContableElementoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaAltaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaAltaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblIDElemento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblIDElemento = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblValorAmortizadoElementoSubHasta)
        Me.FilterPanel.Controls.Add(Me.TxtValorAmortizadoElementoSubHasta)
        Me.FilterPanel.Controls.Add(Me.LblValorAmortizadoElementoSubDesde)
        Me.FilterPanel.Controls.Add(Me.TxtValorAmortizadoElementoSubDesde)
        Me.FilterPanel.Controls.Add(Me.LblValorNetoContableElementoSubHasta)
        Me.FilterPanel.Controls.Add(Me.TxtValorNetoContableElementoSubHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaAltaSubHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAltaSubHasta)
        Me.FilterPanel.Controls.Add(Me.LblIDSubvencion)
        Me.FilterPanel.Controls.Add(Me.ULblIDSubvencion)
        Me.FilterPanel.Controls.Add(Me.AdvIDSubvencion)
        Me.FilterPanel.Controls.Add(Me.LblFechaAltaSubDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAltaSubDesde)
        Me.FilterPanel.Controls.Add(Me.LblValorNetoContableElementoSubDesde)
        Me.FilterPanel.Controls.Add(Me.TxtValorNetoContableElementoSubDesde)
        Me.FilterPanel.Controls.Add(Me.LblValorAmortizadoElementoHasta)
        Me.FilterPanel.Controls.Add(Me.TxtValorAmortizadoElementoHasta)
        Me.FilterPanel.Controls.Add(Me.LblValorAmortizadoElementoDesde)
        Me.FilterPanel.Controls.Add(Me.TxtValorAmortizadoElementoDesde)
        Me.FilterPanel.Controls.Add(Me.LblValorNetoContableElementoHasta)
        Me.FilterPanel.Controls.Add(Me.TxtValorNetoContableElementoHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaAltaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAltaHasta)
        Me.FilterPanel.Controls.Add(Me.LblValorNetoContableElementoDesde)
        Me.FilterPanel.Controls.Add(Me.TxtValorNetoContableElementoDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaAltaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAltaDesde)
        Me.FilterPanel.Controls.Add(Me.LblIDElemento)
        Me.FilterPanel.Controls.Add(Me.ULblIDElemento)
        Me.FilterPanel.Controls.Add(Me.AdvIDElemento)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 293)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "ElementoAmortizable"
        Me.Grid.KeyField = "IDElemento"
        Me.Grid.Size = New System.Drawing.Size(688, 293)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vFrmCIElementoSubvencion"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'TxtValorAmortizadoElementoSubHasta
        '
        Me.TxtValorAmortizadoElementoSubHasta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorAmortizadoElementoSubHasta.Location = New System.Drawing.Point(216, 96)
        Me.TxtValorAmortizadoElementoSubHasta.Name = "TxtValorAmortizadoElementoSubHasta"
        Me.TxtValorAmortizadoElementoSubHasta.Size = New System.Drawing.Size(117, 21)
        Me.TxtValorAmortizadoElementoSubHasta.TabIndex = 6
        '
        'LblValorAmortizadoElementoSubHasta
        '
        Me.LblValorAmortizadoElementoSubHasta.Location = New System.Drawing.Point(200, 98)
        Me.LblValorAmortizadoElementoSubHasta.Name = "LblValorAmortizadoElementoSubHasta"
        Me.LblValorAmortizadoElementoSubHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblValorAmortizadoElementoSubHasta.TabIndex = 1
        Me.LblValorAmortizadoElementoSubHasta.Text = "-"
        '
        'TxtValorAmortizadoElementoSubDesde
        '
        Me.TxtValorAmortizadoElementoSubDesde.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorAmortizadoElementoSubDesde.Location = New System.Drawing.Point(80, 96)
        Me.TxtValorAmortizadoElementoSubDesde.Name = "TxtValorAmortizadoElementoSubDesde"
        Me.TxtValorAmortizadoElementoSubDesde.Size = New System.Drawing.Size(117, 21)
        Me.TxtValorAmortizadoElementoSubDesde.TabIndex = 5
        '
        'LblValorAmortizadoElementoSubDesde
        '
        Me.LblValorAmortizadoElementoSubDesde.Location = New System.Drawing.Point(4, 98)
        Me.LblValorAmortizadoElementoSubDesde.Name = "LblValorAmortizadoElementoSubDesde"
        Me.LblValorAmortizadoElementoSubDesde.Size = New System.Drawing.Size(72, 13)
        Me.LblValorAmortizadoElementoSubDesde.TabIndex = 1
        Me.LblValorAmortizadoElementoSubDesde.Text = "Amort Sub."
        '
        'TxtValorNetoContableElementoSubHasta
        '
        Me.TxtValorNetoContableElementoSubHasta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorNetoContableElementoSubHasta.Location = New System.Drawing.Point(216, 71)
        Me.TxtValorNetoContableElementoSubHasta.Name = "TxtValorNetoContableElementoSubHasta"
        Me.TxtValorNetoContableElementoSubHasta.Size = New System.Drawing.Size(117, 21)
        Me.TxtValorNetoContableElementoSubHasta.TabIndex = 4
        '
        'LblValorNetoContableElementoSubHasta
        '
        Me.LblValorNetoContableElementoSubHasta.Location = New System.Drawing.Point(200, 73)
        Me.LblValorNetoContableElementoSubHasta.Name = "LblValorNetoContableElementoSubHasta"
        Me.LblValorNetoContableElementoSubHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblValorNetoContableElementoSubHasta.TabIndex = 1
        Me.LblValorNetoContableElementoSubHasta.Text = "-"
        '
        'ClbFechaAltaSubHasta
        '
        Me.ClbFechaAltaSubHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAltaSubHasta.Location = New System.Drawing.Point(216, 46)
        Me.ClbFechaAltaSubHasta.Name = "ClbFechaAltaSubHasta"
        Me.ClbFechaAltaSubHasta.Size = New System.Drawing.Size(117, 21)
        Me.ClbFechaAltaSubHasta.TabIndex = 2
        '
        'LblFechaAltaSubHasta
        '
        Me.LblFechaAltaSubHasta.Location = New System.Drawing.Point(200, 48)
        Me.LblFechaAltaSubHasta.Name = "LblFechaAltaSubHasta"
        Me.LblFechaAltaSubHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblFechaAltaSubHasta.TabIndex = 1
        Me.LblFechaAltaSubHasta.Text = "-"
        '
        'AdvIDSubvencion
        '
        Me.AdvIDSubvencion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescElemento", Me.ULblIDSubvencion)})
        Me.AdvIDSubvencion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDSubvencion.EntityName = "ElementoAmortizable"
        Me.AdvIDSubvencion.Location = New System.Drawing.Point(80, 21)
        Me.AdvIDSubvencion.Name = "AdvIDSubvencion"
        Me.AdvIDSubvencion.SecondaryDataFields = "IDElemento"
        Me.AdvIDSubvencion.Size = New System.Drawing.Size(117, 23)
        Me.AdvIDSubvencion.TabIndex = 0
        Me.AdvIDSubvencion.ViewName = "vFrmElementoAmortizableSubvencion"
        '
        'ULblIDSubvencion
        '
        Me.ULblIDSubvencion.Location = New System.Drawing.Point(203, 21)
        Me.ULblIDSubvencion.Name = "ULblIDSubvencion"
        Me.ULblIDSubvencion.Size = New System.Drawing.Size(130, 21)
        Me.ULblIDSubvencion.TabIndex = 1
        '
        'LblIDSubvencion
        '
        Me.LblIDSubvencion.Location = New System.Drawing.Point(4, 23)
        Me.LblIDSubvencion.Name = "LblIDSubvencion"
        Me.LblIDSubvencion.Size = New System.Drawing.Size(73, 13)
        Me.LblIDSubvencion.TabIndex = 1
        Me.LblIDSubvencion.Text = "Subvención"
        '
        'ClbFechaAltaSubDesde
        '
        Me.ClbFechaAltaSubDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAltaSubDesde.Location = New System.Drawing.Point(80, 46)
        Me.ClbFechaAltaSubDesde.Name = "ClbFechaAltaSubDesde"
        Me.ClbFechaAltaSubDesde.Size = New System.Drawing.Size(117, 21)
        Me.ClbFechaAltaSubDesde.TabIndex = 1
        '
        'LblFechaAltaSubDesde
        '
        Me.LblFechaAltaSubDesde.Location = New System.Drawing.Point(4, 48)
        Me.LblFechaAltaSubDesde.Name = "LblFechaAltaSubDesde"
        Me.LblFechaAltaSubDesde.Size = New System.Drawing.Size(73, 13)
        Me.LblFechaAltaSubDesde.TabIndex = 1
        Me.LblFechaAltaSubDesde.Text = "F. Alta Sub."
        '
        'TxtValorNetoContableElementoSubDesde
        '
        Me.TxtValorNetoContableElementoSubDesde.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorNetoContableElementoSubDesde.Location = New System.Drawing.Point(80, 71)
        Me.TxtValorNetoContableElementoSubDesde.Name = "TxtValorNetoContableElementoSubDesde"
        Me.TxtValorNetoContableElementoSubDesde.Size = New System.Drawing.Size(117, 21)
        Me.TxtValorNetoContableElementoSubDesde.TabIndex = 3
        '
        'LblValorNetoContableElementoSubDesde
        '
        Me.LblValorNetoContableElementoSubDesde.Location = New System.Drawing.Point(4, 73)
        Me.LblValorNetoContableElementoSubDesde.Name = "LblValorNetoContableElementoSubDesde"
        Me.LblValorNetoContableElementoSubDesde.Size = New System.Drawing.Size(63, 13)
        Me.LblValorNetoContableElementoSubDesde.TabIndex = 1
        Me.LblValorNetoContableElementoSubDesde.Text = "Neto Sub."
        '
        'TxtValorAmortizadoElementoHasta
        '
        Me.TxtValorAmortizadoElementoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorAmortizadoElementoHasta.Location = New System.Drawing.Point(564, 96)
        Me.TxtValorAmortizadoElementoHasta.Name = "TxtValorAmortizadoElementoHasta"
        Me.TxtValorAmortizadoElementoHasta.Size = New System.Drawing.Size(117, 21)
        Me.TxtValorAmortizadoElementoHasta.TabIndex = 13
        '
        'LblValorAmortizadoElementoHasta
        '
        Me.LblValorAmortizadoElementoHasta.Location = New System.Drawing.Point(548, 98)
        Me.LblValorAmortizadoElementoHasta.Name = "LblValorAmortizadoElementoHasta"
        Me.LblValorAmortizadoElementoHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblValorAmortizadoElementoHasta.TabIndex = 1
        Me.LblValorAmortizadoElementoHasta.Text = "-"
        '
        'TxtValorAmortizadoElementoDesde
        '
        Me.TxtValorAmortizadoElementoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorAmortizadoElementoDesde.Location = New System.Drawing.Point(424, 96)
        Me.TxtValorAmortizadoElementoDesde.Name = "TxtValorAmortizadoElementoDesde"
        Me.TxtValorAmortizadoElementoDesde.Size = New System.Drawing.Size(117, 21)
        Me.TxtValorAmortizadoElementoDesde.TabIndex = 12
        '
        'LblValorAmortizadoElementoDesde
        '
        Me.LblValorAmortizadoElementoDesde.Location = New System.Drawing.Point(352, 98)
        Me.LblValorAmortizadoElementoDesde.Name = "LblValorAmortizadoElementoDesde"
        Me.LblValorAmortizadoElementoDesde.Size = New System.Drawing.Size(72, 13)
        Me.LblValorAmortizadoElementoDesde.TabIndex = 1
        Me.LblValorAmortizadoElementoDesde.Text = "Amortizado"
        '
        'TxtValorNetoContableElementoHasta
        '
        Me.TxtValorNetoContableElementoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorNetoContableElementoHasta.Location = New System.Drawing.Point(564, 71)
        Me.TxtValorNetoContableElementoHasta.Name = "TxtValorNetoContableElementoHasta"
        Me.TxtValorNetoContableElementoHasta.Size = New System.Drawing.Size(117, 21)
        Me.TxtValorNetoContableElementoHasta.TabIndex = 11
        '
        'LblValorNetoContableElementoHasta
        '
        Me.LblValorNetoContableElementoHasta.Location = New System.Drawing.Point(548, 73)
        Me.LblValorNetoContableElementoHasta.Name = "LblValorNetoContableElementoHasta"
        Me.LblValorNetoContableElementoHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblValorNetoContableElementoHasta.TabIndex = 1
        Me.LblValorNetoContableElementoHasta.Text = "-"
        '
        'ClbFechaAltaHasta
        '
        Me.ClbFechaAltaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAltaHasta.Location = New System.Drawing.Point(563, 46)
        Me.ClbFechaAltaHasta.Name = "ClbFechaAltaHasta"
        Me.ClbFechaAltaHasta.Size = New System.Drawing.Size(117, 21)
        Me.ClbFechaAltaHasta.TabIndex = 9
        '
        'LblFechaAltaHasta
        '
        Me.LblFechaAltaHasta.Location = New System.Drawing.Point(548, 48)
        Me.LblFechaAltaHasta.Name = "LblFechaAltaHasta"
        Me.LblFechaAltaHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblFechaAltaHasta.TabIndex = 1
        Me.LblFechaAltaHasta.Text = "-"
        '
        'TxtValorNetoContableElementoDesde
        '
        Me.TxtValorNetoContableElementoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.TxtValorNetoContableElementoDesde.Location = New System.Drawing.Point(424, 71)
        Me.TxtValorNetoContableElementoDesde.Name = "TxtValorNetoContableElementoDesde"
        Me.TxtValorNetoContableElementoDesde.Size = New System.Drawing.Size(117, 21)
        Me.TxtValorNetoContableElementoDesde.TabIndex = 10
        '
        'LblValorNetoContableElementoDesde
        '
        Me.LblValorNetoContableElementoDesde.Location = New System.Drawing.Point(352, 73)
        Me.LblValorNetoContableElementoDesde.Name = "LblValorNetoContableElementoDesde"
        Me.LblValorNetoContableElementoDesde.Size = New System.Drawing.Size(33, 13)
        Me.LblValorNetoContableElementoDesde.TabIndex = 1
        Me.LblValorNetoContableElementoDesde.Text = "Neto"
        '
        'ClbFechaAltaDesde
        '
        Me.ClbFechaAltaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAltaDesde.Location = New System.Drawing.Point(424, 46)
        Me.ClbFechaAltaDesde.Name = "ClbFechaAltaDesde"
        Me.ClbFechaAltaDesde.Size = New System.Drawing.Size(117, 21)
        Me.ClbFechaAltaDesde.TabIndex = 8
        '
        'LblFechaAltaDesde
        '
        Me.LblFechaAltaDesde.Location = New System.Drawing.Point(352, 48)
        Me.LblFechaAltaDesde.Name = "LblFechaAltaDesde"
        Me.LblFechaAltaDesde.Size = New System.Drawing.Size(66, 13)
        Me.LblFechaAltaDesde.TabIndex = 1
        Me.LblFechaAltaDesde.Text = "Fecha Alta"
        '
        'AdvIDElemento
        '
        Me.AdvIDElemento.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescElemento", Me.ULblIDElemento)})
        Me.AdvIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDElemento.EntityName = "ElementoAmortizable"
        Me.AdvIDElemento.Location = New System.Drawing.Point(424, 21)
        Me.AdvIDElemento.Name = "AdvIDElemento"
        Me.AdvIDElemento.SecondaryDataFields = "IDElemento"
        Me.AdvIDElemento.Size = New System.Drawing.Size(117, 23)
        Me.AdvIDElemento.TabIndex = 7
        Me.AdvIDElemento.ViewName = "vFrmElementoAmortizableNoSubvencion"
        '
        'ULblIDElemento
        '
        Me.ULblIDElemento.Location = New System.Drawing.Point(551, 21)
        Me.ULblIDElemento.Name = "ULblIDElemento"
        Me.ULblIDElemento.Size = New System.Drawing.Size(129, 21)
        Me.ULblIDElemento.TabIndex = 1
        '
        'LblIDElemento
        '
        Me.LblIDElemento.Location = New System.Drawing.Point(352, 23)
        Me.LblIDElemento.Name = "LblIDElemento"
        Me.LblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblIDElemento.TabIndex = 1
        Me.LblIDElemento.Text = "Elemento"
        '
        'CIElemSubvencion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "ElementoAmortizable"
        Me.KeyField = "IDElemento"
        Me.Name = "CIElemSubvencion"
        Me.ViewName = "vFrmCIElementoSubvencion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
