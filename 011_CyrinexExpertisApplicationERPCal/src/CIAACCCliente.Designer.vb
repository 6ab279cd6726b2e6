Partial Class CIAACCCliente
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
    Friend WithEvents lblFwIFAccionHasta As Engine.UI.Label
    Friend WithEvents lblFwIFCierreDesde As Engine.UI.Label
    Friend WithEvents lblFwIFCierreHasta As Engine.UI.Label
    Friend WithEvents lblFwIFAccionDesde As Engine.UI.Label
    Friend WithEvents lblFwIIDIncidencia As Engine.UI.Label
    Friend WithEvents lblFwIIDResponsableCierre As Engine.UI.Label
    Friend WithEvents lblFwIIDResponsable As Engine.UI.Label
    Friend WithEvents lblFwiTipo As Engine.UI.Label
    Friend WithEvents ClbFechaAcHasta As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierDesde As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierHasta As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaAcDesde As Engine.UI.CalendarBox
    Friend WithEvents AdvIncidencia As Engine.UI.AdvSearch
    Friend WithEvents AdvResponsableCierre As Engine.UI.AdvSearch
    Friend WithEvents AdvResponsable As Engine.UI.AdvSearch
    Friend WithEvents AdvTipoAccion As Engine.UI.AdvSearch
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

#Region "Código generado por el Diseñador de Windows Forms "
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.ClbFechaAcHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwIFAccionHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaCierDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwIFCierreDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaCierHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwIFCierreHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaAcDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwIFAccionDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIncidencia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwIIDIncidencia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvResponsableCierre = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwIIDResponsableCierre = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvResponsable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwIIDResponsable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvTipoAccion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiTipo = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDIncide" & _
            "ncia""><Caption>Incidencia</Caption><DataMember>IDIncidencia</DataMember><Key>ID" & _
            "Incidencia</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>" & _
            "67</Width></Column0><Column1 ID=""FechaAccion""><Caption>Fecha</Caption><DataMemb" & _
            "er>FechaAccion</DataMember><Key>FechaAccion</Key><Position>1</Position><TextAlig" & _
            "nment>Near</TextAlignment><Width>67</Width></Column1><Column2 ID=""IDResponsable" & _
            """><Caption>Resp.</Caption><DataMember>IDResponsable</DataMember><Key>IDRespons" & _
            "able</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>47</Wi" & _
            "dth></Column2><Column3 ID=""DescAccion""><Caption>Acción</Caption><DataMember>De" & _
            "scAccion</DataMember><Key>DescAccion</Key><Position>3</Position><TextAlignment>N" & _
            "ear</TextAlignment><Width>120</Width></Column3><Column4 ID=""FechaCierre""><Capti" & _
            "on>Cierre</Caption><DataMember>FechaCierre</DataMember><Key>FechaCierre</Key><Po" & _
            "sition>4</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column4>" & _
            "<Column5 ID=""IDResponsableCierre""><Caption>Resp.Cierre</Caption><DataMember>ID" & _
            "ResponsableCierre</DataMember><Key>IDResponsableCierre</Key><Position>5</Position" & _
            "><TextAlignment>Near</TextAlignment><Width>67</Width></Column5><Column6 ID=""Desc" & _
            "AccionCierre""><Caption>Acción Cierre</Caption><DataMember>DescAccionCierre</Data" & _
            "Member><Key>DescAccionCierre</Key><Position>6</Position><TextAlignment>Near</Tex" & _
            "tAlignment><Width>120</Width></Column6><Column7 ID=""DescIncidencia""><Caption>Ca" & _
            "usa</Caption><DataMember>DescIncidencia</DataMember><Key>DescIncidencia</Key><Po" & _
            "sition>7</Position><TextAlignment>Near</TextAlignment><Width>111</Width></Column" & _
            "7></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "IncidenciaInternaAccion"
        Me.Grid.KeyField = "IDIncidenciaAccion"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(768, 327)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCTLCIACInterna"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(768, 327)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFwIFAccionHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAcHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwIFCierreDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwIFCierreHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwIFAccionDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAcDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwIIDIncidencia)
        Me.FilterPanel.Controls.Add(Me.AdvIncidencia)
        Me.FilterPanel.Controls.Add(Me.lblFwIIDResponsableCierre)
        Me.FilterPanel.Controls.Add(Me.AdvResponsableCierre)
        Me.FilterPanel.Controls.Add(Me.lblFwIIDResponsable)
        Me.FilterPanel.Controls.Add(Me.AdvResponsable)
        Me.FilterPanel.Controls.Add(Me.lblFwiTipo)
        Me.FilterPanel.Controls.Add(Me.AdvTipoAccion)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 327)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(768, 96)
        '
        'Toolbar
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(184, 26)
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(768, 423)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(768, 423)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClbFechaAcHasta
        '
        Me.ClbFechaAcHasta.Location = New System.Drawing.Point(552, 16)
        Me.ClbFechaAcHasta.Name = "ClbFechaAcHasta"
        Me.ClbFechaAcHasta.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaAcHasta.TabIndex = 4
        '
        'lblFwIFAccionHasta
        '
        Me.lblFwIFAccionHasta.Location = New System.Drawing.Point(536, 16)
        Me.lblFwIFAccionHasta.Name = "lblFwIFAccionHasta"
        Me.lblFwIFAccionHasta.Size = New System.Drawing.Size(9, 17)
        Me.lblFwIFAccionHasta.TabIndex = 0
        Me.lblFwIFAccionHasta.Text = "-"
        Me.lblFwIFAccionHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierDesde
        '
        Me.ClbFechaCierDesde.Location = New System.Drawing.Point(424, 40)
        Me.ClbFechaCierDesde.Name = "ClbFechaCierDesde"
        Me.ClbFechaCierDesde.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaCierDesde.TabIndex = 5
        '
        'lblFwIFCierreDesde
        '
        Me.lblFwIFCierreDesde.Location = New System.Drawing.Point(336, 40)
        Me.lblFwIFCierreDesde.Name = "lblFwIFCierreDesde"
        Me.lblFwIFCierreDesde.Size = New System.Drawing.Size(75, 17)
        Me.lblFwIFCierreDesde.TabIndex = 6
        Me.lblFwIFCierreDesde.Text = "Fecha Cierre"
        Me.lblFwIFCierreDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierHasta
        '
        Me.ClbFechaCierHasta.Location = New System.Drawing.Point(552, 40)
        Me.ClbFechaCierHasta.Name = "ClbFechaCierHasta"
        Me.ClbFechaCierHasta.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaCierHasta.TabIndex = 6
        '
        'lblFwIFCierreHasta
        '
        Me.lblFwIFCierreHasta.Location = New System.Drawing.Point(536, 40)
        Me.lblFwIFCierreHasta.Name = "lblFwIFCierreHasta"
        Me.lblFwIFCierreHasta.Size = New System.Drawing.Size(9, 17)
        Me.lblFwIFCierreHasta.TabIndex = 7
        Me.lblFwIFCierreHasta.Text = "-"
        Me.lblFwIFCierreHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaAcDesde
        '
        Me.ClbFechaAcDesde.Location = New System.Drawing.Point(424, 16)
        Me.ClbFechaAcDesde.Name = "ClbFechaAcDesde"
        Me.ClbFechaAcDesde.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaAcDesde.TabIndex = 3
        '
        'lblFwIFAccionDesde
        '
        Me.lblFwIFAccionDesde.Location = New System.Drawing.Point(336, 16)
        Me.lblFwIFAccionDesde.Name = "lblFwIFAccionDesde"
        Me.lblFwIFAccionDesde.Size = New System.Drawing.Size(82, 17)
        Me.lblFwIFAccionDesde.TabIndex = 8
        Me.lblFwIFAccionDesde.Text = "Fecha Accion "
        Me.lblFwIFAccionDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIncidencia
        '
        Me.AdvIncidencia.DisplayField = "IDIncidencia"
        Me.AdvIncidencia.EntityName = "IncidenciaInterna"
        Me.AdvIncidencia.Location = New System.Drawing.Point(136, 16)
        Me.AdvIncidencia.Name = "AdvIncidencia"
        Me.AdvIncidencia.PrimaryDataFields = "IDIncidencia"
        Me.AdvIncidencia.SecondaryDataFields = "IDIncidencia"
        Me.AdvIncidencia.Size = New System.Drawing.Size(112, 21)
        Me.AdvIncidencia.TabIndex = 0
        Me.AdvIncidencia.ViewName = "tbIncidenciaInterna"
        '
        'lblFwIIDIncidencia
        '
        Me.lblFwIIDIncidencia.Location = New System.Drawing.Point(8, 16)
        Me.lblFwIIDIncidencia.Name = "lblFwIIDIncidencia"
        Me.lblFwIIDIncidencia.Size = New System.Drawing.Size(62, 17)
        Me.lblFwIIDIncidencia.TabIndex = 9
        Me.lblFwIIDIncidencia.Text = "Incidencia"
        Me.lblFwIIDIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvResponsableCierre
        '
        Me.AdvResponsableCierre.DisplayField = "IDResponsable"
        Me.AdvResponsableCierre.EntityName = "Responsable"
        Me.AdvResponsableCierre.Location = New System.Drawing.Point(136, 64)
        Me.AdvResponsableCierre.Name = "AdvResponsableCierre"
        Me.AdvResponsableCierre.PrimaryDataFields = "IDResponsable"
        Me.AdvResponsableCierre.SecondaryDataFields = "IDResponsable"
        Me.AdvResponsableCierre.Size = New System.Drawing.Size(112, 21)
        Me.AdvResponsableCierre.TabIndex = 2
        Me.AdvResponsableCierre.ViewName = "tbMaestroResponsable"
        '
        'lblFwIIDResponsableCierre
        '
        Me.lblFwIIDResponsableCierre.Location = New System.Drawing.Point(8, 64)
        Me.lblFwIIDResponsableCierre.Name = "lblFwIIDResponsableCierre"
        Me.lblFwIIDResponsableCierre.Size = New System.Drawing.Size(118, 17)
        Me.lblFwIIDResponsableCierre.TabIndex = 11
        Me.lblFwIIDResponsableCierre.Text = "Responsable  Cierre"
        Me.lblFwIIDResponsableCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvResponsable
        '
        Me.AdvResponsable.DisplayField = "IDResponsable"
        Me.AdvResponsable.EntityName = "Responsable"
        Me.AdvResponsable.Location = New System.Drawing.Point(136, 40)
        Me.AdvResponsable.Name = "AdvResponsable"
        Me.AdvResponsable.PrimaryDataFields = "IDResponsable"
        Me.AdvResponsable.SecondaryDataFields = "IDResponsable"
        Me.AdvResponsable.Size = New System.Drawing.Size(112, 21)
        Me.AdvResponsable.TabIndex = 1
        Me.AdvResponsable.ViewName = "tbMaestroResponsable"
        '
        'lblFwIIDResponsable
        '
        Me.lblFwIIDResponsable.Location = New System.Drawing.Point(8, 40)
        Me.lblFwIIDResponsable.Name = "lblFwIIDResponsable"
        Me.lblFwIIDResponsable.Size = New System.Drawing.Size(75, 17)
        Me.lblFwIIDResponsable.TabIndex = 13
        Me.lblFwIIDResponsable.Text = "Responsable"
        Me.lblFwIIDResponsable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipoAccion
        '
        Me.AdvTipoAccion.DisplayField = "IDTipoAccion"
        Me.AdvTipoAccion.EntityName = "TipoAccion"
        Me.AdvTipoAccion.Location = New System.Drawing.Point(424, 64)
        Me.AdvTipoAccion.Name = "AdvTipoAccion"
        Me.AdvTipoAccion.PrimaryDataFields = "IDTipoAccion"
        Me.AdvTipoAccion.SecondaryDataFields = "IDTipoAccion"
        Me.AdvTipoAccion.Size = New System.Drawing.Size(104, 21)
        Me.AdvTipoAccion.TabIndex = 7
        Me.AdvTipoAccion.ViewName = "tbMaestroTipoAccion"
        '
        'lblFwiTipo
        '
        Me.lblFwiTipo.Location = New System.Drawing.Point(336, 64)
        Me.lblFwiTipo.Name = "lblFwiTipo"
        Me.lblFwiTipo.Size = New System.Drawing.Size(69, 17)
        Me.lblFwiTipo.TabIndex = 15
        Me.lblFwiTipo.Text = "Tipo Accion"
        Me.lblFwiTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIAACCCliente
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(776, 509)
        Me.EntityName = "IncidenciaInternaAccion"
        Me.KeyField = "IDIncidenciaAccion"
        Me.Name = "CIAACCCliente"
        Me.ViewName = "vCTLCIACInterna"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)

    End Sub

#End Region

End Class
