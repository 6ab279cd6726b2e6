Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIAmortizSimu
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents TxtDescElemento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvIDActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDGAmortiz As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvInmovilizado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ChkMostrarAjuste As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkMostrarPlus As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkPdteSi As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblDescElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDGAmortiz As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblInmovilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalPdteA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiEjContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEjContable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents NtbTotalPdteA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvEjContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaPropuesta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaPropuesta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ChkCalcularAjustes As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CmbAmortizarPor As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblAmortizarPor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmInformacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlCriterios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlInfoCalculo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmCalculo As Cyrinex.Expertis.Engine.UI.Frame

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbAmortizarPor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIAmortizSimu))
        Me.TxtDescElemento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AdvIDActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDGAmortiz = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvInmovilizado = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ChkMostrarAjuste = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkMostrarPlus = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkPdteSi = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblDescElemento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIDActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIDElemento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIDGAmortiz = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblInmovilizado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblTotalPdteA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblEjContable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.NtbTotalPdteA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.AdvEjContable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblFechaPropuesta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaPropuesta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ChkCalcularAjustes = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.CmbAmortizarPor = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblAmortizarPor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmInformacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PnlCriterios = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.PnlInfoCalculo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrmCalculo = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbAmortizarPor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmInformacion.SuspendLayout()
        Me.PnlCriterios.suspendlayout()
        Me.PnlInfoCalculo.suspendlayout()
        Me.FrmCalculo.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.PnlInfoCalculo)
        Me.FilterPanel.Controls.Add(Me.PnlCriterios)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 221)
        Me.FilterPanel.Size = New System.Drawing.Size(704, 200)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(704, 221)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cuota", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Ajuste", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca3", "Pdte. Plus. A", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "ElementoAmortizable"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDElemento"
        Me.Grid.Size = New System.Drawing.Size(704, 221)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vfrmCIAmortizSimu"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(704, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 421)
        '
        'TxtDescElemento
        '
        Me.TxtDescElemento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescElemento.Location = New System.Drawing.Point(104, 32)
        Me.TxtDescElemento.Name = "TxtDescElemento"
        Me.TxtDescElemento.Size = New System.Drawing.Size(160, 21)
        Me.TxtDescElemento.TabIndex = 1
        '
        'AdvIDActivo
        '
        Me.AdvIDActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDActivo.EntityName = "Activo"
        Me.AdvIDActivo.Location = New System.Drawing.Point(104, 104)
        Me.AdvIDActivo.Name = "AdvIDActivo"
        Me.AdvIDActivo.SecondaryDataFields = "IDActivo"
        Me.AdvIDActivo.Size = New System.Drawing.Size(160, 23)
        Me.AdvIDActivo.TabIndex = 4
        '
        'AdvIDElemento
        '
        Me.AdvIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDElemento.EntityName = "ElementoAmortizable"
        Me.AdvIDElemento.Location = New System.Drawing.Point(104, 8)
        Me.AdvIDElemento.Name = "AdvIDElemento"
        Me.AdvIDElemento.SecondaryDataFields = "IDElemento"
        Me.AdvIDElemento.Size = New System.Drawing.Size(160, 23)
        Me.AdvIDElemento.TabIndex = 0
        '
        'AdvIDGAmortiz
        '
        Me.AdvIDGAmortiz.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDGAmortiz.EntityName = "GrupoAmortizacion"
        Me.AdvIDGAmortiz.Location = New System.Drawing.Point(104, 56)
        Me.AdvIDGAmortiz.Name = "AdvIDGAmortiz"
        Me.AdvIDGAmortiz.SecondaryDataFields = "IDGrupoAmortiz"
        Me.AdvIDGAmortiz.Size = New System.Drawing.Size(160, 23)
        Me.AdvIDGAmortiz.TabIndex = 2
        '
        'AdvInmovilizado
        '
        Me.AdvInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvInmovilizado.EntityName = "Inmovilizado"
        Me.AdvInmovilizado.Location = New System.Drawing.Point(104, 80)
        Me.AdvInmovilizado.Name = "AdvInmovilizado"
        Me.AdvInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.AdvInmovilizado.Size = New System.Drawing.Size(160, 23)
        Me.AdvInmovilizado.TabIndex = 3
        '
        'ChkMostrarAjuste
        '
        Me.ChkMostrarAjuste.Location = New System.Drawing.Point(264, 72)
        Me.ChkMostrarAjuste.Name = "ChkMostrarAjuste"
        Me.ChkMostrarAjuste.Size = New System.Drawing.Size(134, 21)
        Me.ChkMostrarAjuste.TabIndex = 12
        Me.ChkMostrarAjuste.Text = "Mostrar Ajustes"
        '
        'ChkMostrarPlus
        '
        Me.ChkMostrarPlus.Location = New System.Drawing.Point(264, 40)
        Me.ChkMostrarPlus.Name = "ChkMostrarPlus"
        Me.ChkMostrarPlus.Size = New System.Drawing.Size(160, 19)
        Me.ChkMostrarPlus.TabIndex = 10
        Me.ChkMostrarPlus.Text = "Mostrar Cuota Plusvalía"
        '
        'ChkPdteSi
        '
        Me.ChkPdteSi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPdteSi.Location = New System.Drawing.Point(8, 152)
        Me.ChkPdteSi.Name = "ChkPdteSi"
        Me.ChkPdteSi.Size = New System.Drawing.Size(144, 21)
        Me.ChkPdteSi.TabIndex = 6
        Me.ChkPdteSi.Text = "Cuota Distinta de 0"
        '
        'LblDescElemento
        '
        Me.LblDescElemento.Location = New System.Drawing.Point(8, 32)
        Me.LblDescElemento.Name = "LblDescElemento"
        Me.LblDescElemento.Size = New System.Drawing.Size(96, 13)
        Me.LblDescElemento.TabIndex = 35
        Me.LblDescElemento.Text = "Desc. Elemento"
        '
        'LblIDActivo
        '
        Me.LblIDActivo.Location = New System.Drawing.Point(8, 104)
        Me.LblIDActivo.Name = "LblIDActivo"
        Me.LblIDActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblIDActivo.TabIndex = 38
        Me.LblIDActivo.Text = "Activo"
        '
        'LblIDElemento
        '
        Me.LblIDElemento.Location = New System.Drawing.Point(8, 8)
        Me.LblIDElemento.Name = "LblIDElemento"
        Me.LblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblIDElemento.TabIndex = 39
        Me.LblIDElemento.Text = "Elemento"
        '
        'LblIDGAmortiz
        '
        Me.LblIDGAmortiz.Location = New System.Drawing.Point(8, 56)
        Me.LblIDGAmortiz.Name = "LblIDGAmortiz"
        Me.LblIDGAmortiz.Size = New System.Drawing.Size(94, 13)
        Me.LblIDGAmortiz.TabIndex = 40
        Me.LblIDGAmortiz.Text = "Grupo Amortiz."
        '
        'LblInmovilizado
        '
        Me.LblInmovilizado.Location = New System.Drawing.Point(8, 80)
        Me.LblInmovilizado.Name = "LblInmovilizado"
        Me.LblInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.LblInmovilizado.TabIndex = 41
        Me.LblInmovilizado.Text = "Inmovilizado"
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(8, 32)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblEjercicio.TabIndex = 48
        Me.LblEjercicio.Text = "Ejercicio"
        Me.LblEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTotalPdteA
        '
        Me.LblTotalPdteA.Location = New System.Drawing.Point(256, 32)
        Me.LblTotalPdteA.Name = "LblTotalPdteA"
        Me.LblTotalPdteA.Size = New System.Drawing.Size(72, 13)
        Me.LblTotalPdteA.TabIndex = 47
        Me.LblTotalPdteA.Text = "Total Cuota"
        '
        'ULblEjContable
        '
        Me.ULblEjContable.Location = New System.Drawing.Point(152, 32)
        Me.ULblEjContable.Name = "ULblEjContable"
        Me.ULblEjContable.Size = New System.Drawing.Size(96, 21)
        Me.ULblEjContable.TabIndex = 45
        Me.ULblEjContable.UseMnemonic = False
        '
        'NtbTotalPdteA
        '
        Me.NtbTotalPdteA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalPdteA.Enabled = False
        Me.NtbTotalPdteA.Location = New System.Drawing.Point(336, 32)
        Me.NtbTotalPdteA.Name = "NtbTotalPdteA"
        Me.NtbTotalPdteA.Size = New System.Drawing.Size(82, 21)
        Me.NtbTotalPdteA.TabIndex = 8
        '
        'AdvEjContable
        '
        Me.AdvEjContable.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.ULblEjContable)})
        Me.AdvEjContable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjContable.EntityName = "EjercicioContable"
        Me.AdvEjContable.Location = New System.Drawing.Point(72, 32)
        Me.AdvEjContable.Name = "AdvEjContable"
        Me.AdvEjContable.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjContable.Size = New System.Drawing.Size(72, 23)
        Me.AdvEjContable.TabIndex = 7
        '
        'LblFechaPropuesta
        '
        Me.LblFechaPropuesta.Location = New System.Drawing.Point(8, 40)
        Me.LblFechaPropuesta.Name = "LblFechaPropuesta"
        Me.LblFechaPropuesta.Size = New System.Drawing.Size(101, 13)
        Me.LblFechaPropuesta.TabIndex = 48
        Me.LblFechaPropuesta.Text = "Fecha Propuesta"
        Me.LblFechaPropuesta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaPropuesta
        '
        Me.ClbFechaPropuesta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaPropuesta.Location = New System.Drawing.Point(120, 40)
        Me.ClbFechaPropuesta.Name = "ClbFechaPropuesta"
        Me.ClbFechaPropuesta.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaPropuesta.TabIndex = 9
        '
        'ChkCalcularAjustes
        '
        Me.ChkCalcularAjustes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkCalcularAjustes.Location = New System.Drawing.Point(11, 75)
        Me.ChkCalcularAjustes.Name = "ChkCalcularAjustes"
        Me.ChkCalcularAjustes.Size = New System.Drawing.Size(123, 16)
        Me.ChkCalcularAjustes.TabIndex = 11
        Me.ChkCalcularAjustes.Text = "Calcular Ajustes"
        '
        'CmbAmortizarPor
        '
        CmbAmortizarPor_DesignTimeLayout.LayoutString = resources.GetString("CmbAmortizarPor_DesignTimeLayout.LayoutString")
        Me.CmbAmortizarPor.DesignTimeLayout = CmbAmortizarPor_DesignTimeLayout
        Me.CmbAmortizarPor.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAmortizarPor.DisplayMember = "Text"
        Me.CmbAmortizarPor.Location = New System.Drawing.Point(104, 128)
        Me.CmbAmortizarPor.Name = "CmbAmortizarPor"
        Me.CmbAmortizarPor.SelectedIndex = -1
        Me.CmbAmortizarPor.SelectedItem = Nothing
        Me.CmbAmortizarPor.Size = New System.Drawing.Size(160, 21)
        Me.CmbAmortizarPor.TabIndex = 5
        Me.CmbAmortizarPor.ValueMember = "Value"
        '
        'LblAmortizarPor
        '
        Me.LblAmortizarPor.Location = New System.Drawing.Point(8, 128)
        Me.LblAmortizarPor.Name = "LblAmortizarPor"
        Me.LblAmortizarPor.Size = New System.Drawing.Size(86, 13)
        Me.LblAmortizarPor.TabIndex = 50
        Me.LblAmortizarPor.Text = "Amortizar Por"
        '
        'FrmInformacion
        '
        Me.FrmInformacion.Controls.Add(Me.AdvEjContable)
        Me.FrmInformacion.Controls.Add(Me.LblEjercicio)
        Me.FrmInformacion.Controls.Add(Me.LblTotalPdteA)
        Me.FrmInformacion.Controls.Add(Me.ULblEjContable)
        Me.FrmInformacion.Controls.Add(Me.NtbTotalPdteA)
        Me.FrmInformacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmInformacion.Location = New System.Drawing.Point(0, 0)
        Me.FrmInformacion.Name = "FrmInformacion"
        Me.FrmInformacion.Size = New System.Drawing.Size(429, 72)
        Me.FrmInformacion.TabIndex = 51
        Me.FrmInformacion.TabStop = False
        Me.FrmInformacion.Text = "Información"
        '
        'PnlCriterios
        '
        Me.PnlCriterios.Controls.Add(Me.ChkPdteSi)
        Me.PnlCriterios.Controls.Add(Me.LblDescElemento)
        Me.PnlCriterios.Controls.Add(Me.LblIDActivo)
        Me.PnlCriterios.Controls.Add(Me.LblIDElemento)
        Me.PnlCriterios.Controls.Add(Me.LblIDGAmortiz)
        Me.PnlCriterios.Controls.Add(Me.LblInmovilizado)
        Me.PnlCriterios.Controls.Add(Me.TxtDescElemento)
        Me.PnlCriterios.Controls.Add(Me.AdvIDActivo)
        Me.PnlCriterios.Controls.Add(Me.AdvIDGAmortiz)
        Me.PnlCriterios.Controls.Add(Me.AdvIDElemento)
        Me.PnlCriterios.Controls.Add(Me.AdvInmovilizado)
        Me.PnlCriterios.Controls.Add(Me.CmbAmortizarPor)
        Me.PnlCriterios.Controls.Add(Me.LblAmortizarPor)
        Me.PnlCriterios.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlCriterios.Location = New System.Drawing.Point(3, 17)
        Me.PnlCriterios.Name = "PnlCriterios"
        Me.PnlCriterios.Size = New System.Drawing.Size(269, 180)
        Me.PnlCriterios.TabIndex = 52
        '
        'PnlInfoCalculo
        '
        Me.PnlInfoCalculo.Controls.Add(Me.FrmCalculo)
        Me.PnlInfoCalculo.Controls.Add(Me.FrmInformacion)
        Me.PnlInfoCalculo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInfoCalculo.Location = New System.Drawing.Point(272, 17)
        Me.PnlInfoCalculo.Name = "PnlInfoCalculo"
        Me.PnlInfoCalculo.Size = New System.Drawing.Size(429, 180)
        Me.PnlInfoCalculo.TabIndex = 53
        '
        'FrmCalculo
        '
        Me.FrmCalculo.Controls.Add(Me.ChkMostrarAjuste)
        Me.FrmCalculo.Controls.Add(Me.ChkMostrarPlus)
        Me.FrmCalculo.Controls.Add(Me.LblFechaPropuesta)
        Me.FrmCalculo.Controls.Add(Me.ClbFechaPropuesta)
        Me.FrmCalculo.Controls.Add(Me.ChkCalcularAjustes)
        Me.FrmCalculo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCalculo.Location = New System.Drawing.Point(0, 72)
        Me.FrmCalculo.Name = "FrmCalculo"
        Me.FrmCalculo.Size = New System.Drawing.Size(429, 108)
        Me.FrmCalculo.TabIndex = 52
        Me.FrmCalculo.TabStop = False
        Me.FrmCalculo.Text = "Cálculo"
        '
        'CIAmortizSimu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cuota", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Ajuste", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca3", "Pdte. Plus. A", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        Me.ClientSize = New System.Drawing.Size(712, 509)
        Me.EntityName = "ElementoAmortizable"
        Me.KeyField = "IDElemento"
        Me.Name = "CIAmortizSimu"
        Me.UseCheck = True
        Me.ViewName = "vfrmCIAmortizSimu"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbAmortizarPor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmInformacion.ResumeLayout(False)
        Me.FrmInformacion.PerformLayout()
        Me.PnlCriterios.ResumeLayout(False)
        Me.PnlCriterios.PerformLayout()
        Me.PnlInfoCalculo.ResumeLayout(False)
        Me.FrmCalculo.ResumeLayout(False)
        Me.FrmCalculo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
