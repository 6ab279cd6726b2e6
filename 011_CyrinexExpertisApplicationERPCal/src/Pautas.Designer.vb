Partial Public Class Pautas

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    ' Controles
    Public WithEvents PCriterios As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PTabPauta As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTabPage4 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents picControlEntrega As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PNivelRevisionAbajo As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents UiTabPage5 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTabPage6 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTabPage7 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents PAnotaciones As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FFechas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FNota3 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FNota4 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FNota2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FNota1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents PObservaciones As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PNotas As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents GridComentario As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TbcPauta As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents GridPauta As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridRef As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridControlEntrega As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents ULblArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents TbcRevision As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents GridNRPauta As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridNRArticulo As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TxtTexto1 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtTexto2 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtTexto3 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtTexto4 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents PnlNotasSup As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlInfNotas As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents ClbFechaImpresion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents TxtTexto As Cyrinex.Expertis.Engine.UI.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridPauta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridControlEntrega_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim GridControlEntrega_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridNRArticulo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridRef_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridComentario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridNRPauta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridPauta_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column6.ButtonImage")
        Dim GridPauta_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pautas))
        GridPauta_DesignTimeLayout_Reference_1 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        GridRef_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        GridComentario_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        GridNRPauta_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        GridNRArticulo_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        GridControlEntrega_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        GridControlEntrega_DesignTimeLayout_Reference_0 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.TbcPauta = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPauta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.GridRef = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage
        Me.PNivelRevisionAbajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TbcRevision = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPage7 = New Janus.Windows.UI.Tab.UITabPage
        Me.PAnotaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PNotas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlInfNotas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FNota4 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTexto4 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FNota3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTexto3 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PnlNotasSup = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FNota2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTexto2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FNota1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTexto1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PObservaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridComentario = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FObservaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ClbFechaImpresion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.UiTabPage5 = New Janus.Windows.UI.Tab.UITabPage
        Me.GridNRPauta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage6 = New Janus.Windows.UI.Tab.UITabPage
        Me.GridNRArticulo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage4 = New Janus.Windows.UI.Tab.UITabPage
        Me.picControlEntrega = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridControlEntrega = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PCriterios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ULblArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PTabPauta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.TbcPauta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcPauta.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.GridPauta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.GridRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        Me.PNivelRevisionAbajo.SuspendLayout()
        CType(Me.TbcRevision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcRevision.SuspendLayout()
        Me.UiTabPage7.SuspendLayout()
        Me.PAnotaciones.SuspendLayout()
        Me.PNotas.SuspendLayout()
        Me.PnlInfNotas.SuspendLayout()
        Me.FNota4.SuspendLayout()
        Me.FNota3.SuspendLayout()
        Me.PnlNotasSup.SuspendLayout()
        Me.FNota2.SuspendLayout()
        Me.FNota1.SuspendLayout()
        Me.PObservaciones.SuspendLayout()
        CType(Me.GridComentario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FObservaciones.SuspendLayout()
        Me.FFechas.SuspendLayout()
        Me.UiTabPage5.SuspendLayout()
        CType(Me.GridNRPauta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage6.SuspendLayout()
        CType(Me.GridNRArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage4.SuspendLayout()
        Me.picControlEntrega.SuspendLayout()
        CType(Me.GridControlEntrega, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PCriterios.SuspendLayout()
        Me.PTabPauta.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(369, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PTabPauta)
        Me.MainPanel.Controls.Add(Me.PCriterios)
        Me.MainPanel.Size = New System.Drawing.Size(798, 645)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(798, 645)
        '
        'TbcPauta
        '
        Me.TbcPauta.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcPauta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcPauta.Location = New System.Drawing.Point(0, 0)
        Me.TbcPauta.Name = "TbcPauta"
        Me.TbcPauta.Size = New System.Drawing.Size(798, 565)
        Me.TbcPauta.TabIndex = 0
        Me.TbcPauta.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3, Me.UiTabPage4})
        Me.TbcPauta.UseThemes = True
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.GridPauta)
        Me.UiTabPage1.Key = "Caracteristicas"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(796, 543)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Caracteristicas"
        '
        'GridPauta
        '
        Me.GridPauta.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCaracteristica", "Caracteristica", "IDCaracteristica", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCaracteristica", "DescCaracteristica"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Variables", "Variables")}), "tbMaestroCaracteristica")})
        GridPauta_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridPauta_DesignTimeLayout_Reference_0.Instance"), Object)
        GridPauta_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridPauta_DesignTimeLayout_Reference_1.Instance"), Object)
        GridPauta_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridPauta_DesignTimeLayout_Reference_0, GridPauta_DesignTimeLayout_Reference_1})
        GridPauta_DesignTimeLayout.LayoutString = resources.GetString("GridPauta_DesignTimeLayout.LayoutString")
        Me.GridPauta.DesignTimeLayout = GridPauta_DesignTimeLayout
        Me.GridPauta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPauta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPauta.EntityName = "PautaCalidad"
        Me.GridPauta.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridPauta.ImageList = Me.ImageList1
        Me.GridPauta.Location = New System.Drawing.Point(0, 0)
        Me.GridPauta.Name = "GridPauta"
        Me.GridPauta.PrimaryDataFields = "IDPauta"
        Me.GridPauta.SecondaryDataFields = "IDPauta"
        Me.GridPauta.Size = New System.Drawing.Size(796, 543)
        Me.GridPauta.TabIndex = 9
        Me.GridPauta.ViewName = "vFrmPautaCalidad"
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.GridRef)
        Me.UiTabPage2.Key = "Referencias"
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(796, 543)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Referencias"
        '
        'GridRef
        '
        Me.GridRef.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridRef.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridRef_DesignTimeLayout.LayoutString = resources.GetString("GridRef_DesignTimeLayout.LayoutString")
        Me.GridRef.DesignTimeLayout = GridRef_DesignTimeLayout
        Me.GridRef.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRef.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRef.EntityName = ""
        Me.GridRef.Location = New System.Drawing.Point(0, 0)
        Me.GridRef.Name = "GridRef"
        Me.GridRef.PrimaryDataFields = Nothing
        Me.GridRef.SecondaryDataFields = Nothing
        Me.GridRef.Size = New System.Drawing.Size(796, 543)
        Me.GridRef.TabIndex = 11
        Me.GridRef.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridRef.ViewName = ""
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.PNivelRevisionAbajo)
        Me.UiTabPage3.Key = "NivelesRevision"
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(796, 543)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Niveles de Revisión "
        '
        'PNivelRevisionAbajo
        '
        Me.PNivelRevisionAbajo.Controls.Add(Me.TbcRevision)
        Me.PNivelRevisionAbajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNivelRevisionAbajo.Location = New System.Drawing.Point(0, 0)
        Me.PNivelRevisionAbajo.Name = "PNivelRevisionAbajo"
        Me.PNivelRevisionAbajo.Size = New System.Drawing.Size(796, 543)
        Me.PNivelRevisionAbajo.TabIndex = 37
        '
        'TbcRevision
        '
        Me.TbcRevision.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcRevision.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcRevision.Location = New System.Drawing.Point(0, 0)
        Me.TbcRevision.Name = "TbcRevision"
        Me.TbcRevision.Size = New System.Drawing.Size(796, 543)
        Me.TbcRevision.TabIndex = 36
        Me.TbcRevision.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage7, Me.UiTabPage5, Me.UiTabPage6})
        Me.TbcRevision.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
        Me.TbcRevision.TabStripOffset = 15
        Me.TbcRevision.UseThemes = True
        '
        'UiTabPage7
        '
        Me.UiTabPage7.Controls.Add(Me.PAnotaciones)
        Me.UiTabPage7.Key = "Anotaciones"
        Me.UiTabPage7.Location = New System.Drawing.Point(35, 1)
        Me.UiTabPage7.Name = "UiTabPage7"
        Me.UiTabPage7.Size = New System.Drawing.Size(760, 541)
        Me.UiTabPage7.TabStop = True
        Me.UiTabPage7.Text = "Anotaciones"
        Me.UiTabPage7.Visible = False
        '
        'PAnotaciones
        '
        Me.PAnotaciones.Controls.Add(Me.PNotas)
        Me.PAnotaciones.Controls.Add(Me.PObservaciones)
        Me.PAnotaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PAnotaciones.Location = New System.Drawing.Point(0, 0)
        Me.PAnotaciones.Name = "PAnotaciones"
        Me.PAnotaciones.Size = New System.Drawing.Size(760, 541)
        Me.PAnotaciones.TabIndex = 0
        '
        'PNotas
        '
        Me.PNotas.Controls.Add(Me.PnlInfNotas)
        Me.PNotas.Controls.Add(Me.PnlNotasSup)
        Me.PNotas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNotas.Location = New System.Drawing.Point(0, 176)
        Me.PNotas.Name = "PNotas"
        Me.PNotas.Size = New System.Drawing.Size(760, 365)
        Me.PNotas.TabIndex = 39
        '
        'PnlInfNotas
        '
        Me.PnlInfNotas.Controls.Add(Me.FNota4)
        Me.PnlInfNotas.Controls.Add(Me.FNota3)
        Me.PnlInfNotas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInfNotas.Location = New System.Drawing.Point(0, 184)
        Me.PnlInfNotas.Name = "PnlInfNotas"
        Me.PnlInfNotas.Size = New System.Drawing.Size(760, 181)
        Me.PnlInfNotas.TabIndex = 38
        '
        'FNota4
        '
        Me.FNota4.Controls.Add(Me.TxtTexto4)
        Me.FNota4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FNota4.Location = New System.Drawing.Point(376, 0)
        Me.FNota4.Name = "FNota4"
        Me.FNota4.Size = New System.Drawing.Size(384, 181)
        Me.FNota4.TabIndex = 35
        Me.FNota4.TabStop = False
        Me.FNota4.Text = "Notas 4"
        '
        'TxtTexto4
        '
        Me.TxtTexto4.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTexto4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTexto4.Location = New System.Drawing.Point(3, 17)
        Me.TxtTexto4.Multiline = True
        Me.TxtTexto4.Name = "TxtTexto4"
        Me.TxtTexto4.Size = New System.Drawing.Size(378, 161)
        Me.TxtTexto4.TabIndex = 26
        '
        'FNota3
        '
        Me.FNota3.Controls.Add(Me.TxtTexto3)
        Me.FNota3.Dock = System.Windows.Forms.DockStyle.Left
        Me.FNota3.Location = New System.Drawing.Point(0, 0)
        Me.FNota3.Name = "FNota3"
        Me.FNota3.Size = New System.Drawing.Size(376, 181)
        Me.FNota3.TabIndex = 36
        Me.FNota3.TabStop = False
        Me.FNota3.Text = "Notas 3"
        '
        'TxtTexto3
        '
        Me.TxtTexto3.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTexto3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTexto3.Location = New System.Drawing.Point(3, 17)
        Me.TxtTexto3.Multiline = True
        Me.TxtTexto3.Name = "TxtTexto3"
        Me.TxtTexto3.Size = New System.Drawing.Size(370, 161)
        Me.TxtTexto3.TabIndex = 24
        '
        'PnlNotasSup
        '
        Me.PnlNotasSup.Controls.Add(Me.FNota2)
        Me.PnlNotasSup.Controls.Add(Me.FNota1)
        Me.PnlNotasSup.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlNotasSup.Location = New System.Drawing.Point(0, 0)
        Me.PnlNotasSup.Name = "PnlNotasSup"
        Me.PnlNotasSup.Size = New System.Drawing.Size(760, 184)
        Me.PnlNotasSup.TabIndex = 37
        '
        'FNota2
        '
        Me.FNota2.Controls.Add(Me.TxtTexto2)
        Me.FNota2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FNota2.Location = New System.Drawing.Point(376, 0)
        Me.FNota2.Name = "FNota2"
        Me.FNota2.Size = New System.Drawing.Size(384, 184)
        Me.FNota2.TabIndex = 34
        Me.FNota2.TabStop = False
        Me.FNota2.Text = "Notas 2"
        '
        'TxtTexto2
        '
        Me.TxtTexto2.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTexto2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTexto2.Location = New System.Drawing.Point(3, 17)
        Me.TxtTexto2.Multiline = True
        Me.TxtTexto2.Name = "TxtTexto2"
        Me.TxtTexto2.Size = New System.Drawing.Size(378, 164)
        Me.TxtTexto2.TabIndex = 22
        '
        'FNota1
        '
        Me.FNota1.Controls.Add(Me.TxtTexto1)
        Me.FNota1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FNota1.Location = New System.Drawing.Point(0, 0)
        Me.FNota1.Name = "FNota1"
        Me.FNota1.Size = New System.Drawing.Size(376, 184)
        Me.FNota1.TabIndex = 33
        Me.FNota1.TabStop = False
        Me.FNota1.Text = "Notas 1"
        '
        'TxtTexto1
        '
        Me.TxtTexto1.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTexto1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTexto1.Location = New System.Drawing.Point(3, 17)
        Me.TxtTexto1.Multiline = True
        Me.TxtTexto1.Name = "TxtTexto1"
        Me.TxtTexto1.Size = New System.Drawing.Size(370, 164)
        Me.TxtTexto1.TabIndex = 20
        '
        'PObservaciones
        '
        Me.PObservaciones.Controls.Add(Me.GridComentario)
        Me.PObservaciones.Controls.Add(Me.FObservaciones)
        Me.PObservaciones.Controls.Add(Me.FFechas)
        Me.PObservaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.PObservaciones.Name = "PObservaciones"
        Me.PObservaciones.Size = New System.Drawing.Size(760, 176)
        Me.PObservaciones.TabIndex = 38
        '
        'GridComentario
        '
        GridComentario_DesignTimeLayout.LayoutString = resources.GetString("GridComentario_DesignTimeLayout.LayoutString")
        Me.GridComentario.DesignTimeLayout = GridComentario_DesignTimeLayout
        Me.GridComentario.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridComentario.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridComentario.EntityName = "PautaCalidadComentario"
        Me.GridComentario.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridComentario.Location = New System.Drawing.Point(480, 16)
        Me.GridComentario.Name = "GridComentario"
        Me.GridComentario.PrimaryDataFields = "IDArticulo; IDRutaOp"
        Me.GridComentario.SecondaryDataFields = "IDArticulo; IDRutaOp"
        Me.GridComentario.Size = New System.Drawing.Size(272, 96)
        Me.GridComentario.TabIndex = 38
        Me.GridComentario.ViewName = "tbPautaCalidadComentario"
        Me.GridComentario.Visible = False
        '
        'FObservaciones
        '
        Me.FObservaciones.Controls.Add(Me.TxtTexto)
        Me.FObservaciones.Location = New System.Drawing.Point(8, 8)
        Me.FObservaciones.Name = "FObservaciones"
        Me.FObservaciones.Size = New System.Drawing.Size(456, 168)
        Me.FObservaciones.TabIndex = 32
        Me.FObservaciones.TabStop = False
        Me.FObservaciones.Text = "Observaciones Pauta"
        '
        'TxtTexto
        '
        Me.TxtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTexto.Location = New System.Drawing.Point(3, 17)
        Me.TxtTexto.Multiline = True
        Me.TxtTexto.Name = "TxtTexto"
        Me.TxtTexto.Size = New System.Drawing.Size(450, 148)
        Me.TxtTexto.TabIndex = 18
        '
        'FFechas
        '
        Me.FFechas.Controls.Add(Me.ClbFechaImpresion)
        Me.FFechas.Location = New System.Drawing.Point(488, 120)
        Me.FFechas.Name = "FFechas"
        Me.FFechas.Size = New System.Drawing.Size(256, 48)
        Me.FFechas.TabIndex = 37
        Me.FFechas.TabStop = False
        Me.FFechas.Text = "Fecha de la Ultima Impresión"
        '
        'ClbFechaImpresion
        '
        Me.ClbFechaImpresion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaImpresion.Enabled = False
        Me.ClbFechaImpresion.Location = New System.Drawing.Point(32, 16)
        Me.ClbFechaImpresion.Name = "ClbFechaImpresion"
        Me.ClbFechaImpresion.ShowDropDown = False
        Me.ClbFechaImpresion.Size = New System.Drawing.Size(200, 21)
        Me.ClbFechaImpresion.TabIndex = 0
        '
        'UiTabPage5
        '
        Me.UiTabPage5.Controls.Add(Me.GridNRPauta)
        Me.UiTabPage5.Key = "RevPauta"
        Me.UiTabPage5.Location = New System.Drawing.Point(35, 1)
        Me.UiTabPage5.Name = "UiTabPage5"
        Me.UiTabPage5.Size = New System.Drawing.Size(760, 541)
        Me.UiTabPage5.TabStop = True
        Me.UiTabPage5.Text = "N. R. Pauta"
        '
        'GridNRPauta
        '
        GridNRPauta_DesignTimeLayout.LayoutString = resources.GetString("GridNRPauta_DesignTimeLayout.LayoutString")
        Me.GridNRPauta.DesignTimeLayout = GridNRPauta_DesignTimeLayout
        Me.GridNRPauta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridNRPauta.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridNRPauta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridNRPauta.EntityName = "PautaCalidadNivel"
        Me.GridNRPauta.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridNRPauta.KeyField = "IDPautaNivel"
        Me.GridNRPauta.Location = New System.Drawing.Point(0, 0)
        Me.GridNRPauta.Name = "GridNRPauta"
        Me.GridNRPauta.PrimaryDataFields = "IDArticulo"
        Me.GridNRPauta.SecondaryDataFields = "IDArticulo"
        Me.GridNRPauta.Size = New System.Drawing.Size(760, 541)
        Me.GridNRPauta.TabIndex = 34
        Me.GridNRPauta.ViewName = "vFrmPautaCalidadNivel"
        '
        'UiTabPage6
        '
        Me.UiTabPage6.Controls.Add(Me.GridNRArticulo)
        Me.UiTabPage6.Key = "RevArticulo"
        Me.UiTabPage6.Location = New System.Drawing.Point(35, 1)
        Me.UiTabPage6.Name = "UiTabPage6"
        Me.UiTabPage6.Size = New System.Drawing.Size(760, 541)
        Me.UiTabPage6.TabStop = True
        Me.UiTabPage6.Text = "N. R. Artículo"
        '
        'GridNRArticulo
        '
        Me.GridNRArticulo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridNRArticulo_DesignTimeLayout.LayoutString = resources.GetString("GridNRArticulo_DesignTimeLayout.LayoutString")
        Me.GridNRArticulo.DesignTimeLayout = GridNRArticulo_DesignTimeLayout
        Me.GridNRArticulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridNRArticulo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridNRArticulo.EntityName = "Articulo"
        Me.GridNRArticulo.Location = New System.Drawing.Point(0, 0)
        Me.GridNRArticulo.Name = "GridNRArticulo"
        Me.GridNRArticulo.PrimaryDataFields = Nothing
        Me.GridNRArticulo.SecondaryDataFields = Nothing
        Me.GridNRArticulo.Size = New System.Drawing.Size(760, 541)
        Me.GridNRArticulo.TabIndex = 35
        Me.GridNRArticulo.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridNRArticulo.ViewName = "vFrmArticuloNivel"
        '
        'UiTabPage4
        '
        Me.UiTabPage4.Controls.Add(Me.picControlEntrega)
        Me.UiTabPage4.Key = "ControlEntregas"
        Me.UiTabPage4.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.Size = New System.Drawing.Size(796, 543)
        Me.UiTabPage4.TabStop = True
        Me.UiTabPage4.Text = "Control de Entregas"
        '
        'picControlEntrega
        '
        Me.picControlEntrega.Controls.Add(Me.GridControlEntrega)
        Me.picControlEntrega.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picControlEntrega.Location = New System.Drawing.Point(0, 0)
        Me.picControlEntrega.Name = "picControlEntrega"
        Me.picControlEntrega.Size = New System.Drawing.Size(796, 543)
        Me.picControlEntrega.TabIndex = 20
        '
        'GridControlEntrega
        '
        GridControlEntrega_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridControlEntrega_DesignTimeLayout_Reference_0.Instance"), Object)
        GridControlEntrega_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridControlEntrega_DesignTimeLayout_Reference_0})
        GridControlEntrega_DesignTimeLayout.LayoutString = resources.GetString("GridControlEntrega_DesignTimeLayout.LayoutString")
        Me.GridControlEntrega.DesignTimeLayout = GridControlEntrega_DesignTimeLayout
        Me.GridControlEntrega.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlEntrega.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridControlEntrega.EntityName = "PautaControlEntrega"
        Me.GridControlEntrega.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControlEntrega.ImageList = Me.ImageList1
        Me.GridControlEntrega.KeyField = "IDControlEntrega"
        Me.GridControlEntrega.Location = New System.Drawing.Point(0, 0)
        Me.GridControlEntrega.Name = "GridControlEntrega"
        Me.GridControlEntrega.PrimaryDataFields = "IDArticulo; IDRutaOp"
        Me.GridControlEntrega.SecondaryDataFields = "IDArticulo; IDRutaOp"
        Me.GridControlEntrega.Size = New System.Drawing.Size(796, 543)
        Me.GridControlEntrega.TabIndex = 11
        Me.GridControlEntrega.ViewName = "tbPautaControlEntrega"
        '
        'PCriterios
        '
        Me.PCriterios.Controls.Add(Me.ULblArticulo)
        Me.PCriterios.Controls.Add(Me.LblArticulo)
        Me.PCriterios.Controls.Add(Me.AdvArticulo)
        Me.PCriterios.Dock = System.Windows.Forms.DockStyle.Top
        Me.PCriterios.Location = New System.Drawing.Point(0, 0)
        Me.PCriterios.Name = "PCriterios"
        Me.PCriterios.Size = New System.Drawing.Size(798, 80)
        Me.PCriterios.TabIndex = 1
        '
        'ULblArticulo
        '
        Me.ULblArticulo.Location = New System.Drawing.Point(256, 14)
        Me.ULblArticulo.Name = "ULblArticulo"
        Me.ULblArticulo.Size = New System.Drawing.Size(424, 20)
        Me.ULblArticulo.TabIndex = 35
        Me.ULblArticulo.UseMnemonic = False
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(16, 16)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 34
        Me.LblArticulo.Text = "Artículo"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblArticulo)})
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(80, 14)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(167, 23)
        Me.AdvArticulo.TabIndex = 0
        '
        'PTabPauta
        '
        Me.PTabPauta.Controls.Add(Me.TbcPauta)
        Me.PTabPauta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PTabPauta.Location = New System.Drawing.Point(0, 80)
        Me.PTabPauta.Name = "PTabPauta"
        Me.PTabPauta.Size = New System.Drawing.Size(798, 565)
        Me.PTabPauta.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "text.ico")
        Me.ImageList1.Images.SetKeyName(2, "potion_blue.ico")
        '
        'Pautas
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(806, 733)
        Me.EntityName = "PautaCalidad"
        Me.Name = "Pautas"
        Me.Text = "Pautas"
        Me.ViewName = "tbPautaCalidad"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.TbcPauta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcPauta.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.GridPauta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.GridRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        Me.PNivelRevisionAbajo.ResumeLayout(False)
        CType(Me.TbcRevision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcRevision.ResumeLayout(False)
        Me.UiTabPage7.ResumeLayout(False)
        Me.PAnotaciones.ResumeLayout(False)
        Me.PNotas.ResumeLayout(False)
        Me.PnlInfNotas.ResumeLayout(False)
        Me.FNota4.ResumeLayout(False)
        Me.FNota4.PerformLayout()
        Me.FNota3.ResumeLayout(False)
        Me.FNota3.PerformLayout()
        Me.PnlNotasSup.ResumeLayout(False)
        Me.FNota2.ResumeLayout(False)
        Me.FNota2.PerformLayout()
        Me.FNota1.ResumeLayout(False)
        Me.FNota1.PerformLayout()
        Me.PObservaciones.ResumeLayout(False)
        CType(Me.GridComentario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FObservaciones.ResumeLayout(False)
        Me.FObservaciones.PerformLayout()
        Me.FFechas.ResumeLayout(False)
        Me.FFechas.PerformLayout()
        Me.UiTabPage5.ResumeLayout(False)
        CType(Me.GridNRPauta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage6.ResumeLayout(False)
        CType(Me.GridNRArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage4.ResumeLayout(False)
        Me.picControlEntrega.ResumeLayout(False)
        CType(Me.GridControlEntrega, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PCriterios.ResumeLayout(False)
        Me.PCriterios.PerformLayout()
        Me.PTabPauta.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
