Partial Public Class CIResumenPlan
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Windows Form Designer generated code "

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

    Friend WithEvents LblCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaMayorIgual As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaMenorIgual As Cyrinex.Expertis.Engine.UI.CalendarBox

    'NOTA: El Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse en el Diseñador de Windows Forms.  
    'No lo modifique en el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.LblCentro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaMayor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaMenor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ClbFechaMayorIgual = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ClbFechaMenorIgual = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.ClbFechaMenorIgual)
        Me.FilterPanel.Controls.Add(Me.ClbFechaMayorIgual)
        Me.FilterPanel.Controls.Add(Me.AdvCentro)
        Me.FilterPanel.Controls.Add(Me.LblFechaMenor)
        Me.FilterPanel.Controls.Add(Me.LblFechaMayor)
        Me.FilterPanel.Controls.Add(Me.LblCentro)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 345)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 345)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCentro"">" & _
        "<Caption>Centro</Caption><DataMember>IDCentro</DataMember><Key>IDCentro</Key><Pos" & _
        "ition>0</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column0>" & _
        "<Column1 ID=""Año""><Caption>Año</Caption><DataMember>Año</DataMember><Key>Año</K" & _
        "ey><Position>2</Position><TextAlignment>Far</TextAlignment><Width>50</Width></Col" & _
        "umn1><Column2 ID=""Semana""><Caption>Semana</Caption><DataMember>Semana</DataMembe" & _
        "r><Key>Semana</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Width" & _
        ">50</Width></Column2><Column3 ID=""FechaI""><Caption>Fecha Desde</Caption><DataMem" & _
        "ber>FechaI</DataMember><Key>FechaI</Key><Position>5</Position><TextAlignment>Near" & _
        "</TextAlignment><Width>67</Width></Column3><Column4 ID=""FechaF""><Caption>Fecha " & _
        "Hasta</Caption><DataMember>FechaF</DataMember><Key>FechaF</Key><Position>6</Posit" & _
        "ion><TextAlignment>Near</TextAlignment><Width>67</Width></Column4><Column5 ID=""C" & _
        "apacidad""><Caption>Capacidad</Caption><DataMember>Capacidad</DataMember><Key>Cap" & _
        "acidad</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Width>67</Wi" & _
        "dth></Column5><Column6 ID=""Carga""><Caption>Ocupación</Caption><DataMember>Carga<" & _
        "/DataMember><Key>Carga</Key><Position>7</Position><TextAlignment>Far</TextAlignme" & _
        "nt><Width>67</Width></Column6><Column7 ID=""Mod""><Caption>Mod</Caption><DataMemb" & _
        "er>Mod</DataMember><Key>Mod</Key><Position>10</Position><TextAlignment>Far</TextA" & _
        "lignment><Width>67</Width></Column7><Column8 ID=""DescCentro""><Caption>Descripció" & _
        "n</Caption><DataMember>DescCentro</DataMember><Key>DescCentro</Key><Position>1</P" & _
        "osition><TextAlignment>Near</TextAlignment><Width>167</Width></Column8><Column9 ID" & _
        "=""Saturacion""><Caption>Saturacion</Caption><DataMember>Saturacion</DataMember><K" & _
        "ey>Saturacion</Key><Position>9</Position><TextAlignment>Far</TextAlignment><Width" & _
        ">67</Width></Column9><Column10 ID=""Mes""><Caption>Mes</Caption><DataMember>Mes</D" & _
        "ataMember><Key>Mes</Key><Position>3</Position><TextAlignment>Near</TextAlignment>" & _
        "<Width>50</Width></Column10><Column11 ID=""CargaR""><Caption>Carga R.</Caption><Da" & _
        "taMember>CargaR</DataMember><Key>CargaR</Key><Position>11</Position><TextAlignmen" & _
        "t>Far</TextAlignment><Width>67</Width></Column11><Column12 ID=""CargaP""><Caption>" & _
        "Carga Prev.</Caption><DataMember>CargaP</DataMember><Key>CargaP</Key><Position>12" & _
        "</Position><TextAlignment>Far</TextAlignment><Width>67</Width></Column12></Column" & _
        "s><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 345)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIResumenPlanificacion"
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 425)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(224, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 425)
        '
        'LblCentro
        '
        Me.LblCentro.Location = New System.Drawing.Point(8, 16)
        Me.LblCentro.Name = "LblCentro"
        Me.LblCentro.Size = New System.Drawing.Size(42, 17)
        Me.LblCentro.TabIndex = 0
        Me.LblCentro.Text = "Centro"
        Me.LblCentro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaMayor
        '
        Me.LblFechaMayor.Location = New System.Drawing.Point(8, 48)
        Me.LblFechaMayor.Name = "LblFechaMayor"
        Me.LblFechaMayor.Size = New System.Drawing.Size(60, 17)
        Me.LblFechaMayor.TabIndex = 1
        Me.LblFechaMayor.Text = "Fecha >="
        Me.LblFechaMayor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaMenor
        '
        Me.LblFechaMenor.Location = New System.Drawing.Point(184, 48)
        Me.LblFechaMenor.Name = "LblFechaMenor"
        Me.LblFechaMenor.Size = New System.Drawing.Size(60, 17)
        Me.LblFechaMenor.TabIndex = 2
        Me.LblFechaMenor.Text = "Fecha <="
        Me.LblFechaMenor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCentro
        '
        Me.AdvCentro.DisplayField = "IDCentro"
        Me.AdvCentro.EntityName = "Centro"
        Me.AdvCentro.Location = New System.Drawing.Point(80, 16)
        Me.AdvCentro.Name = "AdvCentro"
        Me.AdvCentro.SecondaryDataFields = "IDCentro"
        Me.AdvCentro.Size = New System.Drawing.Size(96, 23)
        Me.AdvCentro.TabIndex = 0
        Me.AdvCentro.ViewName = "tbMaestroCentro"
        '
        'ClbFechaMayorIgual
        '
        Me.ClbFechaMayorIgual.Location = New System.Drawing.Point(80, 48)
        Me.ClbFechaMayorIgual.Name = "ClbFechaMayorIgual"
        Me.ClbFechaMayorIgual.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaMayorIgual.TabIndex = 1
        '
        'ClbFechaMenorIgual
        '
        Me.ClbFechaMenorIgual.Location = New System.Drawing.Point(248, 48)
        Me.ClbFechaMenorIgual.Name = "ClbFechaMenorIgual"
        Me.ClbFechaMenorIgual.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaMenorIgual.TabIndex = 2
        '
        'CIResumenPlan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CIResumenPlan"
        Me.ViewName = "vCtlCIResumenPlanificacion"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)

    End Sub

#End Region

End Class
