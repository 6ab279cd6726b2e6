<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIAnalisisInmovilizado
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdValorElemContab_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdValorElemElementos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdValorAmortContab_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIAnalisisInmovilizado))
        Dim GrdValorAmortElementos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdDesvAmort_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmFiltros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlFiltrosValorAmort = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvGrupo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LbLGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCuentaValorAmort = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCuentaValorAmort = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHastaValorAmort = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlFiltrosDesvAmort = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmbDiferencia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblDiferencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblElemento = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlFiltrosValorElem = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ClbFechaValorElem = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaValorElem = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCuentaValorElem = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCuentaValorElem = New Cyrinex.Expertis.Engine.UI.Label
        Me.UITbValorElemento = New Janus.Windows.UI.Tab.UITabPage
        Me.SplContValorElem = New System.Windows.Forms.SplitContainer
        Me.FrmValorElemContab = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdValorElemContab = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmValorElemElementos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdValorElemElementos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UITbValorAmortizado = New Janus.Windows.UI.Tab.UITabPage
        Me.SplContValorAmort = New System.Windows.Forms.SplitContainer
        Me.FrmValorAmortContab = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdValorAmortContab = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmValorAmortElementos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdValorAmortElementos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabInmovilizado = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UITbDesviacionAmoritzacion = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdDesvAmort = New Cyrinex.Expertis.Engine.UI.Grid
        Me.AdvElementoValorElem = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblElementoValorElem = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.frmFiltros.SuspendLayout()
        Me.PnlFiltrosValorAmort.suspendlayout()
        Me.PnlFiltrosDesvAmort.suspendlayout()
        CType(Me.CmbDiferencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFiltrosValorElem.suspendlayout()
        Me.UITbValorElemento.SuspendLayout()
        Me.SplContValorElem.Panel1.SuspendLayout()
        Me.SplContValorElem.Panel2.SuspendLayout()
        Me.SplContValorElem.SuspendLayout()
        Me.FrmValorElemContab.SuspendLayout()
        CType(Me.GrdValorElemContab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmValorElemElementos.SuspendLayout()
        CType(Me.GrdValorElemElementos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UITbValorAmortizado.SuspendLayout()
        Me.SplContValorAmort.Panel1.SuspendLayout()
        Me.SplContValorAmort.Panel2.SuspendLayout()
        Me.SplContValorAmort.SuspendLayout()
        Me.FrmValorAmortContab.SuspendLayout()
        CType(Me.GrdValorAmortContab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmValorAmortElementos.SuspendLayout()
        CType(Me.GrdValorAmortElementos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabInmovilizado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInmovilizado.SuspendLayout()
        Me.UITbDesviacionAmoritzacion.SuspendLayout()
        CType(Me.GrdDesvAmort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabInmovilizado)
        Me.MainPanel.Controls.Add(Me.frmFiltros)
        Me.MainPanel.Size = New System.Drawing.Size(1030, 533)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(1030, 533)
        '
        'frmFiltros
        '
        Me.frmFiltros.Controls.Add(Me.PnlFiltrosValorElem)
        Me.frmFiltros.Controls.Add(Me.PnlFiltrosValorAmort)
        Me.frmFiltros.Controls.Add(Me.PnlFiltrosDesvAmort)
        Me.frmFiltros.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.frmFiltros.Location = New System.Drawing.Point(0, 442)
        Me.frmFiltros.Name = "frmFiltros"
        Me.frmFiltros.Size = New System.Drawing.Size(1030, 91)
        Me.frmFiltros.TabIndex = 0
        Me.frmFiltros.TabStop = False
        Me.frmFiltros.Text = "Criterios de filtrado"
        '
        'PnlFiltrosValorAmort
        '
        Me.PnlFiltrosValorAmort.Controls.Add(Me.AdvGrupo)
        Me.PnlFiltrosValorAmort.Controls.Add(Me.LbLGrupo)
        Me.PnlFiltrosValorAmort.Controls.Add(Me.AdvCuentaValorAmort)
        Me.PnlFiltrosValorAmort.Controls.Add(Me.LblCuentaValorAmort)
        Me.PnlFiltrosValorAmort.Controls.Add(Me.ClbFechaHasta)
        Me.PnlFiltrosValorAmort.Controls.Add(Me.LblFechaHastaValorAmort)
        Me.PnlFiltrosValorAmort.Controls.Add(Me.AdvEjercicio)
        Me.PnlFiltrosValorAmort.Controls.Add(Me.LblEjercicio)
        Me.PnlFiltrosValorAmort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFiltrosValorAmort.Location = New System.Drawing.Point(3, 17)
        Me.PnlFiltrosValorAmort.Name = "PnlFiltrosValorAmort"
        Me.PnlFiltrosValorAmort.Size = New System.Drawing.Size(1024, 71)
        Me.PnlFiltrosValorAmort.TabIndex = 0
        '
        'AdvGrupo
        '
        Me.AdvGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvGrupo.EntityName = "GrupoAmortizacion"
        Me.AdvGrupo.Location = New System.Drawing.Point(302, 39)
        Me.AdvGrupo.Name = "AdvGrupo"
        Me.AdvGrupo.SecondaryDataFields = "IDGrupoAmortiz"
        Me.AdvGrupo.Size = New System.Drawing.Size(101, 23)
        Me.AdvGrupo.TabIndex = 4
        '
        'LbLGrupo
        '
        Me.LbLGrupo.Location = New System.Drawing.Point(218, 44)
        Me.LbLGrupo.Name = "LbLGrupo"
        Me.LbLGrupo.Size = New System.Drawing.Size(42, 13)
        Me.LbLGrupo.TabIndex = 6
        Me.LbLGrupo.Text = "Grupo"
        '
        'AdvCuentaValorAmort
        '
        Me.AdvCuentaValorAmort.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCuentaValorAmort.EntityName = "PlanContable"
        Me.AdvCuentaValorAmort.Location = New System.Drawing.Point(303, 10)
        Me.AdvCuentaValorAmort.Name = "AdvCuentaValorAmort"
        Me.AdvCuentaValorAmort.SecondaryDataFields = "IDCContable"
        Me.AdvCuentaValorAmort.Size = New System.Drawing.Size(100, 23)
        Me.AdvCuentaValorAmort.TabIndex = 3
        '
        'LblCuentaValorAmort
        '
        Me.LblCuentaValorAmort.Location = New System.Drawing.Point(218, 15)
        Me.LblCuentaValorAmort.Name = "LblCuentaValorAmort"
        Me.LblCuentaValorAmort.Size = New System.Drawing.Size(48, 13)
        Me.LblCuentaValorAmort.TabIndex = 4
        Me.LblCuentaValorAmort.Text = "Cuenta"
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(97, 39)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaHasta.TabIndex = 2
        '
        'LblFechaHastaValorAmort
        '
        Me.LblFechaHastaValorAmort.Location = New System.Drawing.Point(12, 42)
        Me.LblFechaHastaValorAmort.Name = "LblFechaHastaValorAmort"
        Me.LblFechaHastaValorAmort.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHastaValorAmort.TabIndex = 2
        Me.LblFechaHastaValorAmort.Text = "Fecha Hasta"
        '
        'AdvEjercicio
        '
        Me.AdvEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjercicio.EntityName = "EjercicioContable"
        Me.AdvEjercicio.Location = New System.Drawing.Point(97, 10)
        Me.AdvEjercicio.Name = "AdvEjercicio"
        Me.AdvEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjercicio.Size = New System.Drawing.Size(100, 23)
        Me.AdvEjercicio.TabIndex = 1
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(12, 15)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblEjercicio.TabIndex = 0
        Me.LblEjercicio.Text = "Ejercicio"
        '
        'PnlFiltrosDesvAmort
        '
        Me.PnlFiltrosDesvAmort.Controls.Add(Me.CmbDiferencia)
        Me.PnlFiltrosDesvAmort.Controls.Add(Me.LblDiferencia)
        Me.PnlFiltrosDesvAmort.Controls.Add(Me.AdvElemento)
        Me.PnlFiltrosDesvAmort.Controls.Add(Me.LblElemento)
        Me.PnlFiltrosDesvAmort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFiltrosDesvAmort.Location = New System.Drawing.Point(3, 17)
        Me.PnlFiltrosDesvAmort.Name = "PnlFiltrosDesvAmort"
        Me.PnlFiltrosDesvAmort.Size = New System.Drawing.Size(1024, 71)
        Me.PnlFiltrosDesvAmort.TabIndex = 2
        '
        'CmbDiferencia
        '
        Me.CmbDiferencia.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        DesignTimeLayout.LayoutString = resources.GetString("CmbDiferencia_DesignTimeLayout.LayoutString")
        Me.CmbDiferencia.DesignTimeLayout = DesignTimeLayout
        Me.CmbDiferencia.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDiferencia.DisplayMember = "Text"
        Me.CmbDiferencia.Location = New System.Drawing.Point(93, 38)
        Me.CmbDiferencia.Name = "CmbDiferencia"
        Me.CmbDiferencia.SelectedIndex = -1
        Me.CmbDiferencia.SelectedItem = Nothing
        Me.CmbDiferencia.Size = New System.Drawing.Size(100, 21)
        Me.CmbDiferencia.TabIndex = 2
        Me.CmbDiferencia.ValueMember = "Value"
        '
        'LblDiferencia
        '
        Me.LblDiferencia.Location = New System.Drawing.Point(12, 42)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(65, 13)
        Me.LblDiferencia.TabIndex = 2
        Me.LblDiferencia.Text = "Diferencia"
        '
        'AdvElemento
        '
        Me.AdvElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvElemento.EntityName = "ElementoAmortizable"
        Me.AdvElemento.Location = New System.Drawing.Point(93, 10)
        Me.AdvElemento.Name = "AdvElemento"
        Me.AdvElemento.SecondaryDataFields = "IDElemento"
        Me.AdvElemento.Size = New System.Drawing.Size(100, 23)
        Me.AdvElemento.TabIndex = 1
        '
        'LblElemento
        '
        Me.LblElemento.Location = New System.Drawing.Point(12, 15)
        Me.LblElemento.Name = "LblElemento"
        Me.LblElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblElemento.TabIndex = 0
        Me.LblElemento.Text = "Elemento"
        '
        'PnlFiltrosValorElem
        '
        Me.PnlFiltrosValorElem.Controls.Add(Me.AdvElementoValorElem)
        Me.PnlFiltrosValorElem.Controls.Add(Me.LblElementoValorElem)
        Me.PnlFiltrosValorElem.Controls.Add(Me.ClbFechaValorElem)
        Me.PnlFiltrosValorElem.Controls.Add(Me.LblFechaValorElem)
        Me.PnlFiltrosValorElem.Controls.Add(Me.AdvCuentaValorElem)
        Me.PnlFiltrosValorElem.Controls.Add(Me.LblCuentaValorElem)
        Me.PnlFiltrosValorElem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFiltrosValorElem.Location = New System.Drawing.Point(3, 17)
        Me.PnlFiltrosValorElem.Name = "PnlFiltrosValorElem"
        Me.PnlFiltrosValorElem.Size = New System.Drawing.Size(1024, 71)
        Me.PnlFiltrosValorElem.TabIndex = 1
        '
        'ClbFechaValorElem
        '
        Me.ClbFechaValorElem.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaValorElem.Location = New System.Drawing.Point(78, 39)
        Me.ClbFechaValorElem.Name = "ClbFechaValorElem"
        Me.ClbFechaValorElem.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaValorElem.TabIndex = 3
        '
        'LblFechaValorElem
        '
        Me.LblFechaValorElem.Location = New System.Drawing.Point(14, 44)
        Me.LblFechaValorElem.Name = "LblFechaValorElem"
        Me.LblFechaValorElem.Size = New System.Drawing.Size(62, 13)
        Me.LblFechaValorElem.TabIndex = 8
        Me.LblFechaValorElem.Text = "Fecha <="
        '
        'AdvCuentaValorElem
        '
        Me.AdvCuentaValorElem.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCuentaValorElem.EntityName = "PlanContable"
        Me.AdvCuentaValorElem.Location = New System.Drawing.Point(78, 10)
        Me.AdvCuentaValorElem.Name = "AdvCuentaValorElem"
        Me.AdvCuentaValorElem.SecondaryDataFields = "IDCContable"
        Me.AdvCuentaValorElem.Size = New System.Drawing.Size(100, 23)
        Me.AdvCuentaValorElem.TabIndex = 1
        Me.AdvCuentaValorElem.ViewName = "vInmValAdvCuenta"
        '
        'LblCuentaValorElem
        '
        Me.LblCuentaValorElem.Location = New System.Drawing.Point(14, 15)
        Me.LblCuentaValorElem.Name = "LblCuentaValorElem"
        Me.LblCuentaValorElem.Size = New System.Drawing.Size(48, 13)
        Me.LblCuentaValorElem.TabIndex = 6
        Me.LblCuentaValorElem.Text = "Cuenta"
        '
        'UITbValorElemento
        '
        Me.UITbValorElemento.AccessibleName = ""
        Me.UITbValorElemento.Controls.Add(Me.SplContValorElem)
        Me.UITbValorElemento.Key = "TbValorElemento"
        Me.UITbValorElemento.Location = New System.Drawing.Point(1, 21)
        Me.UITbValorElemento.Name = "UITbValorElemento"
        Me.UITbValorElemento.Size = New System.Drawing.Size(1028, 420)
        Me.UITbValorElemento.TabStop = True
        Me.UITbValorElemento.Text = "Valor Elemento"
        '
        'SplContValorElem
        '
        Me.SplContValorElem.BackColor = System.Drawing.Color.DodgerBlue
        Me.SplContValorElem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplContValorElem.Location = New System.Drawing.Point(0, 0)
        Me.SplContValorElem.Name = "SplContValorElem"
        '
        'SplContValorElem.Panel1
        '
        Me.SplContValorElem.Panel1.Controls.Add(Me.FrmValorElemContab)
        '
        'SplContValorElem.Panel2
        '
        Me.SplContValorElem.Panel2.Controls.Add(Me.FrmValorElemElementos)
        Me.SplContValorElem.Size = New System.Drawing.Size(1028, 420)
        Me.SplContValorElem.SplitterDistance = 510
        Me.SplContValorElem.TabIndex = 1
        '
        'FrmValorElemContab
        '
        Me.FrmValorElemContab.Controls.Add(Me.GrdValorElemContab)
        Me.FrmValorElemContab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmValorElemContab.Location = New System.Drawing.Point(0, 0)
        Me.FrmValorElemContab.Name = "FrmValorElemContab"
        Me.FrmValorElemContab.Size = New System.Drawing.Size(510, 420)
        Me.FrmValorElemContab.TabIndex = 1
        Me.FrmValorElemContab.TabStop = False
        Me.FrmValorElemContab.Text = "Contabilidad"
        '
        'GrdValorElemContab
        '
        Me.GrdValorElemContab.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValorElemContab.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValorElemContab.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GrdValorElemContab_DesignTimeLayout.LayoutString = resources.GetString("GrdValorElemContab_DesignTimeLayout.LayoutString")
        Me.GrdValorElemContab.DesignTimeLayout = GrdValorElemContab_DesignTimeLayout
        Me.GrdValorElemContab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdValorElemContab.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCellOrNewRecord
        Me.GrdValorElemContab.EntityName = Nothing
        Me.GrdValorElemContab.Location = New System.Drawing.Point(3, 17)
        Me.GrdValorElemContab.Name = "GrdValorElemContab"
        Me.GrdValorElemContab.PrimaryDataFields = Nothing
        Me.GrdValorElemContab.SecondaryDataFields = Nothing
        Me.GrdValorElemContab.Size = New System.Drawing.Size(504, 400)
        Me.GrdValorElemContab.TabIndex = 0
        Me.GrdValorElemContab.ViewName = "vInmVal21ValorElementoDiario"
        '
        'FrmValorElemElementos
        '
        Me.FrmValorElemElementos.Controls.Add(Me.GrdValorElemElementos)
        Me.FrmValorElemElementos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmValorElemElementos.Location = New System.Drawing.Point(0, 0)
        Me.FrmValorElemElementos.Name = "FrmValorElemElementos"
        Me.FrmValorElemElementos.Size = New System.Drawing.Size(514, 420)
        Me.FrmValorElemElementos.TabIndex = 1
        Me.FrmValorElemElementos.TabStop = False
        Me.FrmValorElemElementos.Text = "Elementos"
        '
        'GrdValorElemElementos
        '
        Me.GrdValorElemElementos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValorElemElementos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValorElemElementos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GrdValorElemElementos_DesignTimeLayout.LayoutString = resources.GetString("GrdValorElemElementos_DesignTimeLayout.LayoutString")
        Me.GrdValorElemElementos.DesignTimeLayout = GrdValorElemElementos_DesignTimeLayout
        Me.GrdValorElemElementos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdValorElemElementos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCellOrNewRecord
        Me.GrdValorElemElementos.EntityName = Nothing
        Me.GrdValorElemElementos.Location = New System.Drawing.Point(3, 17)
        Me.GrdValorElemElementos.Name = "GrdValorElemElementos"
        Me.GrdValorElemElementos.PrimaryDataFields = Nothing
        Me.GrdValorElemElementos.SecondaryDataFields = Nothing
        Me.GrdValorElemElementos.Size = New System.Drawing.Size(508, 400)
        Me.GrdValorElemElementos.TabIndex = 0
        Me.GrdValorElemElementos.ViewName = "vInmVal22ValorElementoReval"
        '
        'UITbValorAmortizado
        '
        Me.UITbValorAmortizado.AccessibleName = ""
        Me.UITbValorAmortizado.Controls.Add(Me.SplContValorAmort)
        Me.UITbValorAmortizado.Key = "TbValorAmortizado"
        Me.UITbValorAmortizado.Location = New System.Drawing.Point(1, 21)
        Me.UITbValorAmortizado.Name = "UITbValorAmortizado"
        Me.UITbValorAmortizado.Size = New System.Drawing.Size(1028, 420)
        Me.UITbValorAmortizado.TabStop = True
        Me.UITbValorAmortizado.Text = "Valor Amortizado"
        '
        'SplContValorAmort
        '
        Me.SplContValorAmort.BackColor = System.Drawing.Color.DodgerBlue
        Me.SplContValorAmort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplContValorAmort.Location = New System.Drawing.Point(0, 0)
        Me.SplContValorAmort.Name = "SplContValorAmort"
        '
        'SplContValorAmort.Panel1
        '
        Me.SplContValorAmort.Panel1.Controls.Add(Me.FrmValorAmortContab)
        '
        'SplContValorAmort.Panel2
        '
        Me.SplContValorAmort.Panel2.Controls.Add(Me.FrmValorAmortElementos)
        Me.SplContValorAmort.Size = New System.Drawing.Size(1028, 420)
        Me.SplContValorAmort.SplitterDistance = 510
        Me.SplContValorAmort.TabIndex = 0
        '
        'FrmValorAmortContab
        '
        Me.FrmValorAmortContab.Controls.Add(Me.GrdValorAmortContab)
        Me.FrmValorAmortContab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmValorAmortContab.Location = New System.Drawing.Point(0, 0)
        Me.FrmValorAmortContab.Name = "FrmValorAmortContab"
        Me.FrmValorAmortContab.Size = New System.Drawing.Size(510, 420)
        Me.FrmValorAmortContab.TabIndex = 1
        Me.FrmValorAmortContab.TabStop = False
        Me.FrmValorAmortContab.Text = "Contabilidad"
        '
        'GrdValorAmortContab
        '
        Me.GrdValorAmortContab.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValorAmortContab.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValorAmortContab.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GrdValorAmortContab_DesignTimeLayout.LayoutString = resources.GetString("GrdValorAmortContab_DesignTimeLayout.LayoutString")
        Me.GrdValorAmortContab.DesignTimeLayout = GrdValorAmortContab_DesignTimeLayout
        Me.GrdValorAmortContab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdValorAmortContab.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCellOrNewRecord
        Me.GrdValorAmortContab.EntityName = Nothing
        Me.GrdValorAmortContab.Location = New System.Drawing.Point(3, 17)
        Me.GrdValorAmortContab.Name = "GrdValorAmortContab"
        Me.GrdValorAmortContab.PrimaryDataFields = Nothing
        Me.GrdValorAmortContab.SecondaryDataFields = Nothing
        Me.GrdValorAmortContab.Size = New System.Drawing.Size(504, 400)
        Me.GrdValorAmortContab.TabIndex = 0
        Me.GrdValorAmortContab.ViewName = "vInmVal11AmortizadoDiario"
        '
        'FrmValorAmortElementos
        '
        Me.FrmValorAmortElementos.Controls.Add(Me.GrdValorAmortElementos)
        Me.FrmValorAmortElementos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmValorAmortElementos.Location = New System.Drawing.Point(0, 0)
        Me.FrmValorAmortElementos.Name = "FrmValorAmortElementos"
        Me.FrmValorAmortElementos.Size = New System.Drawing.Size(514, 420)
        Me.FrmValorAmortElementos.TabIndex = 1
        Me.FrmValorAmortElementos.TabStop = False
        Me.FrmValorAmortElementos.Text = "Elementos"
        '
        'GrdValorAmortElementos
        '
        Me.GrdValorAmortElementos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValorAmortElementos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValorAmortElementos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GrdValorAmortElementos_DesignTimeLayout.LayoutString = resources.GetString("GrdValorAmortElementos_DesignTimeLayout.LayoutString")
        Me.GrdValorAmortElementos.DesignTimeLayout = GrdValorAmortElementos_DesignTimeLayout
        Me.GrdValorAmortElementos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdValorAmortElementos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCellOrNewRecord
        Me.GrdValorAmortElementos.EntityName = Nothing
        Me.GrdValorAmortElementos.Location = New System.Drawing.Point(3, 17)
        Me.GrdValorAmortElementos.Name = "GrdValorAmortElementos"
        Me.GrdValorAmortElementos.PrimaryDataFields = Nothing
        Me.GrdValorAmortElementos.SecondaryDataFields = Nothing
        Me.GrdValorAmortElementos.Size = New System.Drawing.Size(508, 400)
        Me.GrdValorAmortElementos.TabIndex = 0
        Me.GrdValorAmortElementos.ViewName = "vInmVal12AmortizadoElemento"
        '
        'TabInmovilizado
        '
        Me.TabInmovilizado.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabInmovilizado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabInmovilizado.Location = New System.Drawing.Point(0, 0)
        Me.TabInmovilizado.Name = "TabInmovilizado"
        Me.TabInmovilizado.Size = New System.Drawing.Size(1030, 442)
        Me.TabInmovilizado.TabIndex = 1
        Me.TabInmovilizado.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UITbValorAmortizado, Me.UITbValorElemento, Me.UITbDesviacionAmoritzacion})
        Me.TabInmovilizado.UseThemes = True
        '
        'UITbDesviacionAmoritzacion
        '
        Me.UITbDesviacionAmoritzacion.AccessibleName = ""
        Me.UITbDesviacionAmoritzacion.Controls.Add(Me.GrdDesvAmort)
        Me.UITbDesviacionAmoritzacion.Key = "TbDesviacionAmortizacion"
        Me.UITbDesviacionAmoritzacion.Location = New System.Drawing.Point(1, 21)
        Me.UITbDesviacionAmoritzacion.Name = "UITbDesviacionAmoritzacion"
        Me.UITbDesviacionAmoritzacion.Size = New System.Drawing.Size(1028, 420)
        Me.UITbDesviacionAmoritzacion.TabStop = True
        Me.UITbDesviacionAmoritzacion.Text = "Desviación Amortización"
        '
        'GrdDesvAmort
        '
        Me.GrdDesvAmort.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdDesvAmort.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdDesvAmort.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GrdDesvAmort_DesignTimeLayout.LayoutString = resources.GetString("GrdDesvAmort_DesignTimeLayout.LayoutString")
        Me.GrdDesvAmort.DesignTimeLayout = GrdDesvAmort_DesignTimeLayout
        Me.GrdDesvAmort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDesvAmort.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCellOrNewRecord
        Me.GrdDesvAmort.EntityName = Nothing
        Me.GrdDesvAmort.Location = New System.Drawing.Point(0, 0)
        Me.GrdDesvAmort.Name = "GrdDesvAmort"
        Me.GrdDesvAmort.PrimaryDataFields = Nothing
        Me.GrdDesvAmort.SecondaryDataFields = Nothing
        Me.GrdDesvAmort.Size = New System.Drawing.Size(1028, 420)
        Me.GrdDesvAmort.TabIndex = 1
        Me.GrdDesvAmort.ViewName = "vInmVal3ValorAmortizadoElemento"
        '
        'AdvElementoValorElem
        '
        Me.AdvElementoValorElem.DisabledBackColor = System.Drawing.Color.White
        Me.AdvElementoValorElem.EntityName = "ElementoAmortizable"
        Me.AdvElementoValorElem.Location = New System.Drawing.Point(284, 10)
        Me.AdvElementoValorElem.Name = "AdvElementoValorElem"
        Me.AdvElementoValorElem.SecondaryDataFields = "IDElemento"
        Me.AdvElementoValorElem.Size = New System.Drawing.Size(100, 23)
        Me.AdvElementoValorElem.TabIndex = 3
        '
        'LblElementoValorElem
        '
        Me.LblElementoValorElem.Location = New System.Drawing.Point(203, 15)
        Me.LblElementoValorElem.Name = "LblElementoValorElem"
        Me.LblElementoValorElem.Size = New System.Drawing.Size(60, 13)
        Me.LblElementoValorElem.TabIndex = 9
        Me.LblElementoValorElem.Text = "Elemento"
        '
        'CIAnalisisInmovilizado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1038, 621)
        Me.Name = "CIAnalisisInmovilizado"
        Me.Text = "CIAnalisisInmovilizado"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.frmFiltros.ResumeLayout(False)
        Me.PnlFiltrosValorAmort.ResumeLayout(False)
        Me.PnlFiltrosValorAmort.PerformLayout()
        Me.PnlFiltrosDesvAmort.ResumeLayout(False)
        Me.PnlFiltrosDesvAmort.PerformLayout()
        CType(Me.CmbDiferencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFiltrosValorElem.ResumeLayout(False)
        Me.PnlFiltrosValorElem.PerformLayout()
        Me.UITbValorElemento.ResumeLayout(False)
        Me.SplContValorElem.Panel1.ResumeLayout(False)
        Me.SplContValorElem.Panel2.ResumeLayout(False)
        Me.SplContValorElem.ResumeLayout(False)
        Me.FrmValorElemContab.ResumeLayout(False)
        CType(Me.GrdValorElemContab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmValorElemElementos.ResumeLayout(False)
        CType(Me.GrdValorElemElementos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UITbValorAmortizado.ResumeLayout(False)
        Me.SplContValorAmort.Panel1.ResumeLayout(False)
        Me.SplContValorAmort.Panel2.ResumeLayout(False)
        Me.SplContValorAmort.ResumeLayout(False)
        Me.FrmValorAmortContab.ResumeLayout(False)
        CType(Me.GrdValorAmortContab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmValorAmortElementos.ResumeLayout(False)
        CType(Me.GrdValorAmortElementos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabInmovilizado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInmovilizado.ResumeLayout(False)
        Me.UITbDesviacionAmoritzacion.ResumeLayout(False)
        CType(Me.GrdDesvAmort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabInmovilizado As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UITbValorAmortizado As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UITbValorElemento As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UITbDesviacionAmoritzacion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents frmFiltros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents SplContValorAmort As System.Windows.Forms.SplitContainer
    Friend WithEvents GrdValorAmortContab As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GrdValorAmortElementos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplContValorElem As System.Windows.Forms.SplitContainer
    Friend WithEvents GrdValorElemContab As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GrdValorElemElementos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlFiltrosDesvAmort As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GrdDesvAmort As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlFiltrosValorElem As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlFiltrosValorAmort As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmValorAmortContab As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmValorAmortElementos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmValorElemContab As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmValorElemElementos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvGrupo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LbLGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCuentaValorAmort As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCuentaValorAmort As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaHastaValorAmort As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaValorElem As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaValorElem As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCuentaValorElem As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCuentaValorElem As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbDiferencia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblDiferencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvElementoValorElem As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblElementoValorElem As Cyrinex.Expertis.Engine.UI.Label
End Class
