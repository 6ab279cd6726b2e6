Partial Class MntoProcedimiento
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblProcedimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescProcedimiento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CntProcedimiento As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents LblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmdPath As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ULblResponsable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvResponsable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblRevisado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvRevisado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArchivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtArchivo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRevisado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridRevision As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridDepartamentos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridChequeoCalidad As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridChequeoImplantacion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TbcProcedimiento As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TbpProcedimiento As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents PnlProced As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TbpRevision As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents PnlRevision As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TbpAfectados As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents PnlDepartamentos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TbpCheqCalidad As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents PnlChequeoImplantacion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TbpCheqImplantacion As Janus.Windows.UI.Tab.UITabPage

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridRevision_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridRevision_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoProcedimiento))
        Dim GridDepartamentos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridChequeoCalidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridChequeoImplantacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblProcedimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescProcedimiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.CntProcedimiento = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.TbcProcedimiento = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TbpProcedimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.PnlProced = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmdPath = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblResponsable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvResponsable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblRevisado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblRevisado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvRevisado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArchivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtArchivo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TbpRevision = New Janus.Windows.UI.Tab.UITabPage
        Me.PnlRevision = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridRevision = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TbpAfectados = New Janus.Windows.UI.Tab.UITabPage
        Me.PnlDepartamentos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridDepartamentos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TbpCheqCalidad = New Janus.Windows.UI.Tab.UITabPage
        Me.PnlChequeoImplantacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridChequeoCalidad = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TbpCheqImplantacion = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridChequeoImplantacion = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        CType(Me.TbcProcedimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcProcedimiento.SuspendLayout()
        Me.TbpProcedimiento.SuspendLayout()
        Me.PnlProced.SuspendLayout()
        Me.TbpRevision.SuspendLayout()
        Me.PnlRevision.SuspendLayout()
        CType(Me.GridRevision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbpAfectados.SuspendLayout()
        Me.PnlDepartamentos.SuspendLayout()
        CType(Me.GridDepartamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbpCheqCalidad.SuspendLayout()
        Me.PnlChequeoImplantacion.SuspendLayout()
        CType(Me.GridChequeoCalidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbpCheqImplantacion.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GridChequeoImplantacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(656, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TbcProcedimiento)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(648, 324)
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.LblProcedimiento)
        Me.PnlCabecera.Controls.Add(Me.TxtDescProcedimiento)
        Me.PnlCabecera.Controls.Add(Me.CntProcedimiento)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(648, 40)
        Me.PnlCabecera.TabIndex = 0
        '
        'LblProcedimiento
        '
        Me.LblProcedimiento.Location = New System.Drawing.Point(8, 8)
        Me.LblProcedimiento.Name = "LblProcedimiento"
        Me.LblProcedimiento.Size = New System.Drawing.Size(88, 13)
        Me.LblProcedimiento.TabIndex = 3
        Me.LblProcedimiento.Text = "Procedimiento"
        Me.LblProcedimiento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDescProcedimiento
        '
        Me.TryDataBinding(Me.TxtDescProcedimiento, New System.Windows.Forms.Binding("Text", Me, "DescProcedimiento", True))
        Me.TxtDescProcedimiento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescProcedimiento.Location = New System.Drawing.Point(256, 8)
        Me.TxtDescProcedimiento.Name = "TxtDescProcedimiento"
        Me.TxtDescProcedimiento.Size = New System.Drawing.Size(368, 21)
        Me.TxtDescProcedimiento.TabIndex = 1
        '
        'CntProcedimiento
        '
        Me.TryDataBinding(Me.CntProcedimiento, New System.Windows.Forms.Binding("Text", Me, "IDProcedimiento", True))
        Me.CntProcedimiento.DisabledBackColor = System.Drawing.Color.White
        Me.CntProcedimiento.Location = New System.Drawing.Point(104, 8)
        Me.CntProcedimiento.Name = "CntProcedimiento"
        Me.CntProcedimiento.Size = New System.Drawing.Size(135, 23)
        Me.CntProcedimiento.TabIndex = 0
        '
        'TbcProcedimiento
        '
        Me.TbcProcedimiento.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcProcedimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcProcedimiento.Location = New System.Drawing.Point(0, 40)
        Me.TbcProcedimiento.Name = "TbcProcedimiento"
        Me.TbcProcedimiento.Size = New System.Drawing.Size(648, 284)
        Me.TbcProcedimiento.TabIndex = 1
        Me.TbcProcedimiento.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TbpProcedimiento, Me.TbpRevision, Me.TbpAfectados, Me.TbpCheqCalidad, Me.TbpCheqImplantacion})
        Me.TbcProcedimiento.UseThemes = True
        '
        'TbpProcedimiento
        '
        Me.TbpProcedimiento.Controls.Add(Me.PnlProced)
        Me.TbpProcedimiento.Key = "CabProcedimiento"
        Me.TbpProcedimiento.Location = New System.Drawing.Point(1, 21)
        Me.TbpProcedimiento.Name = "TbpProcedimiento"
        Me.TbpProcedimiento.Size = New System.Drawing.Size(646, 262)
        Me.TbpProcedimiento.TabStop = True
        Me.TbpProcedimiento.Text = "Cabecera Procedimiento"
        '
        'PnlProced
        '
        Me.PnlProced.Controls.Add(Me.LblObservaciones)
        Me.PnlProced.Controls.Add(Me.CmdPath)
        Me.PnlProced.Controls.Add(Me.TxtObservaciones)
        Me.PnlProced.Controls.Add(Me.LblResponsable)
        Me.PnlProced.Controls.Add(Me.ULblResponsable)
        Me.PnlProced.Controls.Add(Me.AdvResponsable)
        Me.PnlProced.Controls.Add(Me.LblRevisado)
        Me.PnlProced.Controls.Add(Me.ULblRevisado)
        Me.PnlProced.Controls.Add(Me.AdvRevisado)
        Me.PnlProced.Controls.Add(Me.LblArchivo)
        Me.PnlProced.Controls.Add(Me.TxtArchivo)
        Me.PnlProced.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlProced.Location = New System.Drawing.Point(0, 0)
        Me.PnlProced.Name = "PnlProced"
        Me.PnlProced.Size = New System.Drawing.Size(646, 262)
        Me.PnlProced.TabIndex = 2
        '
        'LblObservaciones
        '
        Me.LblObservaciones.Location = New System.Drawing.Point(8, 8)
        Me.LblObservaciones.Name = "LblObservaciones"
        Me.LblObservaciones.Size = New System.Drawing.Size(91, 13)
        Me.LblObservaciones.TabIndex = 11
        Me.LblObservaciones.Text = "Observaciones"
        Me.LblObservaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdPath
        '
        Me.CmdPath.Location = New System.Drawing.Point(600, 144)
        Me.CmdPath.Name = "CmdPath"
        Me.CmdPath.Size = New System.Drawing.Size(29, 24)
        Me.CmdPath.TabIndex = 4
        Me.CmdPath.Text = "..."
        '
        'TxtObservaciones
        '
        Me.TryDataBinding(Me.TxtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TxtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtObservaciones.Location = New System.Drawing.Point(8, 32)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(632, 104)
        Me.TxtObservaciones.TabIndex = 2
        '
        'LblResponsable
        '
        Me.LblResponsable.Location = New System.Drawing.Point(8, 176)
        Me.LblResponsable.Name = "LblResponsable"
        Me.LblResponsable.Size = New System.Drawing.Size(85, 13)
        Me.LblResponsable.TabIndex = 6
        Me.LblResponsable.Text = "Aprobado por"
        Me.LblResponsable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblResponsable
        '
        Me.TryDataBinding(Me.ULblResponsable, New System.Windows.Forms.Binding("Text", Me, "DescResponsable", True))
        Me.ULblResponsable.Location = New System.Drawing.Point(200, 176)
        Me.ULblResponsable.Name = "ULblResponsable"
        Me.ULblResponsable.Size = New System.Drawing.Size(435, 21)
        Me.ULblResponsable.TabIndex = 7
        Me.ULblResponsable.UseMnemonic = False
        '
        'AdvResponsable
        '
        Me.AdvResponsable.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescResponsable", Me.ULblResponsable)})
        Me.TryDataBinding(Me.AdvResponsable, New System.Windows.Forms.Binding("Text", Me, "IDResponsable", True))
        Me.AdvResponsable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvResponsable.DisplayField = "IDResponsable"
        Me.AdvResponsable.EntityName = "Responsable"
        Me.AdvResponsable.Location = New System.Drawing.Point(96, 176)
        Me.AdvResponsable.Name = "AdvResponsable"
        Me.AdvResponsable.PrimaryDataFields = "IDResponsable"
        Me.AdvResponsable.SecondaryDataFields = "IDResponsable"
        Me.AdvResponsable.Size = New System.Drawing.Size(100, 23)
        Me.AdvResponsable.TabIndex = 5
        Me.AdvResponsable.ViewName = "tbMaestroResponsable"
        '
        'LblRevisado
        '
        Me.LblRevisado.Location = New System.Drawing.Point(8, 208)
        Me.LblRevisado.Name = "LblRevisado"
        Me.LblRevisado.Size = New System.Drawing.Size(82, 13)
        Me.LblRevisado.TabIndex = 8
        Me.LblRevisado.Text = "Revisado por"
        Me.LblRevisado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblRevisado
        '
        Me.TryDataBinding(Me.ULblRevisado, New System.Windows.Forms.Binding("Text", Me, "DescRevisado", True))
        Me.ULblRevisado.Location = New System.Drawing.Point(200, 208)
        Me.ULblRevisado.Name = "ULblRevisado"
        Me.ULblRevisado.Size = New System.Drawing.Size(440, 21)
        Me.ULblRevisado.TabIndex = 9
        Me.ULblRevisado.UseMnemonic = False
        '
        'AdvRevisado
        '
        Me.AdvRevisado.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescResponsable", Me.ULblRevisado)})
        Me.TryDataBinding(Me.AdvRevisado, New System.Windows.Forms.Binding("Text", Me, "IDRevisado", True))
        Me.AdvRevisado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRevisado.DisplayField = "IDResponsable"
        Me.AdvRevisado.EntityName = "Responsable"
        Me.AdvRevisado.Location = New System.Drawing.Point(96, 208)
        Me.AdvRevisado.Name = "AdvRevisado"
        Me.AdvRevisado.PrimaryDataFields = "IDRevisado"
        Me.AdvRevisado.SecondaryDataFields = "IDResponsable"
        Me.AdvRevisado.Size = New System.Drawing.Size(100, 23)
        Me.AdvRevisado.TabIndex = 6
        Me.AdvRevisado.ViewName = "tbMaestroResponsable"
        '
        'LblArchivo
        '
        Me.LblArchivo.Location = New System.Drawing.Point(8, 144)
        Me.LblArchivo.Name = "LblArchivo"
        Me.LblArchivo.Size = New System.Drawing.Size(50, 13)
        Me.LblArchivo.TabIndex = 10
        Me.LblArchivo.Text = "Archivo"
        Me.LblArchivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtArchivo
        '
        Me.TryDataBinding(Me.TxtArchivo, New System.Windows.Forms.Binding("Text", Me, "URLPresupuesto", True))
        Me.TxtArchivo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtArchivo.Location = New System.Drawing.Point(64, 144)
        Me.TxtArchivo.Name = "TxtArchivo"
        Me.TxtArchivo.Size = New System.Drawing.Size(531, 21)
        Me.TxtArchivo.TabIndex = 3
        '
        'TbpRevision
        '
        Me.TbpRevision.Controls.Add(Me.PnlRevision)
        Me.TbpRevision.Key = "Revision"
        Me.TbpRevision.Location = New System.Drawing.Point(1, 21)
        Me.TbpRevision.Name = "TbpRevision"
        Me.TbpRevision.Size = New System.Drawing.Size(646, 262)
        Me.TbpRevision.TabStop = True
        Me.TbpRevision.Text = "Revisión"
        '
        'PnlRevision
        '
        Me.PnlRevision.Controls.Add(Me.GridRevision)
        Me.PnlRevision.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlRevision.Location = New System.Drawing.Point(0, 0)
        Me.PnlRevision.Name = "PnlRevision"
        Me.PnlRevision.Size = New System.Drawing.Size(646, 262)
        Me.PnlRevision.TabIndex = 6
        '
        'GridRevision
        '
        Me.GridRevision.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRevisado", "Responsable", "IDResponsable", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescResponsable", "DescResponsable")}), "tbMaestroResponsable")})
        GridRevision_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridRevision_DesignTimeLayout_Reference_0.Instance"), Object)
        GridRevision_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridRevision_DesignTimeLayout_Reference_0})
        GridRevision_DesignTimeLayout.LayoutString = resources.GetString("GridRevision_DesignTimeLayout.LayoutString")
        Me.GridRevision.DesignTimeLayout = GridRevision_DesignTimeLayout
        Me.GridRevision.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRevision.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRevision.EntityName = "ProcedimientoRevision"
        Me.GridRevision.ImageList = Me.ImageList1
        Me.GridRevision.KeyField = "IDProcRev"
        Me.GridRevision.Location = New System.Drawing.Point(0, 0)
        Me.GridRevision.Name = "GridRevision"
        Me.GridRevision.PrimaryDataFields = "IDProcedimiento"
        Me.GridRevision.SecondaryDataFields = "IDProcedimiento"
        Me.GridRevision.Size = New System.Drawing.Size(646, 262)
        Me.GridRevision.TabIndex = 8
        Me.GridRevision.ViewName = "vfrmProcedimientoRevisionResponsables"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        '
        'TbpAfectados
        '
        Me.TbpAfectados.Controls.Add(Me.PnlDepartamentos)
        Me.TbpAfectados.Key = "DepAfectados"
        Me.TbpAfectados.Location = New System.Drawing.Point(1, 21)
        Me.TbpAfectados.Name = "TbpAfectados"
        Me.TbpAfectados.Size = New System.Drawing.Size(646, 262)
        Me.TbpAfectados.TabStop = True
        Me.TbpAfectados.Text = "Departamentos Afectados"
        '
        'PnlDepartamentos
        '
        Me.PnlDepartamentos.Controls.Add(Me.GridDepartamentos)
        Me.PnlDepartamentos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDepartamentos.Location = New System.Drawing.Point(0, 0)
        Me.PnlDepartamentos.Name = "PnlDepartamentos"
        Me.PnlDepartamentos.Size = New System.Drawing.Size(646, 262)
        Me.PnlDepartamentos.TabIndex = 5
        '
        'GridDepartamentos
        '
        Me.GridDepartamentos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDepartamento", "Departamento", "IDDepartamento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescDepartamento", "DescDepartamento")}), "tbMaestroDepartamento")})
        GridDepartamentos_DesignTimeLayout.LayoutString = resources.GetString("GridDepartamentos_DesignTimeLayout.LayoutString")
        Me.GridDepartamentos.DesignTimeLayout = GridDepartamentos_DesignTimeLayout
        Me.GridDepartamentos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDepartamentos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDepartamentos.EntityName = "ProcedimientoDepar"
        Me.GridDepartamentos.KeyField = "IDDepartamento"
        Me.GridDepartamentos.Location = New System.Drawing.Point(0, 0)
        Me.GridDepartamentos.Name = "GridDepartamentos"
        Me.GridDepartamentos.PrimaryDataFields = "IDProcedimiento"
        Me.GridDepartamentos.SecondaryDataFields = "IDProcedimiento"
        Me.GridDepartamentos.Size = New System.Drawing.Size(646, 262)
        Me.GridDepartamentos.TabIndex = 9
        Me.GridDepartamentos.ViewName = "vfrmProcedimientoDepartamento"
        '
        'TbpCheqCalidad
        '
        Me.TbpCheqCalidad.Controls.Add(Me.PnlChequeoImplantacion)
        Me.TbpCheqCalidad.Key = "CheqCalidad"
        Me.TbpCheqCalidad.Location = New System.Drawing.Point(1, 21)
        Me.TbpCheqCalidad.Name = "TbpCheqCalidad"
        Me.TbpCheqCalidad.Size = New System.Drawing.Size(646, 262)
        Me.TbpCheqCalidad.TabStop = True
        Me.TbpCheqCalidad.Text = "Chequeos Calidad"
        '
        'PnlChequeoImplantacion
        '
        Me.PnlChequeoImplantacion.Controls.Add(Me.GridChequeoCalidad)
        Me.PnlChequeoImplantacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlChequeoImplantacion.Location = New System.Drawing.Point(0, 0)
        Me.PnlChequeoImplantacion.Name = "PnlChequeoImplantacion"
        Me.PnlChequeoImplantacion.Size = New System.Drawing.Size(646, 262)
        Me.PnlChequeoImplantacion.TabIndex = 3
        '
        'GridChequeoCalidad
        '
        Me.GridChequeoCalidad.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDChequeo", "Chequeo", "IDChequeo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescChequeo", "DescChequeo")}), "tbMaestroChequeo")})
        GridChequeoCalidad_DesignTimeLayout.LayoutString = resources.GetString("GridChequeoCalidad_DesignTimeLayout.LayoutString")
        Me.GridChequeoCalidad.DesignTimeLayout = GridChequeoCalidad_DesignTimeLayout
        Me.GridChequeoCalidad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridChequeoCalidad.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridChequeoCalidad.EntityName = "ProcedimientoChequeo"
        Me.GridChequeoCalidad.KeyField = "IDProcChequeo"
        Me.GridChequeoCalidad.Location = New System.Drawing.Point(0, 0)
        Me.GridChequeoCalidad.Name = "GridChequeoCalidad"
        Me.GridChequeoCalidad.PrimaryDataFields = "IDProcedimiento"
        Me.GridChequeoCalidad.SecondaryDataFields = "IDProcedimiento"
        Me.GridChequeoCalidad.Size = New System.Drawing.Size(646, 262)
        Me.GridChequeoCalidad.TabIndex = 11
        Me.GridChequeoCalidad.ViewName = "vFRMProcedimientoChequeoCalidad"
        '
        'TbpCheqImplantacion
        '
        Me.TbpCheqImplantacion.Controls.Add(Me.Panel1)
        Me.TbpCheqImplantacion.Key = "CheqImplantacion"
        Me.TbpCheqImplantacion.Location = New System.Drawing.Point(1, 21)
        Me.TbpCheqImplantacion.Name = "TbpCheqImplantacion"
        Me.TbpCheqImplantacion.Size = New System.Drawing.Size(646, 262)
        Me.TbpCheqImplantacion.TabStop = True
        Me.TbpCheqImplantacion.Text = "Chequeos Implantación"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GridChequeoImplantacion)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(646, 262)
        Me.Panel1.TabIndex = 3
        '
        'GridChequeoImplantacion
        '
        Me.GridChequeoImplantacion.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDChequeo", "Chequeo", "IDChequeo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescChequeo", "DescChequeo")}), "tbMaestroChequeo")})
        GridChequeoImplantacion_DesignTimeLayout.LayoutString = resources.GetString("GridChequeoImplantacion_DesignTimeLayout.LayoutString")
        Me.GridChequeoImplantacion.DesignTimeLayout = GridChequeoImplantacion_DesignTimeLayout
        Me.GridChequeoImplantacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridChequeoImplantacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridChequeoImplantacion.EntityName = "ProcedimientoChequeo"
        Me.GridChequeoImplantacion.KeyField = "IDProcChequeo"
        Me.GridChequeoImplantacion.Location = New System.Drawing.Point(0, 0)
        Me.GridChequeoImplantacion.Name = "GridChequeoImplantacion"
        Me.GridChequeoImplantacion.PrimaryDataFields = "IDProcedimiento"
        Me.GridChequeoImplantacion.SecondaryDataFields = "IDProcedimiento"
        Me.GridChequeoImplantacion.Size = New System.Drawing.Size(646, 262)
        Me.GridChequeoImplantacion.TabIndex = 12
        Me.GridChequeoImplantacion.ViewName = "vFRMProcedimientoChequeoImplantacion"
        '
        'MntoProcedimiento
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(656, 397)
        Me.EntityName = "Procedimiento"
        Me.Name = "MntoProcedimiento"
        Me.NavigationFields = "IDProcedimiento"
        Me.Text = "MntoProcedimiento"
        Me.ViewName = "frmMntoProcedimiento"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        CType(Me.TbcProcedimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcProcedimiento.ResumeLayout(False)
        Me.TbpProcedimiento.ResumeLayout(False)
        Me.PnlProced.ResumeLayout(False)
        Me.PnlProced.PerformLayout()
        Me.TbpRevision.ResumeLayout(False)
        Me.PnlRevision.ResumeLayout(False)
        CType(Me.GridRevision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbpAfectados.ResumeLayout(False)
        Me.PnlDepartamentos.ResumeLayout(False)
        CType(Me.GridDepartamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbpCheqCalidad.ResumeLayout(False)
        Me.PnlChequeoImplantacion.ResumeLayout(False)
        CType(Me.GridChequeoCalidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbpCheqImplantacion.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridChequeoImplantacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
