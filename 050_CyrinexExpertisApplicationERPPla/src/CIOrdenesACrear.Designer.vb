Partial Class CIOrdenesACrear

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPrevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvPrevision As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_Layout_Valores As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPrevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvPrevision = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCriterios.SuspendLayout()
        Me.Panel1.suspendlayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Panel1)
        Me.FilterPanel.Controls.Add(Me.FrmCriterios)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 329)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(704, 96)
        Me.FilterPanel.Text = ""
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(704, 329)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen", "tbMaestroAlmacen")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_Layout_Valores.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDArticu" & _
            "lo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><EditType>NoE" & _
            "dit</EditType><Key>IDArticulo</Key><Position>0</Position><TextAlignment>Near</Te" & _
            "xtAlignment><Width>80</Width></Column0><Column1 ID=""DescArticulo""><Caption>Des" & _
            "cripcion</Caption><DataMember>DescArticulo</DataMember><EditType>NoEdit</EditTyp" & _
            "e><Key>DescArticulo</Key><Position>1</Position><TextAlignment>Near</TextAlignmen" & _
            "t><Width>167</Width></Column1><Column2 ID=""IDAlmacen""><Caption>Almacen</Captio" & _
            "n><DataMember>IDAlmacen</DataMember><Key>IDAlmacen</Key><Position>2</Position><T" & _
            "extAlignment>Near</TextAlignment><Width>60</Width></Column2><Column3 ID=""FechaI" & _
            "nicio""><Caption>Fecha Inicio</Caption><DataMember>FechaInicio</DataMember><EditT" & _
            "ype>CalendarDropDown</EditType><Key>FechaInicio</Key><Position>3</Position><Text" & _
            "Alignment>Near</TextAlignment><Width>80</Width></Column3><Column4 ID=""FechaFin""" & _
            "><Caption>Fecha Fin</Caption><DataMember>FechaFin</DataMember><EditType>Calendar" & _
            "DropDown</EditType><Key>FechaFin</Key><Position>4</Position><TextAlignment>Near<" & _
            "/TextAlignment><Width>80</Width></Column4><Column5 ID=""PorcentajeRechazo""><Capt" & _
            "ion>% Rechazo</Caption><DataMember>PorcentajeRechazo</DataMember><EditType>NoEdi" & _
            "t</EditType><HeaderAlignment>Far</HeaderAlignment><InputMask>Number</InputMask><" & _
            "Key>PorcentajeRechazo</Key><Position>5</Position><TextAlignment>Far</TextAlignme" & _
            "nt><Width>76</Width></Column5><Column6 ID=""Plazo""><Caption>Plazo</Caption><Dat" & _
            "aMember>Plazo</DataMember><HeaderAlignment>Far</HeaderAlignment><InputMask>Numbe" & _
            "r</InputMask><Key>Plazo</Key><Position>6</Position><TextAlignment>Far</TextAlign" & _
            "ment><Width>60</Width></Column6><Column7 ID=""QAFabricar""><Caption>Fabricar</Ca" & _
            "ption><DataMember>QAFabricar</DataMember><Key>QAFabricar</Key><Position>7</Posit" & _
            "ion></Column7><Column8 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo<" & _
            "/DataMember><Key>IDTipo</Key><Position>8</Position><TextAlignment>Near</TextAlig" & _
            "nment><Visible>False</Visible></Column8><Column9 ID=""IDAjuste""><Caption>IDAjust" & _
            "e</Caption><DataMember>IDAjuste</DataMember><Key>IDAjuste</Key><Position>9</Posi" & _
            "tion><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column9><Colum" & _
            "n10 ID=""Agrupado""><Caption>Agrupado</Caption><DataMember>Agrupado</DataMember><" & _
            "Key>Agrupado</Key><Position>10</Position><TextAlignment>Near</TextAlignment><Vis" & _
            "ible>False</Visible><Width>67</Width></Column10><Column11 ID=""NivelMaximo""><Ca" & _
            "ption>Nivel</Caption><DataMember>NivelMaximo</DataMember><EditType>NoEdit</EditT" & _
            "ype><Key>NivelMaximo</Key><Position>11</Position><Width>38</Width></Column11></C" & _
            "olumns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_Layout_Valores
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.Grid.EntityName = "MRPAjustesValores"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDAjuste"
        Me.Grid.Name = "Grid"
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(704, 329)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmMntoPlanifFabCrearOFs"
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 425)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(358, 26)
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(704, 425)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(8, 48)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(28, 17)
        Me.LblTipo.TabIndex = 1
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.Location = New System.Drawing.Point(272, 24)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(72, 17)
        Me.LblFechaInicio.TabIndex = 2
        Me.LblFechaInicio.Text = "Fecha Inicio"
        Me.LblFechaInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaFin
        '
        Me.LblFechaFin.Location = New System.Drawing.Point(272, 48)
        Me.LblFechaFin.Name = "LblFechaFin"
        Me.LblFechaFin.Size = New System.Drawing.Size(58, 17)
        Me.LblFechaFin.TabIndex = 3
        Me.LblFechaFin.Text = "Fecha Fin"
        Me.LblFechaFin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPrevision
        '
        Me.LblPrevision.Location = New System.Drawing.Point(32, 32)
        Me.LblPrevision.Name = "LblPrevision"
        Me.LblPrevision.Size = New System.Drawing.Size(55, 17)
        Me.LblPrevision.TabIndex = 4
        Me.LblPrevision.Text = "Previsión"
        Me.LblPrevision.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(72, 24)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(112, 21)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'AdvTipo
        '
        Me.AdvTipo.DisplayField = "IDTipo"
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(72, 48)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(112, 21)
        Me.AdvTipo.TabIndex = 1
        Me.AdvTipo.ViewName = "TbMaestroTipoArticulo"
        '
        'AdvPrevision
        '
        Me.AdvPrevision.DisplayField = "IDPrevision"
        Me.AdvPrevision.EntityName = "PrevisionCabecera"
        Me.AdvPrevision.Location = New System.Drawing.Point(96, 32)
        Me.AdvPrevision.Name = "AdvPrevision"
        Me.AdvPrevision.SecondaryDataFields = "IDPrevision"
        Me.AdvPrevision.Size = New System.Drawing.Size(88, 21)
        Me.AdvPrevision.TabIndex = 4
        Me.AdvPrevision.ViewName = "tbPrevisionCabecera"
        '
        'ClbFechaInicio
        '
        Me.ClbFechaInicio.Location = New System.Drawing.Point(360, 24)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaInicio.TabIndex = 2
        '
        'ClbFechaFin
        '
        Me.ClbFechaFin.Location = New System.Drawing.Point(360, 48)
        Me.ClbFechaFin.Name = "ClbFechaFin"
        Me.ClbFechaFin.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaFin.TabIndex = 3
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 24)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(47, 17)
        Me.LblArticulo.TabIndex = 5
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmCriterios
        '
        Me.FrmCriterios.Controls.Add(Me.ClbFechaInicio)
        Me.FrmCriterios.Controls.Add(Me.AdvArticulo)
        Me.FrmCriterios.Controls.Add(Me.LblTipo)
        Me.FrmCriterios.Controls.Add(Me.LblFechaInicio)
        Me.FrmCriterios.Controls.Add(Me.AdvTipo)
        Me.FrmCriterios.Controls.Add(Me.LblFechaFin)
        Me.FrmCriterios.Controls.Add(Me.LblArticulo)
        Me.FrmCriterios.Controls.Add(Me.ClbFechaFin)
        Me.FrmCriterios.Dock = System.Windows.Forms.DockStyle.Left
        Me.FrmCriterios.Location = New System.Drawing.Point(3, 17)
        Me.FrmCriterios.Name = "FrmCriterios"
        Me.FrmCriterios.Size = New System.Drawing.Size(488, 76)
        Me.FrmCriterios.TabIndex = 6
        Me.FrmCriterios.TabStop = False
        Me.FrmCriterios.Text = " Criterios de Selección"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.AdvPrevision)
        Me.Panel1.Controls.Add(Me.LblPrevision)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(491, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(210, 76)
        Me.Panel1.TabIndex = 7
        '
        'CIOrdenesACrear
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 509)
        Me.EntityName = "MRPAjustesValores"
        Me.KeyField = "IDAjuste"
        Me.Name = "CIOrdenesACrear"
        Me.UseCheck = True
        Me.ViewName = "vFrmMntoPlanifFabCrearOFs"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCriterios.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
    End Sub

#End Region

End Class
