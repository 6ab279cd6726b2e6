Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class CIRiesgoAseg

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FwiCapitalHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiCapitalHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiCapitalDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiCapitalDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiSituacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcfwiSituacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIDCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblfwiSituacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwiCapitalHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiCapitalHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiCapitalDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiCapitalDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiSituacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcfwiSituacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIDCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiSituacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 345)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblFwiCapitalHasta)
        Me.FilterPanel.Controls.Add(Me.FwiCapitalHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiCapitalDesde)
        Me.FilterPanel.Controls.Add(Me.FwiCapitalDesde)
        Me.FilterPanel.Controls.Add(Me.lblcfwiSituacion)
        Me.FilterPanel.Controls.Add(Me.fwiSituacion)
        Me.FilterPanel.Controls.Add(Me.lblfwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblcfwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.fwiIDCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 345)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 80)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""DescClient" & _
        "e""><Caption>Cliente</Caption><DataMember>DescCliente</DataMember><Key>DescClien" & _
        "te</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>147</Wid" & _
        "th></Column0><Column1 ID=""NFactura""><Caption>Factura</Caption><DataMember>NFact" & _
        "ura</DataMember><Key>NFactura</Key><Position>1</Position><TextAlignment>Far</Tex" & _
        "tAlignment><Width>67</Width></Column1><Column2 ID=""FechaFactura""><Caption>Fecha" & _
        " Factura</Caption><DataMember>FechaFactura</DataMember><Key>FechaFactura</Key><P" & _
        "osition>2</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column" & _
        "2><Column3 ID=""ImpRiesgo""><Caption>Imp Riesgo</Caption><DataMember>ImpRiesgo</D" & _
        "ataMember><Key>ImpRiesgo</Key><Position>3</Position><TextAlignment>Far</TextAlig" & _
        "nment><Width>80</Width></Column3><Column4 ID=""Abreviatura""><Caption>Abreviatura" & _
        "</Caption><DataMember>Abreviatura</DataMember><Key>Abreviatura</Key><Position>4<" & _
        "/Position><TextAlignment>Near</TextAlignment><Width>27</Width></Column4><Column5" & _
        " ID=""ImpRiesgoA""><Caption>Imp. Riesgo A</Caption><DataMember>ImpRiesgoA</DataMe" & _
        "mber><Key>ImpRiesgoA</Key><Position>5</Position><TextAlignment>Far</TextAlignmen" & _
        "t><Width>80</Width></Column5><Column6 ID=""FechaVencimiento""><Caption>Fecha Vto." & _
        "</Caption><DataMember>FechaVencimiento</DataMember><Key>FechaVencimiento</Key><Po" & _
        "sition>6</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column6" & _
        "><Column7 ID=""DescSituacion""><Caption>Situación</Caption><DataMember>DescSitua" & _
        "cion</DataMember><Key>DescSituacion</Key><Position>7</Position><TextAlignment>Ne" & _
        "ar</TextAlignment><Width>80</Width></Column7><Column8 ID=""Situacion""><Caption>" & _
        "Situacion</Caption><DataMember>Situacion</DataMember><Key>Situacion</Key><Positio" & _
        "n>8</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible><Width>8" & _
        "0</Width></Column8><Column9 ID=""IDCliente""><Caption>IDCliente</Caption><DataMem" & _
        "ber>IDCliente</DataMember><Key>IDCliente</Key><Position>9</Position><TextAlignme" & _
        "nt>Near</TextAlignment><Visible>False</Visible></Column9><Column10 ID=""LimiteCa" & _
        "pitalAsegurado""><Caption>Limite Capital Asegurado</Caption><DataMember>LimiteCap" & _
        "italAsegurado</DataMember><Key>LimiteCapitalAsegurado</Key><Position>10</Positio" & _
        "n><TextAlignment>Near</TextAlignment></Column10></Columns><GroupCondition ID="""" " & _
        "/></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "Cobro"
        Me.Grid.KeyField = "IDCobro"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 345)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vctlCICobroContRiesgoClienteEntidadAseguradora"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 425)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(224, 26)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 425)
        '
        'FwiCapitalHasta
        '
        Me.FwiCapitalHasta.Location = New System.Drawing.Point(536, 48)
        Me.FwiCapitalHasta.Name = "FwiCapitalHasta"
        Me.FwiCapitalHasta.Size = New System.Drawing.Size(69, 21)
        Me.FwiCapitalHasta.TabIndex = 6
        '
        'lblFwiCapitalHasta
        '
        Me.lblFwiCapitalHasta.Location = New System.Drawing.Point(384, 48)
        Me.lblFwiCapitalHasta.Name = "lblFwiCapitalHasta"
        Me.lblFwiCapitalHasta.Size = New System.Drawing.Size(90, 17)
        Me.lblFwiCapitalHasta.TabIndex = 0
        Me.lblFwiCapitalHasta.Text = "L.Capital Hasta"
        '
        'FwiCapitalDesde
        '
        Me.FwiCapitalDesde.Location = New System.Drawing.Point(536, 24)
        Me.FwiCapitalDesde.Name = "FwiCapitalDesde"
        Me.FwiCapitalDesde.Size = New System.Drawing.Size(69, 21)
        Me.FwiCapitalDesde.TabIndex = 5
        '
        'lblFwiCapitalDesde
        '
        Me.lblFwiCapitalDesde.Location = New System.Drawing.Point(384, 24)
        Me.lblFwiCapitalDesde.Name = "lblFwiCapitalDesde"
        Me.lblFwiCapitalDesde.Size = New System.Drawing.Size(93, 17)
        Me.lblFwiCapitalDesde.TabIndex = 7
        Me.lblFwiCapitalDesde.Text = "L.Capital Desde"
        '
        'fwiSituacion
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDEstado""" & _
        "><Caption>IDEstado</Caption><DataMember>IDEstado</DataMember><Key>IDEstado</Key>" & _
        "<Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""DescEstado" & _
        """><Caption>Estado</Caption><DataMember>DescEstado</DataMember><Key>DescEstado</" & _
        "Key><Position>1</Position><Width>150</Width></Column1></Columns><GroupCondition " & _
        "ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsForm" & _
        "atStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><Predefined" & _
        "Style>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle" & _
        "><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyl" & _
        "e><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle>" & _
        "</GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxIn" & _
        "foFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle>" & _
        "<PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><Hea" & _
        "derFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormat" & _
        "Style><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedSt" & _
        "yle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</Pre" & _
        "definedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedForm" & _
        "atStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><Pred" & _
        "efinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormat" & _
        "Style><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159," & _
        " 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></C" & _
        "ontrolStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><Expa" & _
        "ndableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible>" & _
        "<HideSelection>Highlight</HideSelection><DisplayMember>DescEstado</DisplayMember" & _
        "><ValueMember>IDEstado</ValueMember></GridEXLayoutData>"
        Me.fwiSituacion.DesignTimeLayout = GridEXLayout2
        Me.fwiSituacion.DisplayMember = "DescEstado"
        Me.fwiSituacion.EntityName = "EstadoCobro"
        Me.fwiSituacion.Location = New System.Drawing.Point(80, 46)
        Me.fwiSituacion.Name = "fwiSituacion"
        Me.fwiSituacion.SecondaryDataFields = "IDEstado"
        Me.fwiSituacion.SelectedIndex = -1
        Me.fwiSituacion.SelectedItem = Nothing
        Me.fwiSituacion.Size = New System.Drawing.Size(53, 21)
        Me.fwiSituacion.TabIndex = 4
        Me.fwiSituacion.Value = Nothing
        Me.fwiSituacion.ValueMember = "IDEstado"
        '
        'lblcfwiSituacion
        '
        Me.TryDataBinding(Me.lblcfwiSituacion, New System.Windows.Forms.Binding("Text", Me.fwiSituacion, "Abreviatura"))
        Me.lblcfwiSituacion.Location = New System.Drawing.Point(134, 46)
        Me.lblcfwiSituacion.Name = "lblcfwiSituacion"
        Me.lblcfwiSituacion.Size = New System.Drawing.Size(207, 21)
        Me.lblcfwiSituacion.TabIndex = 9
        '
        'fwiIDCliente
        '
        Me.fwiIDCliente.EntityName = "Cliente"
        Me.fwiIDCliente.Location = New System.Drawing.Point(80, 22)
        Me.fwiIDCliente.Name = "fwiIDCliente"
        Me.fwiIDCliente.PrimaryDataFields = "IDCliente"
        Me.fwiIDCliente.SecondaryDataFields = "IDCliente"
        Me.fwiIDCliente.Size = New System.Drawing.Size(80, 23)
        Me.fwiIDCliente.TabIndex = 3
        Me.fwiIDCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiIDCliente
        '
        Me.lblfwiIDCliente.Location = New System.Drawing.Point(13, 22)
        Me.lblfwiIDCliente.Name = "lblfwiIDCliente"
        Me.lblfwiIDCliente.Size = New System.Drawing.Size(43, 17)
        Me.lblfwiIDCliente.TabIndex = 10
        Me.lblfwiIDCliente.Tag = "IdRec=4365;"
        Me.lblfwiIDCliente.Text = "Cliente"
        '
        'lblcfwiIDCliente
        '
        Me.TryDataBinding(Me.lblcfwiIDCliente, New System.Windows.Forms.Binding("Text", Me.fwiIDCliente, "DescCliente"))
        Me.lblcfwiIDCliente.Location = New System.Drawing.Point(160, 22)
        Me.lblcfwiIDCliente.Name = "lblcfwiIDCliente"
        Me.lblcfwiIDCliente.Size = New System.Drawing.Size(192, 21)
        Me.lblcfwiIDCliente.TabIndex = 11
        '
        'lblfwiSituacion
        '
        Me.lblfwiSituacion.Location = New System.Drawing.Point(216, 32)
        Me.lblfwiSituacion.Name = "lblfwiSituacion"
        Me.lblfwiSituacion.Size = New System.Drawing.Size(57, 17)
        Me.lblfwiSituacion.TabIndex = 8
        Me.lblfwiSituacion.Text = "Situación"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Tag = ""
        Me.Label1.Text = "Situación"
        '
        'CIRiesgoAseg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "Cobro"
        Me.KeyField = "IDCobro"
        Me.Name = "CIRiesgoAseg"
        Me.ViewName = "vctlCICobroContRiesgoClienteEntidadAseguradora"
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
