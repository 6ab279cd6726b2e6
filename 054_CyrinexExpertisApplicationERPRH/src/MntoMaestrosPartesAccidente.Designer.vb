<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoMaestrosPartesAccidente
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

    Friend WithEvents Export As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TabMaestros As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageTipoLugar As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridTipoLugar As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageTipoTrabajo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridTipoTrabajo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageActividadFisica As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridActividadFisica As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageDesviacion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridDesviacion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageFormaContacto As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridFormaContacto As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageParteLesionada As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridParteLesionada As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageDescripcionLesion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridDescripcionLesion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Export1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Excel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Excel1 As Janus.Windows.UI.CommandBars.UICommand

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoMaestrosPartesAccidente))
        Dim GridTipoLugar_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridTipoTrabajo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridActividadFisica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridDesviacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridFormaContacto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridParteLesionada_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridDescripcionLesion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Export = New Janus.Windows.UI.CommandBars.UICommand("Export")
        Me.Excel1 = New Janus.Windows.UI.CommandBars.UICommand("Excel")
        Me.TabMaestros = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageTipoLugar = New Janus.Windows.UI.Tab.UITabPage
        Me.GridTipoLugar = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageTipoTrabajo = New Janus.Windows.UI.Tab.UITabPage
        Me.GridTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageActividadFisica = New Janus.Windows.UI.Tab.UITabPage
        Me.GridActividadFisica = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageDesviacion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridDesviacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageFormaContacto = New Janus.Windows.UI.Tab.UITabPage
        Me.GridFormaContacto = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageParteLesionada = New Janus.Windows.UI.Tab.UITabPage
        Me.GridParteLesionada = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageDescripcionLesion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridDescripcionLesion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Export1 = New Janus.Windows.UI.CommandBars.UICommand("Export")
        Me.Excel = New Janus.Windows.UI.CommandBars.UICommand("Excel")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TabMaestros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMaestros.SuspendLayout()
        Me.TabPageTipoLugar.SuspendLayout()
        CType(Me.GridTipoLugar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageTipoTrabajo.SuspendLayout()
        CType(Me.GridTipoTrabajo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageActividadFisica.SuspendLayout()
        CType(Me.GridActividadFisica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDesviacion.SuspendLayout()
        CType(Me.GridDesviacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageFormaContacto.SuspendLayout()
        CType(Me.GridFormaContacto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageParteLesionada.SuspendLayout()
        CType(Me.GridParteLesionada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDescripcionLesion.SuspendLayout()
        CType(Me.GridDescripcionLesion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Export1})
        Me.ToolBar.Size = New System.Drawing.Size(356, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Export, Me.Excel})
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        Me.GoFirst.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        Me.GoPrevious.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        Me.GoNext.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        Me.GoLast.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabMaestros)
        Me.MainPanel.Size = New System.Drawing.Size(800, 181)
        '
        'Export
        '
        Me.Export.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Excel1})
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Key = "Export"
        Me.Export.Name = "Export"
        '
        'Excel1
        '
        Me.Excel1.Key = "Excel"
        Me.Excel1.Name = "Excel1"
        '
        'TabMaestros
        '
        Me.TabMaestros.BackColor = System.Drawing.Color.White
        Me.TabMaestros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMaestros.Location = New System.Drawing.Point(0, 0)
        Me.TabMaestros.Name = "TabMaestros"
        Me.TabMaestros.Size = New System.Drawing.Size(800, 181)
        Me.TabMaestros.TabIndex = 0
        Me.TabMaestros.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageTipoLugar, Me.TabPageTipoTrabajo, Me.TabPageActividadFisica, Me.TabPageDesviacion, Me.TabPageFormaContacto, Me.TabPageParteLesionada, Me.TabPageDescripcionLesion})
        Me.TabMaestros.UseThemes = True
        '
        'TabPageTipoLugar
        '
        Me.TabPageTipoLugar.Controls.Add(Me.GridTipoLugar)
        Me.TabPageTipoLugar.Location = New System.Drawing.Point(1, 21)
        Me.TabPageTipoLugar.Name = "TabPageTipoLugar"
        Me.TabPageTipoLugar.Size = New System.Drawing.Size(798, 159)
        Me.TabPageTipoLugar.TabStop = True
        Me.TabPageTipoLugar.Text = "Tipo de Lugar"
        '
        'GridTipoLugar
        '
        GridTipoLugar_DesignTimeLayout.LayoutString = resources.GetString("GridTipoLugar_DesignTimeLayout.LayoutString")
        Me.GridTipoLugar.DesignTimeLayout = GridTipoLugar_DesignTimeLayout
        Me.GridTipoLugar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTipoLugar.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridTipoLugar.EntityName = "RHITLugar"
        Me.GridTipoLugar.Location = New System.Drawing.Point(0, 0)
        Me.GridTipoLugar.Name = "GridTipoLugar"
        Me.GridTipoLugar.PrimaryDataFields = ""
        Me.GridTipoLugar.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridTipoLugar.SecondaryDataFields = ""
        Me.GridTipoLugar.Size = New System.Drawing.Size(798, 159)
        Me.GridTipoLugar.TabIndex = 0
        Me.GridTipoLugar.ViewName = "vMntoRHITLugar"
        '
        'TabPageTipoTrabajo
        '
        Me.TabPageTipoTrabajo.Controls.Add(Me.GridTipoTrabajo)
        Me.TabPageTipoTrabajo.Location = New System.Drawing.Point(1, 22)
        Me.TabPageTipoTrabajo.Name = "TabPageTipoTrabajo"
        Me.TabPageTipoTrabajo.Size = New System.Drawing.Size(798, 131)
        Me.TabPageTipoTrabajo.TabStop = True
        Me.TabPageTipoTrabajo.Text = "TipoTrabajo"
        '
        'GridTipoTrabajo
        '
        GridTipoTrabajo_DesignTimeLayout.LayoutString = resources.GetString("GridTipoTrabajo_DesignTimeLayout.LayoutString")
        Me.GridTipoTrabajo.DesignTimeLayout = GridTipoTrabajo_DesignTimeLayout
        Me.GridTipoTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTipoTrabajo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridTipoTrabajo.EntityName = "RHITTipoTrabajo"
        Me.GridTipoTrabajo.Location = New System.Drawing.Point(0, 0)
        Me.GridTipoTrabajo.Name = "GridTipoTrabajo"
        Me.GridTipoTrabajo.PrimaryDataFields = ""
        Me.GridTipoTrabajo.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridTipoTrabajo.SecondaryDataFields = ""
        Me.GridTipoTrabajo.Size = New System.Drawing.Size(798, 131)
        Me.GridTipoTrabajo.TabIndex = 0
        Me.GridTipoTrabajo.ViewName = "vMntoRHITTipoTrabajo"
        '
        'TabPageActividadFisica
        '
        Me.TabPageActividadFisica.Controls.Add(Me.GridActividadFisica)
        Me.TabPageActividadFisica.Location = New System.Drawing.Point(1, 22)
        Me.TabPageActividadFisica.Name = "TabPageActividadFisica"
        Me.TabPageActividadFisica.Size = New System.Drawing.Size(798, 131)
        Me.TabPageActividadFisica.TabStop = True
        Me.TabPageActividadFisica.Text = "Actividad Física"
        '
        'GridActividadFisica
        '
        GridActividadFisica_DesignTimeLayout.LayoutString = resources.GetString("GridActividadFisica_DesignTimeLayout.LayoutString")
        Me.GridActividadFisica.DesignTimeLayout = GridActividadFisica_DesignTimeLayout
        Me.GridActividadFisica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridActividadFisica.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridActividadFisica.EntityName = "RHITActividadFisica"
        Me.GridActividadFisica.Location = New System.Drawing.Point(0, 0)
        Me.GridActividadFisica.Name = "GridActividadFisica"
        Me.GridActividadFisica.PrimaryDataFields = ""
        Me.GridActividadFisica.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridActividadFisica.SecondaryDataFields = ""
        Me.GridActividadFisica.Size = New System.Drawing.Size(798, 131)
        Me.GridActividadFisica.TabIndex = 0
        Me.GridActividadFisica.ViewName = "vMntoRHITActividadFisica"
        '
        'TabPageDesviacion
        '
        Me.TabPageDesviacion.Controls.Add(Me.GridDesviacion)
        Me.TabPageDesviacion.Location = New System.Drawing.Point(1, 22)
        Me.TabPageDesviacion.Name = "TabPageDesviacion"
        Me.TabPageDesviacion.Size = New System.Drawing.Size(798, 131)
        Me.TabPageDesviacion.TabStop = True
        Me.TabPageDesviacion.Text = "Desviación"
        '
        'GridDesviacion
        '
        GridDesviacion_DesignTimeLayout.LayoutString = resources.GetString("GridDesviacion_DesignTimeLayout.LayoutString")
        Me.GridDesviacion.DesignTimeLayout = GridDesviacion_DesignTimeLayout
        Me.GridDesviacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDesviacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDesviacion.EntityName = "RHITDesviacion"
        Me.GridDesviacion.Location = New System.Drawing.Point(0, 0)
        Me.GridDesviacion.Name = "GridDesviacion"
        Me.GridDesviacion.PrimaryDataFields = ""
        Me.GridDesviacion.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridDesviacion.SecondaryDataFields = ""
        Me.GridDesviacion.Size = New System.Drawing.Size(798, 131)
        Me.GridDesviacion.TabIndex = 0
        Me.GridDesviacion.ViewName = "vMntoRHITDesviacion"
        '
        'TabPageFormaContacto
        '
        Me.TabPageFormaContacto.Controls.Add(Me.GridFormaContacto)
        Me.TabPageFormaContacto.Location = New System.Drawing.Point(1, 22)
        Me.TabPageFormaContacto.Name = "TabPageFormaContacto"
        Me.TabPageFormaContacto.Size = New System.Drawing.Size(798, 131)
        Me.TabPageFormaContacto.TabStop = True
        Me.TabPageFormaContacto.Text = "Forma Contacto"
        '
        'GridFormaContacto
        '
        GridFormaContacto_DesignTimeLayout.LayoutString = resources.GetString("GridFormaContacto_DesignTimeLayout.LayoutString")
        Me.GridFormaContacto.DesignTimeLayout = GridFormaContacto_DesignTimeLayout
        Me.GridFormaContacto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFormaContacto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridFormaContacto.EntityName = "RHITForma"
        Me.GridFormaContacto.Location = New System.Drawing.Point(0, 0)
        Me.GridFormaContacto.Name = "GridFormaContacto"
        Me.GridFormaContacto.PrimaryDataFields = ""
        Me.GridFormaContacto.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridFormaContacto.SecondaryDataFields = ""
        Me.GridFormaContacto.Size = New System.Drawing.Size(798, 131)
        Me.GridFormaContacto.TabIndex = 0
        Me.GridFormaContacto.ViewName = "vMntoRHITForma"
        '
        'TabPageParteLesionada
        '
        Me.TabPageParteLesionada.Controls.Add(Me.GridParteLesionada)
        Me.TabPageParteLesionada.Location = New System.Drawing.Point(1, 21)
        Me.TabPageParteLesionada.Name = "TabPageParteLesionada"
        Me.TabPageParteLesionada.Size = New System.Drawing.Size(798, 159)
        Me.TabPageParteLesionada.TabStop = True
        Me.TabPageParteLesionada.Text = "Parte Lesionada"
        '
        'GridParteLesionada
        '
        GridParteLesionada_DesignTimeLayout.LayoutString = resources.GetString("GridParteLesionada_DesignTimeLayout.LayoutString")
        Me.GridParteLesionada.DesignTimeLayout = GridParteLesionada_DesignTimeLayout
        Me.GridParteLesionada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridParteLesionada.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridParteLesionada.EntityName = "RHITParteLesionada"
        Me.GridParteLesionada.Location = New System.Drawing.Point(0, 0)
        Me.GridParteLesionada.Name = "GridParteLesionada"
        Me.GridParteLesionada.PrimaryDataFields = ""
        Me.GridParteLesionada.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridParteLesionada.SecondaryDataFields = ""
        Me.GridParteLesionada.Size = New System.Drawing.Size(798, 159)
        Me.GridParteLesionada.TabIndex = 0
        Me.GridParteLesionada.ViewName = "vMntoRHITParteLesionada"
        '
        'TabPageDescripcionLesion
        '
        Me.TabPageDescripcionLesion.Controls.Add(Me.GridDescripcionLesion)
        Me.TabPageDescripcionLesion.Location = New System.Drawing.Point(1, 22)
        Me.TabPageDescripcionLesion.Name = "TabPageDescripcionLesion"
        Me.TabPageDescripcionLesion.Size = New System.Drawing.Size(798, 131)
        Me.TabPageDescripcionLesion.TabStop = True
        Me.TabPageDescripcionLesion.Text = "Descripción Lesión"
        '
        'GridDescripcionLesion
        '
        GridDescripcionLesion_DesignTimeLayout.LayoutString = resources.GetString("GridDescripcionLesion_DesignTimeLayout.LayoutString")
        Me.GridDescripcionLesion.DesignTimeLayout = GridDescripcionLesion_DesignTimeLayout
        Me.GridDescripcionLesion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDescripcionLesion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDescripcionLesion.EntityName = "RHITTipoLesion"
        Me.GridDescripcionLesion.Location = New System.Drawing.Point(0, 0)
        Me.GridDescripcionLesion.Name = "GridDescripcionLesion"
        Me.GridDescripcionLesion.PrimaryDataFields = ""
        Me.GridDescripcionLesion.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridDescripcionLesion.SecondaryDataFields = ""
        Me.GridDescripcionLesion.Size = New System.Drawing.Size(798, 131)
        Me.GridDescripcionLesion.TabIndex = 0
        Me.GridDescripcionLesion.ViewName = "vMntoRHITDescripcionLesion"
        '
        'Export1
        '
        Me.Export1.Key = "Export"
        Me.Export1.Name = "Export1"
        '
        'Excel
        '
        Me.Excel.Icon = CType(resources.GetObject("Excel.Icon"), System.Drawing.Icon)
        Me.Excel.Key = "Excel"
        Me.Excel.Name = "Excel"
        Me.Excel.Text = "A Excel..."
        '
        'MntoMaestrosPartesAccidente
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(808, 254)
        Me.Name = "MntoMaestrosPartesAccidente"
        Me.Text = "MntoMaestrosPartesAccidente"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabMaestros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMaestros.ResumeLayout(False)
        Me.TabPageTipoLugar.ResumeLayout(False)
        CType(Me.GridTipoLugar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageTipoTrabajo.ResumeLayout(False)
        CType(Me.GridTipoTrabajo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageActividadFisica.ResumeLayout(False)
        CType(Me.GridActividadFisica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDesviacion.ResumeLayout(False)
        CType(Me.GridDesviacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageFormaContacto.ResumeLayout(False)
        CType(Me.GridFormaContacto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageParteLesionada.ResumeLayout(False)
        CType(Me.GridParteLesionada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDescripcionLesion.ResumeLayout(False)
        CType(Me.GridDescripcionLesion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
