<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIConsultaEvaluaciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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
    Friend WithEvents ulDescOficio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdOficio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFechaRevisionDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaRevisionHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaRevisionDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaRevisionHasta As Cyrinex.Expertis.Engine.UI.CalendarBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ulDescOficio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdOficio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxFechaRevisionDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaRevisionDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFechaRevisionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaRevisionHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxFechaRevisionHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaRevisionHasta)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblFechaRevisionDesde)
        Me.FilterPanel.Controls.Add(Me.lblOficio)
        Me.FilterPanel.Controls.Add(Me.lblSeccion)
        Me.FilterPanel.Controls.Add(Me.lblIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.cboEstado)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRevisionDesde)
        Me.FilterPanel.Controls.Add(Me.ulDescOficio)
        Me.FilterPanel.Controls.Add(Me.advIdOficio)
        Me.FilterPanel.Controls.Add(Me.ulDescSeccion)
        Me.FilterPanel.Controls.Add(Me.advIdSeccion)
        Me.FilterPanel.Controls.Add(Me.ulDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 169)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(600, 104)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdEmpresa""" & _
            "><Caption>Empresa</Caption><DataMember>IdEmpresa</DataMember><Key>IdEmpresa</Key" & _
            "><Position>0</Position><Width>71</Width></Column0><Column1 ID=""DescEmpresa""><Ca" & _
            "ption>Desc. Empresa</Caption><DataMember>DescEmpresa</DataMember><Key>DescEmpres" & _
            "a</Key><Position>1</Position><Width>150</Width></Column1><Column2 ID=""IdSeccion" & _
            """><Caption>Sección</Caption><DataMember>IdSeccion</DataMember><Key>IdSeccion</Ke" & _
            "y><Position>2</Position><Width>67</Width></Column2><Column3 ID=""DescSeccion""><" & _
            "Caption>Desc. Sección</Caption><DataMember>DescSeccion</DataMember><Key>DescSecc" & _
            "ion</Key><Position>3</Position><Width>150</Width></Column3><Column4 ID=""IdOficio" & _
            """><Caption>Oficio</Caption><DataMember>IdOficio</DataMember><Key>IdOficio</Key>" & _
            "<Position>4</Position><Width>64</Width></Column4><Column5 ID=""DescOficio""><Capt" & _
            "ion>Desc. Oficio</Caption><DataMember>DescOficio</DataMember><Key>DescOficio</Key" & _
            "><Position>5</Position><Width>160</Width></Column5><Column6 ID=""FechaRevision""" & _
            "><Caption>Fecha Revisión</Caption><DataMember>FechaRevision</DataMember><DefaultG" & _
            "roupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><" & _
            "Key>FechaRevision</Key><Position>6</Position><Visible>False</Visible></Column6><" & _
            "Column7 ID=""FechaAprobacion""><Caption>Fecha Aprobación</Caption><DataMember>Fec" & _
            "haAprobacion</DataMember><Key>FechaAprobacion</Key><Position>7</Position><Width>" & _
            "115</Width></Column7><Column8 ID=""Estado""><Caption>Estado</Caption><DataMember>" & _
            "Estado</DataMember><Key>Estado</Key><Position>8</Position><Width>99</Width></Col" & _
            "umn8><Column9 ID=""IdEvaluacionRev""><Caption>IdEvaluacionRev</Caption><DataMembe" & _
            "r>IdEvaluacionRev</DataMember><Key>IdEvaluacionRev</Key><Position>9</Position><Vi" & _
            "sible>False</Visible></Column9><Column10 ID=""NumRev""><Caption>Nº Rev.</Caption" & _
            "><DataMember>NumRev</DataMember><Key>NumRev</Key><Position>10</Position><Width>7" & _
            "0</Width></Column10><Column11 ID=""Evaluado""><Caption>Evaluado</Caption><ColumnT" & _
            "ype>CheckBox</ColumnType><DataMember>Evaluado</DataMember><EditType>CheckBox</Ed" & _
            "itType><Key>Evaluado</Key><Position>11</Position><Visible>False</Visible></Colum" & _
            "n11></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHSeccionOficio"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(600, 169)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIRHConsultaEvaluaciones"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(600, 169)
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
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(296, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(600, 273)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(600, 273)
        '
        'ulDescOficio
        '
        Me.ulDescOficio.Location = New System.Drawing.Point(152, 72)
        Me.ulDescOficio.Name = "ulDescOficio"
        Me.ulDescOficio.Size = New System.Drawing.Size(216, 24)
        Me.ulDescOficio.TabIndex = 29
        '
        'advIdOficio
        '
        Me.advIdOficio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOficio", Me.ulDescOficio)})
        Me.advIdOficio.EntityName = "RHSeccionOficio"
        Me.advIdOficio.Location = New System.Drawing.Point(72, 72)
        Me.advIdOficio.Name = "advIdOficio"
        Me.advIdOficio.PrimaryDataFields = "IdOficio"
        Me.advIdOficio.SecondaryDataFields = "IdOficio"
        Me.advIdOficio.Size = New System.Drawing.Size(72, 23)
        Me.advIdOficio.TabIndex = 23
        Me.advIdOficio.ViewName = "vRHadvIdOficio"
        '
        'lblOficio
        '
        Me.lblOficio.Location = New System.Drawing.Point(11, 76)
        Me.lblOficio.Name = "lblOficio"
        Me.lblOficio.Size = New System.Drawing.Size(36, 17)
        Me.lblOficio.TabIndex = 28
        Me.lblOficio.Text = "Oficio"
        '
        'ulDescSeccion
        '
        Me.ulDescSeccion.Location = New System.Drawing.Point(152, 46)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(216, 24)
        Me.ulDescSeccion.TabIndex = 27
        '
        'advIdSeccion
        '
        Me.advIdSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ulDescSeccion)})
        Me.advIdSeccion.EntityName = "RHSeccion"
        Me.advIdSeccion.Location = New System.Drawing.Point(72, 46)
        Me.advIdSeccion.Name = "advIdSeccion"
        Me.advIdSeccion.PrimaryDataFields = "IdSeccion"
        Me.advIdSeccion.SecondaryDataFields = "IdSeccion"
        Me.advIdSeccion.Size = New System.Drawing.Size(72, 23)
        Me.advIdSeccion.TabIndex = 22
        '
        'lblSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(11, 50)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(48, 17)
        Me.lblSeccion.TabIndex = 26
        Me.lblSeccion.Text = "Sección"
        '
        'ulDescEmpresa
        '
        Me.ulDescEmpresa.Location = New System.Drawing.Point(152, 19)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(216, 24)
        Me.ulDescEmpresa.TabIndex = 25
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(11, 23)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(54, 17)
        Me.lblIdEmpresa.TabIndex = 24
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulDescEmpresa)})
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(72, 20)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(72, 23)
        Me.advIdEmpresa.TabIndex = 21
        '
        'cbxFechaRevisionDesde
        '
        Me.cbxFechaRevisionDesde.Location = New System.Drawing.Point(498, 22)
        Me.cbxFechaRevisionDesde.Name = "cbxFechaRevisionDesde"
        Me.cbxFechaRevisionDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaRevisionDesde.TabIndex = 30
        '
        'lblFechaRevisionDesde
        '
        Me.lblFechaRevisionDesde.Location = New System.Drawing.Point(380, 23)
        Me.lblFechaRevisionDesde.Name = "lblFechaRevisionDesde"
        Me.lblFechaRevisionDesde.Size = New System.Drawing.Size(111, 17)
        Me.lblFechaRevisionDesde.TabIndex = 31
        Me.lblFechaRevisionDesde.Text = "Fecha Revisión >="
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(380, 76)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(42, 17)
        Me.lblEstado.TabIndex = 32
        Me.lblEstado.Text = "Estado"
        '
        'cboEstado
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsFo" & _
            "rmatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithEr" & _
            "rorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedSty" & _
            "le></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatS" & _
            "tyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><Predefine" & _
            "dStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBo" & _
            "xInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></G" & _
            "roupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatSty" & _
            "le</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>He" & _
            "aderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Pred" & _
            "efinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowF" & _
            "ormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><Se" & _
            "lectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Selecte" & _
            "dFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormat" & _
            "Style</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderSt" & _
            "yle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlSt" & _
            "yle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standar" & _
            "d</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoRes" & _
            "ize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByB" & _
            "oxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cboEstado.DesignTimeLayout = GridEXLayout2
        Me.cboEstado.Location = New System.Drawing.Point(498, 74)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(96, 21)
        Me.cboEstado.TabIndex = 33
        Me.cboEstado.Value = Nothing
        '
        'lblFechaRevisionHasta
        '
        Me.lblFechaRevisionHasta.Location = New System.Drawing.Point(380, 50)
        Me.lblFechaRevisionHasta.Name = "lblFechaRevisionHasta"
        Me.lblFechaRevisionHasta.Size = New System.Drawing.Size(111, 17)
        Me.lblFechaRevisionHasta.TabIndex = 34
        Me.lblFechaRevisionHasta.Text = "Fecha Revisión <="
        '
        'cbxFechaRevisionHasta
        '
        Me.cbxFechaRevisionHasta.Location = New System.Drawing.Point(498, 48)
        Me.cbxFechaRevisionHasta.Name = "cbxFechaRevisionHasta"
        Me.cbxFechaRevisionHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaRevisionHasta.TabIndex = 35
        '
        'CIConsultaEvaluaciones
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(608, 357)
        Me.EntityName = "RHSeccionOficio"
        Me.Name = "CIConsultaEvaluaciones"
        Me.Text = "CIConsultaEvaluaciones"
        Me.UseCheck = True
        Me.ViewName = "vCIRHConsultaEvaluaciones"
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)

    End Sub
End Class
