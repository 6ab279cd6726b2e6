Partial Class MntoTipoIva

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
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MntoTipoIva))
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CCSoportado", "PlanContable", "IDCContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CCRepercutido", "PlanContable", "IDCContable")})
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage", CType(resources.GetObject("resource"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column8.ButtonImage", CType(resources.GetObject("resource1"), System.Drawing.Bitmap))})
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTipoIva""><" & _
            "Caption>Tipo I.V.A.</Caption><DataMember>IDTipoIva</DataMember><Key>IDTipoIva</Key" & _
            "><Position>0</Position><Width>48</Width></Column0><Column1 ID=""DescTipoIva""><Ca" & _
            "ption>Desc Tipo I.V.A.</Caption><DataMember>DescTipoIva</DataMember><Key>DescTipo" & _
            "Iva</Key><Position>1</Position><Width>123</Width></Column1><Column2 ID=""Factor""" & _
            "><Caption>Factor</Caption><DataMember>Factor</DataMember><EditTarget>Text</EditTa" & _
            "rget><InputMask>Number</InputMask><Key>Factor</Key><Position>2</Position><TextAli" & _
            "gnment>Far</TextAlignment><Width>30</Width></Column2><Column3 ID=""IvaRE""><Capti" & _
            "on>I.V.A. RE</Caption><DataMember>IvaRE</DataMember><EditTarget>Text</EditTarget>" & _
            "<InputMask>Number</InputMask><Key>IvaRE</Key><Position>3</Position><TextAlignment" & _
            ">Far</TextAlignment><Width>44</Width></Column3><Column4 ID=""IvaIntrastat""><Capt" & _
            "ion>I.V.A. Intrastat.</Caption><DataMember>IvaIntrastat</DataMember><EditTarget>" & _
            "Text</EditTarget><InputMask>Number</InputMask><Key>IvaIntrastat</Key><Position>4" & _
            "</Position><TextAlignment>Far</TextAlignment><Width>50</Width></Column4><Column5" & _
            " ID=""IVASinRepercutir""><Caption>I.V.A. Inv.Sujeto Pasivo</Caption><DataMember>I" & _
            "VASinRepercutir</DataMember><EditTarget>Text</EditTarget><InputMask>Number</Input" & _
            "Mask><Key>IVASinRepercutir</Key><Position>5</Position><TextAlignment>Far</TextAli" & _
            "gnment><Width>62</Width></Column5><Column6 ID=""SinRepercutir""><Caption>Inv.Suje" & _
            "to Pasivo</Caption><ColumnType>CheckBox</ColumnType><DataMember>SinRepercutir</D" & _
            "ataMember><EditType>CheckBox</EditType><Key>SinRepercutir</Key><Position>6</Posi" & _
            "tion><Width>53</Width></Column6><Column7 ID=""CCSoportado""><ButtonImage Referenc" & _
            "e=""GridEXLayoutData.RootTable.Columns.Column7.ButtonImage"" /><ButtonStyle>Image<" & _
            "/ButtonStyle><Caption>CC. Soportado</Caption><DataMember>CCSoportado</DataMember>" & _
            "<Key>CCSoportado</Key><Position>7</Position><Width>62</Width></Column7><Column8 " & _
            "ID=""CCRepercutido""><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.C" & _
            "olumn8.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>CC. Repercutido</" & _
            "Caption><DataMember>CCRepercutido</DataMember><Key>CCRepercutido</Key><Position>8" & _
            "</Position><Width>62</Width></Column8><Column9 ID=""NoDeclarar""><Caption>No Decl" & _
            "arar</Caption><ColumnType>CheckBox</ColumnType><DataMember>NoDeclarar</DataMember" & _
            "><EditType>CheckBox</EditType><HeaderAlignment>Center</HeaderAlignment><Key>NoDe" & _
            "clarar</Key><Position>9</Position><TextAlignment>Center</TextAlignment><Visible>F" & _
            "alse</Visible><Width>77</Width></Column9><Column10 ID=""Tipo""><Caption>Tipo</Cap" & _
            "tion><DataMember>Tipo</DataMember><DefaultGroupInterval>Text</DefaultGroupInterva" & _
            "l><EditType>MultiColumnDropDown</EditType><Key>Tipo</Key><Position>10</Position>" & _
            "<CompareTarget>Text</CompareTarget><Width>86</Width><DropDownIndex>0</DropDownInd" & _
            "ex></Column10></Columns><GroupCondition ID="""" /></RootTable><DropDowns Collecti" & _
            "on=""true""><DropDown0><RootTable><Columns Collection=""true""><Column0 ID=""Text""" & _
            "><Caption>Tipo</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0<" & _
            "/Position></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Val" & _
            "ue</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></C" & _
            "olumn1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle>" & _
            "<PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatS" & _
            "tyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFor" & _
            "matStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</Predefi" & _
            "nedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupBy" & _
            "BoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyl" & _
            "e><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFor" & _
            "matStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedSty" & _
            "le></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</P" & _
            "redefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>Previe" & _
            "wRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predefin" & _
            "edStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Pr" & _
            "edefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Selecte" & _
            "dInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyl" & _
            "e></SelectedInactiveFormatStyle><WatermarkImage /><Font>Verdana, 8.25pt</Font><Co" & _
            "ntrolStyle /><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><Colu" & _
            "mnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><Gr" & _
            "oupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection>" & _
            "<Key>DrpTipos</Key><DisplayMember>Text</DisplayMember><ValueMember>Value</ValueM" & _
            "ember></DropDown0></DropDowns></GridEXLayoutData>"
        CType(Me.Grid, Janus.Windows.GridEX.GridEX).DesignTimeLayout = GridEXLayout1
        CType(Me.Grid, Janus.Windows.GridEX.GridEX).EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.Grid.EntityName = "TipoIva"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.SecondaryDataFields = "IDTipoIva"
        Me.Grid.Size = New System.Drawing.Size(640, 313)
        Me.Grid.ViewName = ""
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(640, 313)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(672, 24)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MntoTipoIva
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(672, 397)
        Me.EntityName = "TipoIva"
        Me.Name = "MntoTipoIva"
        Me.NavigationFields = "IDTipoIva"
        Me.ViewName = ""
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
