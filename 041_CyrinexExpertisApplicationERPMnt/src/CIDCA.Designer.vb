Partial Class CIDCA
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente prodedimiento
    'Puede modificarse usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDCA))
    Me.AdvAccion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
    Me.LblAccion = New Cyrinex.Expertis.Engine.UI.Label()
    Me.AdvCausa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
    Me.LblCausa = New Cyrinex.Expertis.Engine.UI.Label()
    Me.AdvDefecto = New Cyrinex.Expertis.Engine.UI.AdvSearch()
    Me.LblDefecto = New Cyrinex.Expertis.Engine.UI.Label()
    Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
    Me.LblActivo = New Cyrinex.Expertis.Engine.UI.Label()
    Me.LblSolicitud = New Cyrinex.Expertis.Engine.UI.Label()
    Me.LblPlanificada = New Cyrinex.Expertis.Engine.UI.Label()
    Me.LblCierre = New Cyrinex.Expertis.Engine.UI.Label()
    Me.LblInicio = New Cyrinex.Expertis.Engine.UI.Label()
    Me.LblHastaSolicitud = New Cyrinex.Expertis.Engine.UI.Label()
    Me.LblPlanificadaHasta = New Cyrinex.Expertis.Engine.UI.Label()
    Me.LblCierreHasta = New Cyrinex.Expertis.Engine.UI.Label()
    Me.LblInicioHasta = New Cyrinex.Expertis.Engine.UI.Label()
    Me.ClbFechaSolicitudDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
    Me.ClbFechaPlanificadaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
    Me.ClbFechaCierreDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
    Me.ClbFechaInicioDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
    Me.ClbFechaSolicitudHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
    Me.ClbFechaPlanificadaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
    Me.ClbFechaCierreHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
    Me.ClbFechaInicioHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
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
    Me.FilterPanel.Controls.Add(Me.ClbFechaInicioHasta)
    Me.FilterPanel.Controls.Add(Me.ClbFechaCierreHasta)
    Me.FilterPanel.Controls.Add(Me.ClbFechaPlanificadaHasta)
    Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitudHasta)
    Me.FilterPanel.Controls.Add(Me.ClbFechaInicioDesde)
    Me.FilterPanel.Controls.Add(Me.ClbFechaCierreDesde)
    Me.FilterPanel.Controls.Add(Me.ClbFechaPlanificadaDesde)
    Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitudDesde)
    Me.FilterPanel.Controls.Add(Me.AdvAccion)
    Me.FilterPanel.Controls.Add(Me.AdvCausa)
    Me.FilterPanel.Controls.Add(Me.AdvDefecto)
    Me.FilterPanel.Controls.Add(Me.AdvActivo)
    Me.FilterPanel.Controls.Add(Me.LblInicioHasta)
    Me.FilterPanel.Controls.Add(Me.LblCierreHasta)
    Me.FilterPanel.Controls.Add(Me.LblPlanificadaHasta)
    Me.FilterPanel.Controls.Add(Me.LblHastaSolicitud)
    Me.FilterPanel.Controls.Add(Me.LblInicio)
    Me.FilterPanel.Controls.Add(Me.LblCierre)
    Me.FilterPanel.Controls.Add(Me.LblPlanificada)
    Me.FilterPanel.Controls.Add(Me.LblSolicitud)
    Me.FilterPanel.Controls.Add(Me.LblAccion)
    Me.FilterPanel.Controls.Add(Me.LblCausa)
    Me.FilterPanel.Controls.Add(Me.LblDefecto)
    Me.FilterPanel.Controls.Add(Me.LblActivo)
    Me.FilterPanel.Location = New System.Drawing.Point(0, 301)
    Me.FilterPanel.Size = New System.Drawing.Size(704, 120)
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(704, 301)
    '
    'Grid
    '
    Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
    Me.Grid.EntityName = ""
    Me.Grid.Size = New System.Drawing.Size(704, 301)
    Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.Grid.ViewName = ""
    '
    'CheckAll
    '
    Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
    '
    'UncheckAll
    '
    Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
    '
    'ShowAllCheckedItems
    '
    Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
    Me.Toolbar.Size = New System.Drawing.Size(245, 28)
    '
    'Menubar
    '
    Me.Menubar.Location = New System.Drawing.Point(0, 28)
    '
    'MainPanel
    '
    Me.MainPanel.Size = New System.Drawing.Size(704, 421)
    '
    'ExecuteActions
    '
    Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 421)
    '
    'AdvAccion
    '
    Me.AdvAccion.DisabledBackColor = System.Drawing.Color.White
    Me.AdvAccion.DisplayField = "IDAccionOT"
    Me.AdvAccion.EntityName = "MntoAccionOT"
    Me.AdvAccion.Location = New System.Drawing.Point(72, 88)
    Me.AdvAccion.Name = "AdvAccion"
    Me.AdvAccion.PrimaryDataFields = "IDAccionOT"
    Me.AdvAccion.SecondaryDataFields = "IDAccionOT"
    Me.AdvAccion.Size = New System.Drawing.Size(120, 23)
    Me.AdvAccion.TabIndex = 7
    Me.AdvAccion.ViewName = "tbMntoAccionOT"
    '
    'LblAccion
    '
    Me.LblAccion.Location = New System.Drawing.Point(10, 93)
    Me.LblAccion.Name = "LblAccion"
    Me.LblAccion.Size = New System.Drawing.Size(44, 13)
    Me.LblAccion.TabIndex = 6
    Me.LblAccion.Text = "Acción"
    Me.LblAccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvCausa
    '
    Me.AdvCausa.DisabledBackColor = System.Drawing.Color.White
    Me.AdvCausa.DisplayField = "IDCausaOT"
    Me.AdvCausa.EntityName = "MntoCausaOT"
    Me.AdvCausa.Location = New System.Drawing.Point(72, 64)
    Me.AdvCausa.Name = "AdvCausa"
    Me.AdvCausa.PrimaryDataFields = "IDCausaOT"
    Me.AdvCausa.SecondaryDataFields = "IDCausaOT"
    Me.AdvCausa.Size = New System.Drawing.Size(120, 23)
    Me.AdvCausa.TabIndex = 5
    Me.AdvCausa.ViewName = "tbMntoCausaOT"
    '
    'LblCausa
    '
    Me.LblCausa.Location = New System.Drawing.Point(10, 69)
    Me.LblCausa.Name = "LblCausa"
    Me.LblCausa.Size = New System.Drawing.Size(43, 13)
    Me.LblCausa.TabIndex = 4
    Me.LblCausa.Text = "Causa"
    Me.LblCausa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvDefecto
    '
    Me.AdvDefecto.DisabledBackColor = System.Drawing.Color.White
    Me.AdvDefecto.DisplayField = "IDDefecto"
    Me.AdvDefecto.EntityName = "MntoDefecto"
    Me.AdvDefecto.Location = New System.Drawing.Point(72, 40)
    Me.AdvDefecto.Name = "AdvDefecto"
    Me.AdvDefecto.PrimaryDataFields = "IDDefecto"
    Me.AdvDefecto.SecondaryDataFields = "IDDefecto"
    Me.AdvDefecto.Size = New System.Drawing.Size(120, 23)
    Me.AdvDefecto.TabIndex = 3
    Me.AdvDefecto.ViewName = "tbMntoDefecto"
    '
    'LblDefecto
    '
    Me.LblDefecto.Location = New System.Drawing.Point(10, 45)
    Me.LblDefecto.Name = "LblDefecto"
    Me.LblDefecto.Size = New System.Drawing.Size(51, 13)
    Me.LblDefecto.TabIndex = 2
    Me.LblDefecto.Text = "Defecto"
    Me.LblDefecto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvActivo
    '
    Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
    Me.AdvActivo.DisplayField = "IDActivo"
    Me.AdvActivo.EntityName = "Activo"
    Me.AdvActivo.Location = New System.Drawing.Point(72, 16)
    Me.AdvActivo.Name = "AdvActivo"
    Me.AdvActivo.PrimaryDataFields = "IDActivo"
    Me.AdvActivo.SecondaryDataFields = "IDActivo"
    Me.AdvActivo.Size = New System.Drawing.Size(120, 23)
    Me.AdvActivo.TabIndex = 1
    Me.AdvActivo.ViewName = "tbMaestroActivo"
    '
    'LblActivo
    '
    Me.LblActivo.Location = New System.Drawing.Point(10, 21)
    Me.LblActivo.Name = "LblActivo"
    Me.LblActivo.Size = New System.Drawing.Size(42, 13)
    Me.LblActivo.TabIndex = 0
    Me.LblActivo.Text = "Activo"
    Me.LblActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblSolicitud
    '
    Me.LblSolicitud.Location = New System.Drawing.Point(385, 21)
    Me.LblSolicitud.Name = "LblSolicitud"
    Me.LblSolicitud.Size = New System.Drawing.Size(92, 13)
    Me.LblSolicitud.TabIndex = 8
    Me.LblSolicitud.Text = "Fecha Solicitud"
    Me.LblSolicitud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblPlanificada
    '
    Me.LblPlanificada.Location = New System.Drawing.Point(385, 45)
    Me.LblPlanificada.Name = "LblPlanificada"
    Me.LblPlanificada.Size = New System.Drawing.Size(105, 13)
    Me.LblPlanificada.TabIndex = 12
    Me.LblPlanificada.Text = "Fecha Planificada"
    Me.LblPlanificada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblCierre
    '
    Me.LblCierre.Location = New System.Drawing.Point(385, 69)
    Me.LblCierre.Name = "LblCierre"
    Me.LblCierre.Size = New System.Drawing.Size(80, 13)
    Me.LblCierre.TabIndex = 16
    Me.LblCierre.Text = "Fecha Cierre"
    Me.LblCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblInicio
    '
    Me.LblInicio.Location = New System.Drawing.Point(385, 93)
    Me.LblInicio.Name = "LblInicio"
    Me.LblInicio.Size = New System.Drawing.Size(75, 13)
    Me.LblInicio.TabIndex = 20
    Me.LblInicio.Text = "Fecha Inicio"
    Me.LblInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblHastaSolicitud
    '
    Me.LblHastaSolicitud.Location = New System.Drawing.Point(592, 16)
    Me.LblHastaSolicitud.Name = "LblHastaSolicitud"
    Me.LblHastaSolicitud.Size = New System.Drawing.Size(12, 13)
    Me.LblHastaSolicitud.TabIndex = 10
    Me.LblHastaSolicitud.Text = "-"
    Me.LblHastaSolicitud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblPlanificadaHasta
    '
    Me.LblPlanificadaHasta.Location = New System.Drawing.Point(592, 40)
    Me.LblPlanificadaHasta.Name = "LblPlanificadaHasta"
    Me.LblPlanificadaHasta.Size = New System.Drawing.Size(12, 13)
    Me.LblPlanificadaHasta.TabIndex = 14
    Me.LblPlanificadaHasta.Text = "-"
    Me.LblPlanificadaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblCierreHasta
    '
    Me.LblCierreHasta.Location = New System.Drawing.Point(592, 64)
    Me.LblCierreHasta.Name = "LblCierreHasta"
    Me.LblCierreHasta.Size = New System.Drawing.Size(12, 13)
    Me.LblCierreHasta.TabIndex = 18
    Me.LblCierreHasta.Text = "-"
    Me.LblCierreHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblInicioHasta
    '
    Me.LblInicioHasta.Location = New System.Drawing.Point(592, 88)
    Me.LblInicioHasta.Name = "LblInicioHasta"
    Me.LblInicioHasta.Size = New System.Drawing.Size(12, 13)
    Me.LblInicioHasta.TabIndex = 22
    Me.LblInicioHasta.Text = "-"
    Me.LblInicioHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ClbFechaSolicitudDesde
    '
    Me.ClbFechaSolicitudDesde.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaSolicitudDesde.Location = New System.Drawing.Point(496, 16)
    Me.ClbFechaSolicitudDesde.Name = "ClbFechaSolicitudDesde"
    Me.ClbFechaSolicitudDesde.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaSolicitudDesde.TabIndex = 9
    '
    'ClbFechaPlanificadaDesde
    '
    Me.ClbFechaPlanificadaDesde.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaPlanificadaDesde.Location = New System.Drawing.Point(496, 40)
    Me.ClbFechaPlanificadaDesde.Name = "ClbFechaPlanificadaDesde"
    Me.ClbFechaPlanificadaDesde.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaPlanificadaDesde.TabIndex = 13
    '
    'ClbFechaCierreDesde
    '
    Me.ClbFechaCierreDesde.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaCierreDesde.Location = New System.Drawing.Point(496, 64)
    Me.ClbFechaCierreDesde.Name = "ClbFechaCierreDesde"
    Me.ClbFechaCierreDesde.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaCierreDesde.TabIndex = 17
    '
    'ClbFechaInicioDesde
    '
    Me.ClbFechaInicioDesde.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaInicioDesde.Location = New System.Drawing.Point(496, 88)
    Me.ClbFechaInicioDesde.Name = "ClbFechaInicioDesde"
    Me.ClbFechaInicioDesde.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaInicioDesde.TabIndex = 21
    '
    'ClbFechaSolicitudHasta
    '
    Me.ClbFechaSolicitudHasta.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaSolicitudHasta.Location = New System.Drawing.Point(608, 16)
    Me.ClbFechaSolicitudHasta.Name = "ClbFechaSolicitudHasta"
    Me.ClbFechaSolicitudHasta.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaSolicitudHasta.TabIndex = 11
    '
    'ClbFechaPlanificadaHasta
    '
    Me.ClbFechaPlanificadaHasta.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaPlanificadaHasta.Location = New System.Drawing.Point(608, 40)
    Me.ClbFechaPlanificadaHasta.Name = "ClbFechaPlanificadaHasta"
    Me.ClbFechaPlanificadaHasta.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaPlanificadaHasta.TabIndex = 15
    '
    'ClbFechaCierreHasta
    '
    Me.ClbFechaCierreHasta.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaCierreHasta.Location = New System.Drawing.Point(608, 64)
    Me.ClbFechaCierreHasta.Name = "ClbFechaCierreHasta"
    Me.ClbFechaCierreHasta.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaCierreHasta.TabIndex = 19
    '
    'ClbFechaInicioHasta
    '
    Me.ClbFechaInicioHasta.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaInicioHasta.Location = New System.Drawing.Point(608, 88)
    Me.ClbFechaInicioHasta.Name = "ClbFechaInicioHasta"
    Me.ClbFechaInicioHasta.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaInicioHasta.TabIndex = 23
    '
    'CIDCA
    '
    Me.AllowDynamicFilter = False
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(712, 509)
    Me.EntityName = ""
    Me.KeyField = ""
    Me.Name = "CIDCA"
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
    Me.ResumeLayout(False)

  End Sub

    Friend WithEvents lblcFwiIDActivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents LblSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblPlanificada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblCierre As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblInicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblHastaSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblPlanificadaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblCierreHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblInicioHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaSolicitudDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaPlanificadaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaCierreDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaInicioDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaSolicitudHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaPlanificadaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaCierreHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaInicioHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents AdvAccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblAccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvCausa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblCausa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvDefecto As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblDefecto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblActivo As Cyrinex.Expertis.Engine.UI.Label
End Class
