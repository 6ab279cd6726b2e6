<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoTipoEstructuras
#Region " Código generado por el Diseñador de Windows Forms "

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDTipoEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescTipoEstructura As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDTipoEstructura As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents gridEstructuras As Cyrinex.Expertis.Engine.UI.Grid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim layoutGridEstruc As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblIDTipoEstructura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescTipoEstructura = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtIDTipoEstructura = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.gridEstructuras = New Cyrinex.Expertis.Engine.UI.Grid()
        DirectCast(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        DirectCast(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCabecera.SuspendLayout()
        DirectCast(Me.gridEstructuras, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(696, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.gridEstructuras)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 345)
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(651, 42)
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.lblIDTipoEstructura)
        Me.PicCabecera.Controls.Add(Me.txtDescTipoEstructura)
        Me.PicCabecera.Controls.Add(Me.txtIDTipoEstructura)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 28)
        Me.PicCabecera.TabIndex = 2
        '
        'lblIDTipoEstructura
        '
        Me.lblIDTipoEstructura.Location = New System.Drawing.Point(5, 6)
        Me.lblIDTipoEstructura.Name = "lblIDTipoEstructura"
        Me.lblIDTipoEstructura.Size = New System.Drawing.Size(91, 17)
        Me.lblIDTipoEstructura.TabIndex = 4
        Me.lblIDTipoEstructura.Text = "Tipo Estructura"
        '
        'txtDescTipoEstructura
        '
        Me.TryDataBinding(Me.txtDescTipoEstructura, New System.Windows.Forms.Binding("Text", Me, "DescTipoEstructura"))
        Me.txtDescTipoEstructura.Location = New System.Drawing.Point(176, 3)
        Me.txtDescTipoEstructura.Name = "txtDescTipoEstructura"
        Me.txtDescTipoEstructura.Size = New System.Drawing.Size(504, 21)
        Me.txtDescTipoEstructura.TabIndex = 3
        '
        'txtIDTipoEstructura
        '
        Me.TryDataBinding(Me.txtIDTipoEstructura, New System.Windows.Forms.Binding("Text", Me, "IDTipoEstructura"))
        Me.txtIDTipoEstructura.Location = New System.Drawing.Point(104, 3)
        Me.txtIDTipoEstructura.Name = "txtIDTipoEstructura"
        Me.txtIDTipoEstructura.Size = New System.Drawing.Size(66, 21)
        Me.txtIDTipoEstructura.TabIndex = 2
        '
        'gridEstructuras
        '
        Me.gridEstructuras.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDComponente", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTipo", "IDTipo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdInterna", "IDUdInterna")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdInterna", "UdMedida", "IDUdMedida", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdMedida", "IDUdInterna")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdMedidaProduccion", "UdMedida", "IDUdMedida", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdMedida", "IDUdMedidaProduccion")}))})
        layoutGridEstruc.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDEstrComp""><Caption>IDEstrComp</Caption><DataMember>IDEstrComp</DataMember><Key>IDEstrComp</Key><Position>0</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column0><Column1 ID=""IDTipoEstructura""><Caption>IDTipoEstructura</Caption><DataMember>IDTipoEstructura</DataMember><Key>IDTipoEstructura</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column1><Column2 ID=""IDArticulo""><Caption>IDArticulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column2><Column3 ID=""IDEstructura""><Caption>IDEstructura</Caption><DataMember>IDEstructura</DataMember><Key>IDEstructura</Key><Position>3</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column3><Column4 ID=""IDComponente""><Caption>Componente</Caption><DataMember>IDComponente</DataMember><Key>IDComponente</Key><Position>4</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column4><Column5 ID=""DescArticulo""><Caption>Desc. Componente</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Width>207</Width></Column5><Column6 ID=""Cantidad""><Caption>Cantidad</Caption><DataMember>Cantidad</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>Cantidad</Key><Position>6</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column6><Column7 ID=""Merma""><Caption>Merma</Caption><DataMember>Merma</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>Merma</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>53</Width></Column7><Column8 ID=""Secuencia""><Caption>Secuencia</Caption><DataMember>Secuencia</DataMember><Key>Secuencia</Key><Position>8</Position><TextAlignment>Near</TextAlignment><Width>60</Width></Column8><Column9 ID=""IDTipo""><Caption>Tipo</Caption><DataMember>IDTipo</DataMember><EditType>NoEdit</EditType><Key>IDTipo</Key><Position>9</Position><TextAlignment>Near</TextAlignment><Width>53</Width></Column9><Column10 ID=""IDUdInterna""><Caption>Ud. Interna</Caption><DataMember>IDUdInterna</DataMember><Key>IDUdInterna</Key><Position>10</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column10><Column11 ID=""IDUdMedidaProduccion""><Caption>Ud. Medida Prod.</Caption><DataMember>IDUdMedidaProduccion</DataMember><Key>IDUdMedidaProduccion</Key><Position>11</Position><TextAlignment>Near</TextAlignment><Width>111</Width></Column11><Column12 ID=""CantidadProduccion""><Caption>Cantidad Prod.</Caption><DataMember>CantidadProduccion</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>CantidadProduccion</Key><Position>12</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column12><Column13 ID=""Factor""><Caption>Factor Prod.</Caption><DataMember>Factor</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>Factor</Key><Position>13</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column13></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>4</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.gridEstructuras.DesignTimeLayout = layoutGridEstruc
        Me.gridEstructuras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridEstructuras.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridEstructuras.EntityName = "Estructura"
        Me.gridEstructuras.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.gridEstructuras.Location = New System.Drawing.Point(0, 28)
        Me.gridEstructuras.Name = "gridEstructuras"
        Me.gridEstructuras.PrimaryDataFields = "IDTipoEstructura"
        Me.gridEstructuras.SecondaryDataFields = "IDTipoEstructura"
        Me.gridEstructuras.Size = New System.Drawing.Size(688, 317)
        Me.gridEstructuras.TabIndex = 3
        Me.gridEstructuras.ViewName = "vFrmArticuloEstructura"
        '
        'MntoTipoEstructuras
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 445)
        Me.EntityName = "TipoEstructura"
        Me.Name = "MntoTipoEstructuras"
        Me.NavigationFields = "IDTipoEstructura"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDTipoEstructura})
        Me.ViewName = "tbTipoEstructura"
        DirectCast(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        DirectCast(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCabecera.ResumeLayout(False)
        DirectCast(Me.gridEstructuras, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
