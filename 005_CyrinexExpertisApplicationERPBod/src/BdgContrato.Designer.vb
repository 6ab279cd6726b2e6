<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgContrato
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

    Friend WithEvents lblNContrato1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cttNContrato As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblIDFormaPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFormaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDCondicionPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDCondicionPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoPrecio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbTipoPrecio As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblPrecioPorte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbPrecioPorte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TopPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulbDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescCondicionPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescFormaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Lineas As Cyrinex.Expertis.Engine.UI.Grid

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lblNContrato1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cttNContrato = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblIDFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDCondicionPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoPrecio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoPrecio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblPrecioPorte = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbPrecioPorte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TopPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulbDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescCondicionPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Lineas = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopPanel.SuspendLayout()
        CType(Me.Lineas, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(529, 42)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Lineas)
        Me.MainPanel.Controls.Add(Me.TopPanel)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(521, 347)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(529, 24)
        '
        'lblNContrato1
        '
        Me.lblNContrato1.Location = New System.Drawing.Point(9, 6)
        Me.lblNContrato1.Name = "lblNContrato1"
        Me.lblNContrato1.Size = New System.Drawing.Size(72, 17)
        Me.lblNContrato1.TabIndex = 0
        Me.lblNContrato1.Text = "Nº Contrato"
        '
        'cttNContrato
        '
        Me.TryDataBinding(Me.cttNContrato, New System.Windows.Forms.Binding("Text", Me, "NContrato"))
        Me.cttNContrato.Location = New System.Drawing.Point(105, 6)
        Me.cttNContrato.Name = "cttNContrato"
        Me.cttNContrato.Size = New System.Drawing.Size(121, 23)
        Me.cttNContrato.TabIndex = 0
        '
        'lblIDProveedor
        '
        Me.lblIDProveedor.Location = New System.Drawing.Point(9, 30)
        Me.lblIDProveedor.Name = "lblIDProveedor"
        Me.lblIDProveedor.Size = New System.Drawing.Size(62, 17)
        Me.lblIDProveedor.TabIndex = 2
        Me.lblIDProveedor.Text = "Proveedor"
        '
        'advIDProveedor
        '
        Me.TryDataBinding(Me.advIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor"))
        Me.advIDProveedor.DisplayField = "IDProveedor"
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(105, 30)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(121, 23)
        Me.advIDProveedor.TabIndex = 2
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(360, 9)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(37, 17)
        Me.lblFecha.TabIndex = 4
        Me.lblFecha.Text = "Fecha"
        '
        'clbFecha
        '
        Me.TryDataBinding(Me.clbFecha, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha"))
        Me.clbFecha.Location = New System.Drawing.Point(405, 6)
        Me.clbFecha.Name = "clbFecha"
        Me.clbFecha.Size = New System.Drawing.Size(105, 21)
        Me.clbFecha.TabIndex = 1
        '
        'lblIDFormaPago
        '
        Me.lblIDFormaPago.Location = New System.Drawing.Point(9, 78)
        Me.lblIDFormaPago.Name = "lblIDFormaPago"
        Me.lblIDFormaPago.Size = New System.Drawing.Size(90, 17)
        Me.lblIDFormaPago.TabIndex = 8
        Me.lblIDFormaPago.Text = "Forma de Pago"
        '
        'advIDFormaPago
        '
        Me.TryDataBinding(Me.advIDFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago"))
        Me.advIDFormaPago.DisplayField = "IDFormaPago"
        Me.advIDFormaPago.EntityName = "FormaPago"
        Me.advIDFormaPago.Location = New System.Drawing.Point(105, 78)
        Me.advIDFormaPago.Name = "advIDFormaPago"
        Me.advIDFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.advIDFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.advIDFormaPago.Size = New System.Drawing.Size(121, 23)
        Me.advIDFormaPago.TabIndex = 4
        '
        'lblIDCondicionPago
        '
        Me.lblIDCondicionPago.Location = New System.Drawing.Point(9, 54)
        Me.lblIDCondicionPago.Name = "lblIDCondicionPago"
        Me.lblIDCondicionPago.Size = New System.Drawing.Size(87, 17)
        Me.lblIDCondicionPago.TabIndex = 6
        Me.lblIDCondicionPago.Text = "Cond. de Pago"
        '
        'advIDCondicionPago
        '
        Me.TryDataBinding(Me.advIDCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago"))
        Me.advIDCondicionPago.DisplayField = "IDCondicionPago"
        Me.advIDCondicionPago.EntityName = "CondicionPago"
        Me.advIDCondicionPago.Location = New System.Drawing.Point(105, 54)
        Me.advIDCondicionPago.Name = "advIDCondicionPago"
        Me.advIDCondicionPago.PrimaryDataFields = "IDCondicionPago"
        Me.advIDCondicionPago.SecondaryDataFields = "IDCondicionPago"
        Me.advIDCondicionPago.Size = New System.Drawing.Size(121, 23)
        Me.advIDCondicionPago.TabIndex = 3
        '
        'lblTipoPrecio
        '
        Me.lblTipoPrecio.Location = New System.Drawing.Point(9, 102)
        Me.lblTipoPrecio.Name = "lblTipoPrecio"
        Me.lblTipoPrecio.Size = New System.Drawing.Size(66, 17)
        Me.lblTipoPrecio.TabIndex = 10
        Me.lblTipoPrecio.Text = "Tipo Precio"
        '
        'cmbTipoPrecio
        '
        Me.TryDataBinding(Me.cmbTipoPrecio, New System.Windows.Forms.Binding("Value", Me, "TipoPrecio"))
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithError" & _
            "sFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWit" & _
            "hErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Predefined" & _
            "Style></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionForm" & _
            "atStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><Predef" & _
            "inedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupB" & _
            "yBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle>" & _
            "</GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowForma" & _
            "tStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyl" & _
            "e>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle>" & _
            "<PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
            "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyl" & _
            "e><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></S" & _
            "electedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiv" & _
            "eFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><B" & _
            "orderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><Co" & _
            "ntrolStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle" & _
            ">Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</Colum" & _
            "nAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</" & _
            "GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cmbTipoPrecio.DesignTimeLayout = GridEXLayout1
        Me.cmbTipoPrecio.Location = New System.Drawing.Point(105, 102)
        Me.cmbTipoPrecio.Name = "cmbTipoPrecio"
        Me.cmbTipoPrecio.SelectedIndex = -1
        Me.cmbTipoPrecio.SelectedItem = Nothing
        Me.cmbTipoPrecio.Size = New System.Drawing.Size(121, 21)
        Me.cmbTipoPrecio.TabIndex = 5
        Me.cmbTipoPrecio.Value = Nothing
        '
        'lblPrecioPorte
        '
        Me.lblPrecioPorte.Location = New System.Drawing.Point(9, 126)
        Me.lblPrecioPorte.Name = "lblPrecioPorte"
        Me.lblPrecioPorte.Size = New System.Drawing.Size(72, 17)
        Me.lblPrecioPorte.TabIndex = 12
        Me.lblPrecioPorte.Text = "Precio Porte"
        '
        'ntbPrecioPorte
        '
        Me.TryDataBinding(Me.ntbPrecioPorte, New System.Windows.Forms.Binding("Value", Me, "PrecioPorte"))
        Me.ntbPrecioPorte.FormatString = "0.000000"
        Me.ntbPrecioPorte.Location = New System.Drawing.Point(105, 126)
        Me.ntbPrecioPorte.Name = "ntbPrecioPorte"
        Me.ntbPrecioPorte.Size = New System.Drawing.Size(121, 21)
        Me.ntbPrecioPorte.TabIndex = 6
        '
        'TopPanel
        '
        Me.TopPanel.Controls.Add(Me.cttNContrato)
        Me.TopPanel.Controls.Add(Me.lblNContrato1)
        Me.TopPanel.Controls.Add(Me.advIDProveedor)
        Me.TopPanel.Controls.Add(Me.clbFecha)
        Me.TopPanel.Controls.Add(Me.lblIDProveedor)
        Me.TopPanel.Controls.Add(Me.lblFecha)
        Me.TopPanel.Controls.Add(Me.lblTipoPrecio)
        Me.TopPanel.Controls.Add(Me.lblPrecioPorte)
        Me.TopPanel.Controls.Add(Me.cmbTipoPrecio)
        Me.TopPanel.Controls.Add(Me.ntbPrecioPorte)
        Me.TopPanel.Controls.Add(Me.lblIDFormaPago)
        Me.TopPanel.Controls.Add(Me.advIDFormaPago)
        Me.TopPanel.Controls.Add(Me.lblIDCondicionPago)
        Me.TopPanel.Controls.Add(Me.advIDCondicionPago)
        Me.TopPanel.Controls.Add(Me.ulbDescProveedor)
        Me.TopPanel.Controls.Add(Me.ulbDescCondicionPago)
        Me.TopPanel.Controls.Add(Me.ulbDescFormaPago)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(521, 153)
        Me.TopPanel.TabIndex = 18
        '
        'ulbDescProveedor
        '
        Me.TryDataBinding(Me.ulbDescProveedor, New System.Windows.Forms.Binding("Text", Me.advIDProveedor, "DescProveedor"))
        Me.ulbDescProveedor.Location = New System.Drawing.Point(234, 27)
        Me.ulbDescProveedor.Name = "ulbDescProveedor"
        Me.ulbDescProveedor.Size = New System.Drawing.Size(276, 23)
        Me.ulbDescProveedor.TabIndex = 14
        '
        'ulbDescCondicionPago
        '
        Me.TryDataBinding(Me.ulbDescCondicionPago, New System.Windows.Forms.Binding("Text", Me.advIDCondicionPago, "DescCondicionPago"))
        Me.ulbDescCondicionPago.Location = New System.Drawing.Point(234, 51)
        Me.ulbDescCondicionPago.Name = "ulbDescCondicionPago"
        Me.ulbDescCondicionPago.Size = New System.Drawing.Size(276, 23)
        Me.ulbDescCondicionPago.TabIndex = 15
        '
        'ulbDescFormaPago
        '
        Me.TryDataBinding(Me.ulbDescFormaPago, New System.Windows.Forms.Binding("Text", Me.advIDFormaPago, "DescFormaPago"))
        Me.ulbDescFormaPago.Location = New System.Drawing.Point(234, 75)
        Me.ulbDescFormaPago.Name = "ulbDescFormaPago"
        Me.ulbDescFormaPago.Size = New System.Drawing.Size(276, 23)
        Me.ulbDescFormaPago.TabIndex = 16
        '
        'Lineas
        '
        Me.Lineas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}))})
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Caption>Lineas</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""IDContratoLinea""><Caption>IDContratoLinea</Caption><DataMember>IDC" & _
            "ontratoLinea</DataMember><Key>IDContratoLinea</Key><Position>0</Position><Visibl" & _
            "e>False</Visible></Column0><Column1 ID=""IDContrato""><Caption>IDContrato</Captio" & _
            "n><DataMember>IDContrato</DataMember><Key>IDContrato</Key><Position>1</Position>" & _
            "<Visible>False</Visible></Column1><Column2 ID=""IDArticulo""><Caption>Artículo</C" & _
            "aption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>2</Posit" & _
            "ion><Width>93</Width></Column2><Column3 ID=""DescArticulo""><Caption>Desc. Artícu" & _
            "lo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position" & _
            ">3</Position><Width>150</Width></Column3><Column4 ID=""Cantidad""><Caption>Cantid" & _
            "ad</Caption><DataMember>Cantidad</DataMember><Key>Cantidad</Key><Position>4</Pos" & _
            "ition><TextAlignment>Far</TextAlignment><Width>68</Width></Column4><Column5 ID=""" & _
            "Precio""><Caption>Precio</Caption><DataMember>Precio</DataMember><Key>Precio</Ke" & _
            "y><Position>5</Position><TextAlignment>Far</TextAlignment><Width>70</Width></Colu" & _
            "mn5><Column6 ID=""TipoPrecio""><Caption>Tipo Precio</Caption><DataMember>TipoPrec" & _
            "io</DataMember><Key>TipoPrecio</Key><Position>6</Position><Width>81</Width></Colu" & _
            "mn6><Column7 ID=""PrecioPorte""><Caption>Precio Porte</Caption><DataMember>Precio" & _
            "Porte</DataMember><Key>PrecioPorte</Key><Position>7</Position><TextAlignment>Far<" & _
            "/TextAlignment><Width>80</Width></Column7><Column8 ID=""Estado""><Caption>Estado<" & _
            "/Caption><DataMember>Estado</DataMember><EditType>NoEdit</EditType><Key>Estado</K" & _
            "ey><Position>8</Position><Width>76</Width></Column8><Column9 ID=""QRecibida""><Ca" & _
            "ption>Cant. Recibida</Caption><DataMember>QRecibida</DataMember><EditType>NoEdit<" & _
            "/EditType><Key>QRecibida</Key><Position>9</Position><TextAlignment>Far</TextAlign" & _
            "ment></Column9></Columns><GroupCondition ID="""" /><Key>Lineas</Key><SortKeys Col" & _
            "lection=""true""><SortKey0 ID=""SortKey0""><ColIndex>4</ColIndex></SortKey0></Sort" & _
            "Keys></RootTable></GridEXLayoutData>"
        Me.Lineas.DesignTimeLayout = GridEXLayout2
        Me.Lineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lineas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.Lineas.EntityName = "BdgContratoLinea"
        Me.Lineas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Lineas.Location = New System.Drawing.Point(0, 153)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.PrimaryDataFields = "IDContrato"
        Me.Lineas.SecondaryDataFields = "IDContrato"
        Me.Lineas.Size = New System.Drawing.Size(521, 194)
        Me.Lineas.TabIndex = 7
        Me.Lineas.ViewName = "frmBdgContratoLinea"
        '
        'BdgContrato
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(529, 447)
        Me.EntityName = "BdgContrato"
        Me.Name = "BdgContrato"
        Me.NavigationFields = "NContrato"
        Me.ViewName = "tbBdgContrato"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopPanel.ResumeLayout(False)
        CType(Me.Lineas, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
