Imports Cyrinex.Expertis.Engine.UI

Partial Class frmPackingList
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdExit As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAnt As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdSgte As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cbxOrden As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblOrdenarPor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlLineas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents jsgLins As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlBultos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents jsgBultos As Cyrinex.Expertis.Engine.UI.Grid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim LayoutCbxOrden As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim LayoutJsgLins As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim LayoutJsgBultos As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout

        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdExit = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAnt = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdSgte = New Cyrinex.Expertis.Engine.UI.Button

        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblOrdenarPor = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxOrden = New Cyrinex.Expertis.Engine.UI.ComboBox

        Me.pnlLineas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.jsgLins = New Cyrinex.Expertis.Engine.UI.Grid

        Me.pnlBultos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.jsgBultos = New Cyrinex.Expertis.Engine.UI.Grid

        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlLineas.SuspendLayout()
        CType(Me.jsgLins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBultos.SuspendLayout()
        CType(Me.jsgBultos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.cmdAnt)
        Me.Panel1.Controls.Add(Me.cmdSgte)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 245)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(560, 40)
        Me.Panel1.TabIndex = 10
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(256, 5)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(95, 31)
        Me.cmdExit.TabIndex = 10
        Me.cmdExit.Text = "Salir"
        '
        'cmdAnt
        '
        Me.cmdAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdAnt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAnt.Location = New System.Drawing.Point(356, 5)
        Me.cmdAnt.Name = "cmdAnt"
        Me.cmdAnt.Size = New System.Drawing.Size(95, 31)
        Me.cmdAnt.TabIndex = 9
        Me.cmdAnt.Text = "<- Anterior"
        '
        'cmdSgte
        '
        Me.cmdSgte.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdSgte.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSgte.Location = New System.Drawing.Point(456, 5)
        Me.cmdSgte.Name = "cmdSgte"
        Me.cmdSgte.Size = New System.Drawing.Size(95, 31)
        Me.cmdSgte.TabIndex = 8
        Me.cmdSgte.Text = "Siguiente ->"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblOrdenarPor)
        Me.Panel2.Controls.Add(Me.cbxOrden)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 213)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(560, 32)
        Me.Panel2.TabIndex = 11
        '
        'lblOrdenarPor
        '
        Me.lblOrdenarPor.Location = New System.Drawing.Point(10, 8)
        Me.lblOrdenarPor.Name = "lblOrdenarPor"
        Me.lblOrdenarPor.Size = New System.Drawing.Size(73, 17)
        Me.lblOrdenarPor.TabIndex = 9
        Me.lblOrdenarPor.Text = "Ordenar por"
        '
        'cbxOrden
        '
        LayoutCbxOrden.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Ca" & _
    "ption>Orden</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0</Po" & _
    "sition></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Value" & _
    "</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></Col" & _
    "umn1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><P" & _
    "redefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatSt" & _
    "yle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFor" & _
    "matStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</Predef" & _
    "inedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>G" & _
    "roupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowF" & _
    "ormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowForma" & _
    "tStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></" & _
    "HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle<" & _
    "/PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFor" & _
    "matStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle" & _
    ">SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveForm" & _
    "atStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Selected" & _
    "InactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorder" & _
    "Color>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</Butto" & _
    "nAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</" & _
    "AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</Gr" & _
    "oupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Text</Dis" & _
    "playMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.cbxOrden.DesignTimeLayout = LayoutCbxOrden
        Me.cbxOrden.DisplayMember = "Text"
        Me.cbxOrden.Location = New System.Drawing.Point(90, 6)
        Me.cbxOrden.Name = "cbxOrden"
        Me.cbxOrden.SelectedIndex = -1
        Me.cbxOrden.SelectedItem = Nothing
        Me.cbxOrden.Size = New System.Drawing.Size(110, 21)
        Me.cbxOrden.TabIndex = 8
        Me.cbxOrden.Value = Nothing
        Me.cbxOrden.ValueMember = "Value"

        '
        'pnlLineas
        '
        Me.pnlLineas.Controls.Add(Me.jsgLins)
        Me.pnlLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLineas.Location = New System.Drawing.Point(0, 0)
        Me.pnlLineas.Name = "pnlLineas"
        Me.pnlLineas.Size = New System.Drawing.Size(560, 213)
        Me.pnlLineas.TabIndex = 12
        '
        'jsgLins
        '
        Me.jsgLins.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsgLins.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        LayoutJsgLins.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDLineaAl" & _
    "baran""><Caption>IDLineaAlbaran</Caption><DataMember>IDLineaAlbaran</DataMember>" & _
    "<Key>IDLineaAlbaran</Key><Position>0</Position><TextAlignment>Far</TextAlignment" & _
    "><Visible>False</Visible></Column0><Column1 ID=""IDArticulo""><Caption>Artículo<" & _
    "/Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>1</Po" & _
    "sition><TextAlignment>Near</TextAlignment><Width>67</Width></Column1><Column2 ID" & _
    "=""DescArticulo""><Caption>Desc. Artículo</Caption><DataMember>DescArticulo</Dat" & _
    "aMember><Key>DescArticulo</Key><Position>2</Position><TextAlignment>Near</TextAl" & _
    "ignment><Width>133</Width></Column2><Column3 ID=""QServida""><Caption>C. Servida" & _
    "</Caption><DataMember>QServida</DataMember><Key>QServida</Key><Position>3</Posit" & _
    "ion><TextAlignment>Far</TextAlignment><Width>50</Width></Column3><Column4 ID=""ID" & _
    "OrdenLinea""><Caption>Orden L?nea</Caption><DataMember>IDOrdenLinea</DataMember>" & _
    "<Key>IDOrdenLinea</Key><Position>4</Position><TextAlignment>Far</TextAlignment><" & _
    "Width>43</Width></Column4><Column5 ID=""QEtiEmbalaje""><Caption>N. Embalaje</Capt" & _
    "ion><DataMember>QEtiEmbalaje</DataMember><Key>QEtiEmbalaje</Key><Position>5</Pos" & _
    "ition><TextAlignment>Far</TextAlignment><Width>67</Width></Column5><Column6 ID=""" & _
    "QEtiContenedor""><Caption>N. Contenedor</Caption><DataMember>QEtiContenedor</Data" & _
    "Member><Key>QEtiContenedor</Key><Position>6</Position><TextAlignment>Far</TextAl" & _
    "ignment><Width>67</Width></Column6><Column7 ID=""QEmbalaje""><Caption>C. Embalaj" & _
    "e</Caption><DataMember>QEmbalaje</DataMember><Key>QEmbalaje</Key><Position>7</Po" & _
    "sition><TextAlignment>Far</TextAlignment><Width>67</Width></Column7><Column8 ID=" & _
    """QContenedor""><Caption>C. Contenedor</Caption><DataMember>QContenedor</DataMem" & _
    "ber><Key>QContenedor</Key><Position>8</Position><TextAlignment>Far</TextAlignmen" & _
    "t><Width>67</Width></Column8></Columns><GroupCondition ID="""" /></RootTable></Gr" & _
    "idEXLayoutData>"
        Me.jsgLins.DesignTimeLayout = LayoutJsgLins
        Me.jsgLins.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgLins.EntityName = Nothing
        Me.jsgLins.FrozenColumns = 5
        Me.jsgLins.Location = New System.Drawing.Point(0, 0)
        Me.jsgLins.Name = "jsgLins"
        Me.jsgLins.PrimaryDataFields = Nothing
        Me.jsgLins.SecondaryDataFields = Nothing
        Me.jsgLins.Size = New System.Drawing.Size(560, 213)
        Me.jsgLins.TabIndex = 3
        Me.jsgLins.Tag = "IdRec=6072:4377:4379:6213:7627:9372:9373:12741:12742:;"
        Me.jsgLins.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jsgLins.ViewName = Nothing

        '
        'pnlBultos
        '
        Me.pnlBultos.Controls.Add(Me.jsgBultos)
        Me.pnlBultos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBultos.Location = New System.Drawing.Point(0, 0)
        Me.pnlBultos.Name = "pnlBultos"
        Me.pnlBultos.Size = New System.Drawing.Size(560, 213)
        Me.pnlBultos.TabIndex = 13
        '
        'jsgBultos
        '
        Me.jsgBultos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsgBultos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        LayoutJsgBultos.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDLineaAl" & _
    "baran""><Caption>IDLineaAlbaran</Caption><DataMember>IDLineaAlbaran</DataMember>" & _
    "<Key>IDLineaAlbaran</Key><Position>0</Position><TextAlignment>Far</TextAlignment" & _
    "><Visible>False</Visible></Column0><Column1 ID=""IDArticulo""><Caption>Artículo<" & _
    "/Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>1</Po" & _
    "sition><TextAlignment>Near</TextAlignment><Width>67</Width></Column1><Column2 ID" & _
    "=""DescArticulo""><Caption>Desc. Artículo</Caption><DataMember>DescArticulo</Dat" & _
    "aMember><Key>DescArticulo</Key><Position>2</Position><TextAlignment>Near</TextAl" & _
    "ignment><Width>133</Width></Column2><Column3 ID=""NContenedor""><Caption>Contene" & _
    "dor</Caption><DataMember>NContenedor</DataMember><Key>NContenedor</Key><Position" & _
    ">3</Position><TextAlignment>Far</TextAlignment><Width>67</Width></Column3><Colum" & _
    "n4 ID=""NEmbalaje""><Caption>Embalaje</Caption><DataMember>NEmbalaje</DataMember>" & _
    "<Key>NEmbalaje</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Wid" & _
    "th>67</Width></Column4><Column5 ID=""Cantidad""><Caption>Cantidad</Caption><DataM" & _
    "ember>Cantidad</DataMember><Key>Cantidad</Key><Position>5</Position><TextAlignme" & _
    "nt>Far</TextAlignment><Width>67</Width></Column5></Columns><GroupCondition ID=""""" & _
    " /></RootTable></GridEXLayoutData>"
        Me.jsgBultos.DesignTimeLayout = LayoutJsgBultos
        Me.jsgBultos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgBultos.EntityName = Nothing
        Me.jsgBultos.FrozenColumns = 5
        Me.jsgBultos.Location = New System.Drawing.Point(0, 0)
        Me.jsgBultos.Name = "jsgBultos"
        Me.jsgBultos.PrimaryDataFields = Nothing
        Me.jsgBultos.SecondaryDataFields = Nothing
        Me.jsgBultos.Size = New System.Drawing.Size(560, 213)
        Me.jsgBultos.TabIndex = 3
        Me.jsgBultos.Tag = "IdRec=6072:4377:4379:7339:9081:4498:;"
        Me.jsgBultos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jsgBultos.ViewName = Nothing

        '
        'frmPackingList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(560, 285)
        Me.Controls.Add(Me.pnlLineas)
        Me.Controls.Add(Me.pnlBultos)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPackingList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generación de Packing List"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlLineas.ResumeLayout(False)
        CType(Me.jsgLins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBultos.ResumeLayout(False)
        CType(Me.jsgBultos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
