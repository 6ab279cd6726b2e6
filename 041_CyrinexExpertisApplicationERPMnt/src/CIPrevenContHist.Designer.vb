Partial Public Class CIPrevenContHist
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblContadorPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvContadorPrev As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContadorPrev = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContadorPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.CIMntoGridPanel.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(616, 265)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblOperario)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblContadorPrev)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOperario)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvContadorPrev)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 265)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(616, 80)
        '
        'Grid
        '
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDHistoricoContador""><Caption>IDHistoricoContador</Caption><DataMember>IDHistoricoContador</DataMember><Key>IDHistoricoContador</Key><Position>0</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column0><Column1 ID=""IDContadorPrev""><Caption>Contador</Caption><DataMember>IDContadorPrev</DataMember><Key>IDContadorPrev</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column1><Column2 ID=""DescContadorPrev""><Caption>Desc. Contador</Caption><DataMember>DescContadorPrev</DataMember><Key>DescContadorPrev</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>167</Width></Column2><Column3 ID=""Resetear""><Caption>Resetear</Caption><TypeNameNullValue>System.Boolean</TypeNameNullValue><CheckBoxNullValue>False</CheckBoxNullValue><ColumnType>CheckBox</ColumnType><DataMember>Resetear</DataMember><EditType>NoEdit</EditType><Key>Resetear</Key><Position>3</Position><TextAlignment>Near</TextAlignment><Width>69</Width></Column3><Column4 ID=""UltimaMedida""><Caption>Última Medida</Caption><DataMember>UltimaMedida</DataMember><Key>UltimaMedida</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column4><Column5 ID=""MedidaReseteo""><Caption>Medida Reseteo</Caption><DataMember>MedidaReseteo</DataMember><Key>MedidaReseteo</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>87</Width></Column5><Column6 ID=""Fecha""><Caption>Fecha</Caption><DataMember>Fecha</DataMember><Key>Fecha</Key><Position>6</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column6><Column7 ID=""IDOperario""><Caption>Operario</Caption><DataMember>IDOperario</DataMember><Key>IDOperario</Key><Position>7</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column7><Column8 ID=""DescOperario""><Caption>Desc. Operario</Caption><DataMember>DescOperario</DataMember><Key>DescOperario</Key><Position>8</Position><TextAlignment>Near</TextAlignment><Width>167</Width></Column8></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>6</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "PreventivoContadorHist"
        Me.Grid.KeyField = "IDHistoricoContador"
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = "IDHistoricoContador"
        Me.Grid.Size = New System.Drawing.Size(616, 265)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIPreventivoContHist"
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(616, 345)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(616, 345)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(286, 26)
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.Location = New System.Drawing.Point(512, 48)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(91, 21)
        Me.ClbFechaHasta.TabIndex = 4
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(440, 48)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(60, 17)
        Me.LblFechaHasta.TabIndex = 0
        Me.LblFechaHasta.Text = "Fecha <="
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOperario
        '
        Me.AdvOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(80, 48)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(88, 21)
        Me.AdvOperario.TabIndex = 2
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(13, 48)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(53, 17)
        Me.LblOperario.TabIndex = 5
        Me.LblOperario.Text = "Operario"
        Me.LblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.Location = New System.Drawing.Point(512, 24)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(91, 21)
        Me.ClbFechaDesde.TabIndex = 3
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(440, 24)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(60, 17)
        Me.LblFechaDesde.TabIndex = 7
        Me.LblFechaDesde.Text = "Fecha >="
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvContadorPrev
        '
        Me.AdvContadorPrev.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields
        Me.AdvContadorPrev.EntityName = "PreventivoContador"
        Me.AdvContadorPrev.Location = New System.Drawing.Point(81, 24)
        Me.AdvContadorPrev.Name = "AdvContadorPrev"
        Me.AdvContadorPrev.SecondaryDataFields = "IDContadorPrev"
        Me.AdvContadorPrev.Size = New System.Drawing.Size(87, 21)
        Me.AdvContadorPrev.TabIndex = 1
        '
        'LblContadorPrev
        '
        Me.LblContadorPrev.Location = New System.Drawing.Point(13, 24)
        Me.LblContadorPrev.Name = "LblContadorPrev"
        Me.LblContadorPrev.Size = New System.Drawing.Size(56, 17)
        Me.LblContadorPrev.TabIndex = 8
        Me.LblContadorPrev.Text = "Contador"
        Me.LblContadorPrev.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIPrevenContHist
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(624, 429)
        Me.EntityName = "PreventivoContadorHist"
        Me.KeyField = "IDHistoricoContador"
        Me.Name = "CIPrevenContHist"
        Me.ViewName = "vCIPreventivoContHist"
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
