Partial Public Class MntoProgramaCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim layout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MntoProgramaCompra))
        Me.TabProgramas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.Lineas = New Janus.Windows.UI.Tab.UITabPage
        Me.jngLineaPrograma = New Cyrinex.Expertis.Engine.UI.Grid
        Me.CentroRecepcion = New Janus.Windows.UI.Tab.UITabPage
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiDirCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDirCentroGestion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTelefonoCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTelefonoCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiProvinciaCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiProvinciaCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiPoblacionCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPoblacionCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiCodPostalCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCodPostalCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiFaxCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFaxCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiCorreoCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCorreoCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.DatosEconomicos = New Janus.Windows.UI.Tab.UITabPage
        Me.WLFrame5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiCondPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCondPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCondPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIdMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.WLFrame6 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiCondicionEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCondicionEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCondicionEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFormaEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiFormaEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiFormaEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Anotaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.FraComentarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Seguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.lblfwiIdCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraSeguimiento = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TreeGenerados = New System.Windows.Forms.TreeView
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblcFwiIdPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIdPrograma = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.fwiIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiCodPostalProv = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiIdPrograma = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.FwiIdPedido = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Line4 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblfwiCif = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCif = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIdProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiTel = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTel = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiDireccionProv = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDireccionProv = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiProvinciaProv = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiProvinciaProv = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiCodPostalProv = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiPoblacionProv = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPoblacionProv = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiFechaPrograma = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaPrograma = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabProgramas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProgramas.SuspendLayout()
        Me.Lineas.SuspendLayout()
        CType(Me.jngLineaPrograma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CentroRecepcion.SuspendLayout()
        Me.WLFrame2.SuspendLayout()
        Me.DatosEconomicos.SuspendLayout()
        Me.WLFrame5.SuspendLayout()
        Me.WLFrame6.SuspendLayout()
        Me.Anotaciones.SuspendLayout()
        Me.FraComentarios.SuspendLayout()
        Me.Seguimiento.SuspendLayout()
        Me.FraSeguimiento.SuspendLayout()
        Me.PicCabecera.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabProgramas)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 409)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(696, 24)
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(651, 42)
        '
        'TabProgramas
        '
        Me.TabProgramas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabProgramas.Controls.Add(Me.Lineas)
        Me.TabProgramas.Controls.Add(Me.CentroRecepcion)
        Me.TabProgramas.Controls.Add(Me.DatosEconomicos)
        Me.TabProgramas.Controls.Add(Me.Anotaciones)
        Me.TabProgramas.Controls.Add(Me.Seguimiento)
        Me.TabProgramas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabProgramas.Location = New System.Drawing.Point(0, 143)
        Me.TabProgramas.Name = "TabProgramas"
        Me.TabProgramas.Size = New System.Drawing.Size(688, 266)
        Me.TabProgramas.TabIndex = 1
        Me.TabProgramas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.Lineas, Me.CentroRecepcion, Me.DatosEconomicos, Me.Anotaciones, Me.Seguimiento})
        Me.TabProgramas.Text = "Seguimiento"
        Me.TabProgramas.UseThemes = True
        '
        'Lineas
        '
        Me.Lineas.Controls.Add(Me.jngLineaPrograma)
        Me.Lineas.Key = "Lineas"
        Me.Lineas.Location = New System.Drawing.Point(1, 22)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.Size = New System.Drawing.Size(686, 243)
        Me.Lineas.TabIndex = 0
        Me.Lineas.Text = "Líneas de Programa"
        '
        'jngLineaPrograma
        '
        Me.jngLineaPrograma.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "advArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("RefProveedor", "ArticuloProveedor", "RefProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDArticulo")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoIVA", "TipoIVA", "IDTipoIVA"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CContable", "PlanContable", "IDCContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CodTrabajo", "ObraTrabajo", "CodTrabajo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTrabajo", "IDTrabajo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdMedida", "UdMedida", "IDUdMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOferta", "OfertaCabecera", "IDOferta"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSolicitud", "SolicitudCompraCabecera", "IDSolicitud"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NOrden", "OrdenRuta", "NOrden", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOrden", "IDOrden"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOrdenRuta", "IDOrdenRuta"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Secuencia", "Secuencia")}), "vFrmSearchArticuloOrdenRuta"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDContrato", "ContratoCabecera", "IDContrato", "vFrmPedidoCompraContratosArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NROT", "MntoOT", "NROT", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOT", "IDOT"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDMntoOTPrev", "IDMntoOTPrev")}), "vFrmMntoOTGeneraCompra"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra")}), CType(Nothing, String))})
        layout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage", CType(resources.GetObject("resource"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage", CType(resources.GetObject("resource1"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column12.ButtonImage", CType(resources.GetObject("resource2"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column26.ButtonImage", CType(resources.GetObject("resource3"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column27.ButtonImage", CType(resources.GetObject("resource4"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column28.ButtonImage", CType(resources.GetObject("resource5"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column32.ButtonImage", CType(resources.GetObject("resource6"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column33.ButtonImage", CType(resources.GetObject("resource7"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column34.ButtonImage", CType(resources.GetObject("resource8"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream", CType(resources.GetObject("resource9"), System.Windows.Forms.ImageListStreamer))})
        layout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Modificacion""" & _
            "><Bound>False</Bound><ColumnType>Image</ColumnType><HeaderImageIndex>0</HeaderImageIndex" & _
            "><ImageIndex>0</ImageIndex><Key>Modificacion</Key><Position>0</Position><TextAlig" & _
            "nment>Near</TextAlignment><Width>20</Width></Column0><Column1 ID=""Texto""><Column" & _
            "Type>Image</ColumnType><DataMember>texto</DataMember><HeaderImageIndex>1</HeaderI" & _
            "mageIndex><ImageIndex>1</ImageIndex><Key>Texto</Key><Position>1</Position><TextAl" & _
            "ignment>Near</TextAlignment><Width>20</Width></Column1><Column2 ID=""IDLineaProgr" & _
            "ama""><Caption>IDLineaPrograma</Caption><DataMember>IDLineaPrograma</DataMember><K" & _
            "ey>IDLineaPrograma</Key><Position>2</Position><TextAlignment>Far</TextAlignment><" & _
            "Visible>False</Visible></Column2><Column3 ID=""IDPrograma""><Caption>IDPrograma</" & _
            "Caption><DataMember>IDPrograma</DataMember><Key>IDPrograma</Key><Position>3</Posit" & _
            "ion><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column3><Column4 " & _
            "ID=""IDArticulo""><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.Col" & _
            "umn4.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>Artículo</Caption><" & _
            "DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>4</Position><Tex" & _
            "tAlignment>Near</TextAlignment><Width>80</Width></Column4><Column5 ID=""IdLineaCon" & _
            "trato""><Caption>IdLineaContrato</Caption><DataMember>IdLineaContrato</DataMember>" & _
            "<Key>IdLineaContrato</Key><Position>5</Position><TextAlignment>Near</TextAlignmen" & _
            "t><Visible>False</Visible><Width>67</Width></Column5><Column6 ID=""IdContrato""><B" & _
            "uttonStyle>Ellipsis</ButtonStyle><Caption>Contrato</Caption><DataMember>IdContrat" & _
            "o</DataMember><Key>IdContrato</Key><Position>6</Position><TextAlignment>Near</Text" & _
            "Alignment><Width>60</Width></Column6><Column7 ID=""RefProveedor""><ButtonImage Ref" & _
            "erence=""GridEXLayoutData.RootTable.Columns.Column7.ButtonImage"" /><ButtonStyle>I" & _
            "mage</ButtonStyle><Caption>Ref. Proveedor</Caption><DataMember>RefProveedor</Data" & _
            "Member><Key>RefProveedor</Key><Position>7</Position><TextAlignment>Near</TextAlig" & _
            "nment><Width>67</Width></Column7><Column8 ID=""DescArticulo""><Caption>Desc. Artí" & _
            "culo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Positi" & _
            "on>8</Position><TextAlignment>Near</TextAlignment><Width>133</Width></Column8><Co" & _
            "lumn9 ID=""DescRefProveedor""><Caption>DescRefProveedor</Caption><DataMember>DescRe" & _
            "fProveedor</DataMember><Key>DescRefProveedor</Key><Position>9</Position><TextAlig" & _
            "nment>Near</TextAlignment><Visible>False</Visible><Width>67</Width></Column9><Col" & _
            "umn10 ID=""FechaEntrega""><Caption>Fecha Entrega</Caption><DataMember>FechaEntrega" & _
            "</DataMember><EditTarget>Text</EditTarget><EditType>CalendarCombo</EditType><Form" & _
            "atString>dd/MM/yy</FormatString><Key>FechaEntrega</Key><Position>10</Position><Te" & _
            "xtAlignment>Near</TextAlignment><Width>73</Width></Column10><Column11 ID=""QPrevis" & _
            "ta""><Caption>C. Prevista</Caption><DataMember>QPrevista</DataMember><EditTarget>T" & _
            "ext</EditTarget><FormatString>#,0.0#######</FormatString><Key>QPrevista</Key><Pos" & _
            "ition>11</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column11>" & _
            "<Column12 ID=""IDUdMedida""><ButtonImage Reference=""GridEXLayoutData.RootTable.Co" & _
            "lumns.Column12.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>Ud. Medida" & _
            "</Caption><DataMember>IDUdMedida</DataMember><Key>IDUdMedida</Key><Position>12</Po" & _
            "sition><TextAlignment>Near</TextAlignment><Width>43</Width></Column12><Column13 ID" & _
            "=""Factor""><Caption>Factor</Caption><DataMember>Factor</DataMember><EditTarget>Te" & _
            "xt</EditTarget><FormatString>#,0.0#######</FormatString><Key>Factor</Key><Position" & _
            ">13</Position><TextAlignment>Far</TextAlignment><Width>40</Width></Column13><Colu" & _
            "mn14 ID=""QInterna""><Caption>C. Interna</Caption><DataMember>QInterna</DataMember" & _
            "><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>QInte" & _
            "rna</Key><Position>14</Position><TextAlignment>Far</TextAlignment><Width>60</Widt" & _
            "h></Column14><Column15 ID=""IDUdInterna""><Caption>Ud. Interna</Caption><DataMembe" & _
            "r>IDUdInterna</DataMember><EditType>NoEdit</EditType><Key>IDUdInterna</Key><Positi" & _
            "on>15</Position><TextAlignment>Near</TextAlignment><Width>43</Width></Column15><C" & _
            "olumn16 ID=""QServida""><Caption>C. Servida</Caption><DataMember>QServida</DataMem" & _
            "ber><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><FormatString>#,0.0##" & _
            "#####</FormatString><Key>QServida</Key><Position>16</Position><TextAlignment>Far<" & _
            "/TextAlignment><Width>60</Width></Column16><Column17 ID=""Precio""><Caption>Precio" & _
            "</Caption><DataMember>Precio</DataMember><EditTarget>Text</EditTarget><FormatStrin" & _
            "g>#,0.0#######</FormatString><Key>Precio</Key><Position>17</Position><TextAlignme" & _
            "nt>Far</TextAlignment><Width>60</Width></Column17><Column18 ID=""Importe""><Captio" & _
            "n>Importe</Caption><DataMember>Importe</DataMember><EditTarget>Text</EditTarget><" & _
            "EditType>NoEdit</EditType><FormatString>#,0.0#######</FormatString><Key>Importe</" & _
            "Key><Position>18</Position><TextAlignment>Far</TextAlignment><Width>67</Width></C" & _
            "olumn18><Column19 ID=""Dto1""><Caption>Dto. 1</Caption><DataMember>Dto1</DataMembe" & _
            "r><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>Dto1" & _
            "</Key><Position>19</Position><TextAlignment>Far</TextAlignment><Width>47</Width></" & _
            "Column19><Column20 ID=""Dto2""><Caption>Dto. 2</Caption><DataMember>Dto2</DataMemb" & _
            "er><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>Dto2" & _
            "</Key><Position>20</Position><TextAlignment>Far</TextAlignment><Width>47</Width></" & _
            "Column20><Column21 ID=""Dto3""><Caption>Dto. 3</Caption><DataMember>Dto3</DataMemb" & _
            "er><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>Dto3" & _
            "</Key><Position>21</Position><TextAlignment>Far</TextAlignment><Width>47</Width></" & _
            "Column21><Column22 ID=""Confirmada""><Caption>Confirmada</Caption><DataMember>Conf" & _
            "irmada</DataMember><EditType>NoEdit</EditType><Key>Confirmada</Key><Position>22</" & _
            "Position><TextAlignment>Center</TextAlignment><Width>67</Width></Column22><Column" & _
            "23 ID=""QConfirmada""><Caption>C. Confirmada</Caption><DataMember>QConfirmada</Dat" & _
            "aMember><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><FormatString>#,0" & _
            ".0#######</FormatString><Key>QConfirmada</Key><Position>23</Position><TextAlignme" & _
            "nt>Far</TextAlignment><Width>67</Width></Column23><Column24 ID=""FechaConfirmacion" & _
            """><Caption>F. Confirmación</Caption><DataMember>FechaConfirmacion</DataMember><Ed" & _
            "itTarget>Text</EditTarget><EditType>NoEdit</EditType><FormatString>dd/MM/yy</Form" & _
            "atString><Key>FechaConfirmacion</Key><Position>24</Position><TextAlignment>Near</" & _
            "TextAlignment><Width>73</Width></Column24><Column25 ID=""UdValoracion""><Caption>Ud" & _
            ". Valoración</Caption><DataMember>UdValoracion</DataMember><Key>UdValoracion</Key" & _
            "><Position>25</Position><TextAlignment>Near</TextAlignment><Width>43</Width></Col" & _
            "umn25><Column26 ID=""CContable""><ButtonImage Reference=""GridEXLayoutData.RootTab" & _
            "le.Columns.Column26.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>CCont" & _
            "able</Caption><DataMember>CContable</DataMember><Key>CContable</Key><Position>26<" & _
            "/Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column26><Column2" & _
            "7 ID=""IDAlmacen""><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.Col" & _
            "umn27.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>Almacen</Caption><" & _
            "DataMember>IDAlmacen</DataMember><Key>IDAlmacen</Key><Position>27</Position><Text" & _
            "Alignment>Near</TextAlignment><Width>53</Width></Column27><Column28 ID=""IDTipoIva" & _
            """><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.Column28.ButtonImag" & _
            "e"" /><ButtonStyle>Image</ButtonStyle><Caption>Tipo Iva</Caption><DataMember>IDTip" & _
            "oIva</DataMember><Key>IDTipoIva</Key><Position>28</Position><TextAlignment>Near</" & _
            "TextAlignment><Width>53</Width></Column28><Column29 ID=""IDObra""><Caption>IDObra<" & _
            "/Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>29</Position><" & _
            "Visible>False</Visible></Column29><Column30 ID=""NObra""><Caption>Obra</Caption><D" & _
            "ataMember>NObra</DataMember><Key>NObra</Key><Position>30</Position><Width>80</Wid" & _
            "th></Column30><Column31 ID=""IDTrabajo""><Caption>Trabajo</Caption><DataMember>IDT" & _
            "rabajo</DataMember><Key>IDTrabajo</Key><Position>31</Position><TextAlignment>Near" & _
            "</TextAlignment><Visible>False</Visible><Width>60</Width></Column31><Column32 ID=" & _
            """CodTrabajo""><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.Column32" & _
            ".ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>Trabajo</Caption><DataM" & _
            "ember>CodTrabajo</DataMember><EditType>NoEdit</EditType><Key>CodTrabajo</Key><Pos" & _
            "ition>32</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column32" & _
            "><Column33 ID=""IdOferta""><ButtonImage Reference=""GridEXLayoutData.RootTable.Colu" & _
            "mns.Column33.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>Nº Oferta</C" & _
            "aption><DataMember>IdOferta</DataMember><Key>IdOferta</Key><Position>33</Position>" & _
            "<TextAlignment>Near</TextAlignment><Width>67</Width></Column33><Column34 ID=""IDSo" & _
            "licitud""><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.Column34.Butt" & _
            "onImage"" /><ButtonStyle>Image</ButtonStyle><Caption>Nº Solicitud</Caption><DataMe" & _
            "mber>IDSolicitud</DataMember><Key>IDSolicitud</Key><Position>34</Position><TextAli" & _
            "gnment>Near</TextAlignment><Width>67</Width></Column34><Column35 ID=""IdOrdenLinea" & _
            """><Caption>Orden Línea</Caption><DataMember>IdOrdenLinea</DataMember><Key>IdOrden" & _
            "Linea</Key><Position>35</Position><TextAlignment>Far</TextAlignment><Width>53</Wi" & _
            "dth></Column35><Column36 ID=""TipoLineaCompra""><Caption>Tipo Línea</Caption><DataM" & _
            "ember>TipoLineaCompra</DataMember><EditType>NoEdit</EditType><Key>TipoLineaCompra<" & _
            "/Key><Position>36</Position><TextAlignment>Near</TextAlignment><Width>50</Width></" & _
            "Column36><Column37 ID=""IDOrdenRuta""><Caption>IDOrdenRuta</Caption><DataMember>ID" & _
            "OrdenRuta</DataMember><EditType>NoEdit</EditType><Key>IDOrdenRuta</Key><Position>" & _
            "37</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column37" & _
            "><Column38 ID=""NOrden""><ButtonStyle>Ellipsis</ButtonStyle><Caption>Nº Orden</Cap" & _
            "tion><DataMember>NOrden</DataMember><Key>NOrden</Key><Position>38</Position><Text" & _
            "Alignment>Near</TextAlignment><Width>50</Width></Column38><Column39 ID=""IDOrden"">" & _
            "<Caption>Orden</Caption><DataMember>IDOrden</DataMember><EditType>NoEdit</EditTyp" & _
            "e><Key>IDOrden</Key><Position>39</Position><TextAlignment>Near</TextAlignment><Vi" & _
            "sible>False</Visible></Column39><Column40 ID=""Secuencia""><Caption>Secuencia</Ca" & _
            "ption><DataMember>Secuencia</DataMember><EditType>NoEdit</EditType><Key>Secuencia" & _
            "</Key><Position>40</Position><TextAlignment>Far</TextAlignment><Width>33</Width><" & _
            "/Column40><Column41 ID=""IdOperario""><Caption>Operario</Caption><DataMember>IdOpe" & _
            "rario</DataMember><Key>IdOperario</Key><Position>41</Position><TextAlignment>Near" & _
            "</TextAlignment><Width>60</Width></Column41><Column42 ID=""IDMntoOTPrev""><Caption" & _
            ">IDMntoOTPrev</Caption><DataMember>IDMntoOTPrev</DataMember><Key>IDMntoOTPrev</Key" & _
            "><Position>42</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible" & _
            "></Column42><Column43 ID=""IDOT""><Caption>IDOT</Caption><DataMember>IDOT</DataMemb" & _
            "er><Key>IDOT</Key><Position>43</Position><TextAlignment>Near</TextAlignment><Visib" & _
            "le>False</Visible></Column43><Column44 ID=""NROT""><ButtonStyle>Ellipsis</ButtonSt" & _
            "yle><Caption>Nº O.T.</Caption><DataMember>NROT</DataMember><EditType>NoEdit</Edit" & _
            "Type><Key>NROT</Key><Position>44</Position><TextAlignment>Near</TextAlignment><Wi" & _
            "dth>80</Width></Column44><Column45 ID=""PrecioA""><Caption>PrecioA</Caption><DataM" & _
            "ember>PrecioA</DataMember><Key>PrecioA</Key><Position>45</Position><Visible>False<" & _
            "/Visible></Column45><Column46 ID=""PrecioB""><Caption>PrecioB</Caption><DataMember" & _
            ">PrecioB</DataMember><Key>PrecioB</Key><Position>46</Position><Visible>False</Vis" & _
            "ible></Column46><Column47 ID=""ImporteA""><Caption>ImporteA</Caption><DataMember>I" & _
            "mporteA</DataMember><Key>ImporteA</Key><Position>47</Position><Visible>False</Vis" & _
            "ible></Column47><Column48 ID=""ImporteB""><Caption>ImporteB</Caption><DataMember>I" & _
            "mporteB</DataMember><Key>ImporteB</Key><Position>48</Position><Visible>False</Vis" & _
            "ible></Column48></Columns><GroupCondition ID="""" /></RootTable><FormatStyles Coll" & _
            "ection=""true""><Style0 ID=""FmtComponente""><ForeColor>Maroon</ForeColor><Key>FmtC" & _
            "omponente</Key></Style0></FormatStyles><ImageList.ColorDepth>Depth8Bit</ImageList" & _
            ".ColorDepth><ImageList.ImageSize>16, 16</ImageList.ImageSize><ImageList.ImageStre" & _
            "am Reference=""GridEXLayoutData.ImageList.ImageStream"" /><ImageList.TransparentCol" & _
            "or>Transparent</ImageList.TransparentColor></GridEXLayoutData>"
        Me.jngLineaPrograma.DesignTimeLayout = layout1
        Me.jngLineaPrograma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngLineaPrograma.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.[Default]
        Me.jngLineaPrograma.EntityName = "ProgramaCompraLinea"
        Me.jngLineaPrograma.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngLineaPrograma.FrozenColumns = 5
        Me.jngLineaPrograma.ImageSource = Janus.Windows.GridEX.ImageSource.[Default]
        Me.jngLineaPrograma.Location = New System.Drawing.Point(0, 0)
        Me.jngLineaPrograma.Name = "jngLineaPrograma"
        Me.jngLineaPrograma.PrimaryDataFields = "IDPrograma"
        Me.jngLineaPrograma.SecondaryDataFields = "IDPrograma"
        Me.jngLineaPrograma.Size = New System.Drawing.Size(686, 243)
        Me.jngLineaPrograma.TabIndex = 6
        Me.jngLineaPrograma.ViewName = "vfrmMntoProgramaCompraLinea"
        '
        'CentroRecepcion
        '
        Me.CentroRecepcion.Controls.Add(Me.WLFrame2)
        Me.CentroRecepcion.Key = "CentroRecepcion"
        Me.CentroRecepcion.Location = New System.Drawing.Point(1, 22)
        Me.CentroRecepcion.Name = "CentroRecepcion"
        Me.CentroRecepcion.Size = New System.Drawing.Size(686, 243)
        Me.CentroRecepcion.TabIndex = 3
        Me.CentroRecepcion.Text = "Centro de Recepción"
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.lblfwiDirCentroGestion)
        Me.WLFrame2.Controls.Add(Me.fwiDirCentroGestion)
        Me.WLFrame2.Controls.Add(Me.lblfwiIdAlmacen)
        Me.WLFrame2.Controls.Add(Me.lblcfwiIdAlmacen)
        Me.WLFrame2.Controls.Add(Me.fwiIdAlmacen)
        Me.WLFrame2.Controls.Add(Me.lblfwiTelefonoCG)
        Me.WLFrame2.Controls.Add(Me.fwiTelefonoCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiProvinciaCG)
        Me.WLFrame2.Controls.Add(Me.fwiProvinciaCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiPoblacionCG)
        Me.WLFrame2.Controls.Add(Me.fwiPoblacionCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiCodPostalCG)
        Me.WLFrame2.Controls.Add(Me.fwiCodPostalCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiFaxCG)
        Me.WLFrame2.Controls.Add(Me.fwiFaxCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiCorreoCG)
        Me.WLFrame2.Controls.Add(Me.fwiCorreoCG)
        Me.WLFrame2.Location = New System.Drawing.Point(12, 10)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(654, 228)
        Me.WLFrame2.TabIndex = 17
        Me.WLFrame2.TabStop = False
        Me.WLFrame2.Tag = "IdRec=0;"
        '
        'lblfwiDirCentroGestion
        '
        Me.lblfwiDirCentroGestion.Location = New System.Drawing.Point(13, 77)
        Me.lblfwiDirCentroGestion.Name = "lblfwiDirCentroGestion"
        Me.lblfwiDirCentroGestion.Size = New System.Drawing.Size(57, 17)
        Me.lblfwiDirCentroGestion.TabIndex = 0
        Me.lblfwiDirCentroGestion.Tag = "IdRec=4410;"
        Me.lblfwiDirCentroGestion.Text = "Dirección"
        '
        'fwiDirCentroGestion
        '
        Me.TryDataBinding(Me.fwiDirCentroGestion, New System.Windows.Forms.Binding("Text", Me.fwiIdCentroGestion, "Direccion"))
        Me.fwiDirCentroGestion.Enabled = False
        Me.fwiDirCentroGestion.Location = New System.Drawing.Point(80, 77)
        Me.fwiDirCentroGestion.Name = "fwiDirCentroGestion"
        Me.fwiDirCentroGestion.Size = New System.Drawing.Size(563, 21)
        Me.fwiDirCentroGestion.TabIndex = 16
        '
        'lblfwiIdAlmacen
        '
        Me.lblfwiIdAlmacen.Location = New System.Drawing.Point(13, 46)
        Me.lblfwiIdAlmacen.Name = "lblfwiIdAlmacen"
        Me.lblfwiIdAlmacen.Size = New System.Drawing.Size(53, 17)
        Me.lblfwiIdAlmacen.TabIndex = 17
        Me.lblfwiIdAlmacen.Tag = "IdRec=4408;"
        Me.lblfwiIdAlmacen.Text = "Almacén"
        '
        'lblcfwiIdAlmacen
        '
        Me.TryDataBinding(Me.lblcfwiIdAlmacen, New System.Windows.Forms.Binding("Text", Me.fwiIdAlmacen, "DescAlmacen"))
        Me.lblcfwiIdAlmacen.Location = New System.Drawing.Point(147, 46)
        Me.lblcfwiIdAlmacen.Name = "lblcfwiIdAlmacen"
        Me.lblcfwiIdAlmacen.Size = New System.Drawing.Size(455, 21)
        Me.lblcfwiIdAlmacen.TabIndex = 18
        '
        'fwiIdAlmacen
        '
        Me.TryDataBinding(Me.fwiIdAlmacen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacen"))
        Me.fwiIdAlmacen.EntityName = "Almacen"
        Me.fwiIdAlmacen.Location = New System.Drawing.Point(80, 46)
        Me.fwiIdAlmacen.Name = "fwiIdAlmacen"
        Me.fwiIdAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.fwiIdAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.fwiIdAlmacen.Size = New System.Drawing.Size(67, 21)
        Me.fwiIdAlmacen.TabIndex = 11
        Me.fwiIdAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'lblfwiTelefonoCG
        '
        Me.lblfwiTelefonoCG.Location = New System.Drawing.Point(13, 138)
        Me.lblfwiTelefonoCG.Name = "lblfwiTelefonoCG"
        Me.lblfwiTelefonoCG.Size = New System.Drawing.Size(53, 17)
        Me.lblfwiTelefonoCG.TabIndex = 19
        Me.lblfwiTelefonoCG.Tag = "IdRec=4411;"
        Me.lblfwiTelefonoCG.Text = "Teléfono"
        '
        'fwiTelefonoCG
        '
        Me.TryDataBinding(Me.fwiTelefonoCG, New System.Windows.Forms.Binding("Text", Me.fwiIdCentroGestion, "Telefono"))
        Me.fwiTelefonoCG.Enabled = False
        Me.fwiTelefonoCG.Location = New System.Drawing.Point(80, 138)
        Me.fwiTelefonoCG.Name = "fwiTelefonoCG"
        Me.fwiTelefonoCG.Size = New System.Drawing.Size(94, 21)
        Me.fwiTelefonoCG.TabIndex = 15
        '
        'lblfwiProvinciaCG
        '
        Me.lblfwiProvinciaCG.Location = New System.Drawing.Point(464, 107)
        Me.lblfwiProvinciaCG.Name = "lblfwiProvinciaCG"
        Me.lblfwiProvinciaCG.Size = New System.Drawing.Size(56, 17)
        Me.lblfwiProvinciaCG.TabIndex = 20
        Me.lblfwiProvinciaCG.Tag = "IdRec=4412;"
        Me.lblfwiProvinciaCG.Text = "Provincia"
        '
        'fwiProvinciaCG
        '
        Me.TryDataBinding(Me.fwiProvinciaCG, New System.Windows.Forms.Binding("Text", Me.fwiIdCentroGestion, "Provincia"))
        Me.fwiProvinciaCG.Enabled = False
        Me.fwiProvinciaCG.Location = New System.Drawing.Point(531, 107)
        Me.fwiProvinciaCG.Name = "fwiProvinciaCG"
        Me.fwiProvinciaCG.Size = New System.Drawing.Size(112, 21)
        Me.fwiProvinciaCG.TabIndex = 14
        '
        'lblfwiPoblacionCG
        '
        Me.lblfwiPoblacionCG.Location = New System.Drawing.Point(187, 107)
        Me.lblfwiPoblacionCG.Name = "lblfwiPoblacionCG"
        Me.lblfwiPoblacionCG.Size = New System.Drawing.Size(58, 17)
        Me.lblfwiPoblacionCG.TabIndex = 21
        Me.lblfwiPoblacionCG.Tag = "IdRec=4413;"
        Me.lblfwiPoblacionCG.Text = "Población"
        '
        'fwiPoblacionCG
        '
        Me.TryDataBinding(Me.fwiPoblacionCG, New System.Windows.Forms.Binding("Text", Me.fwiIdCentroGestion, "Poblacion"))
        Me.fwiPoblacionCG.Enabled = False
        Me.fwiPoblacionCG.Location = New System.Drawing.Point(254, 107)
        Me.fwiPoblacionCG.Name = "fwiPoblacionCG"
        Me.fwiPoblacionCG.Size = New System.Drawing.Size(199, 21)
        Me.fwiPoblacionCG.TabIndex = 13
        '
        'lblfwiCodPostalCG
        '
        Me.lblfwiCodPostalCG.Location = New System.Drawing.Point(13, 107)
        Me.lblfwiCodPostalCG.Name = "lblfwiCodPostalCG"
        Me.lblfwiCodPostalCG.Size = New System.Drawing.Size(27, 17)
        Me.lblfwiCodPostalCG.TabIndex = 22
        Me.lblfwiCodPostalCG.Tag = "IdRec=4414;"
        Me.lblfwiCodPostalCG.Text = "C.P."
        '
        'fwiCodPostalCG
        '
        Me.TryDataBinding(Me.fwiCodPostalCG, New System.Windows.Forms.Binding("Text", Me.fwiIdCentroGestion, "CodPostal"))
        Me.fwiCodPostalCG.Enabled = False
        Me.fwiCodPostalCG.Location = New System.Drawing.Point(80, 107)
        Me.fwiCodPostalCG.Name = "fwiCodPostalCG"
        Me.fwiCodPostalCG.Size = New System.Drawing.Size(94, 21)
        Me.fwiCodPostalCG.TabIndex = 12
        '
        'lblfwiFaxCG
        '
        Me.lblfwiFaxCG.Location = New System.Drawing.Point(187, 138)
        Me.lblfwiFaxCG.Name = "lblfwiFaxCG"
        Me.lblfwiFaxCG.Size = New System.Drawing.Size(24, 17)
        Me.lblfwiFaxCG.TabIndex = 23
        Me.lblfwiFaxCG.Tag = "IdRec=4415;"
        Me.lblfwiFaxCG.Text = "Fax"
        '
        'fwiFaxCG
        '
        Me.TryDataBinding(Me.fwiFaxCG, New System.Windows.Forms.Binding("Text", Me.fwiIdCentroGestion, "Fax"))
        Me.fwiFaxCG.Enabled = False
        Me.fwiFaxCG.Location = New System.Drawing.Point(254, 138)
        Me.fwiFaxCG.Name = "fwiFaxCG"
        Me.fwiFaxCG.Size = New System.Drawing.Size(94, 21)
        Me.fwiFaxCG.TabIndex = 10
        '
        'lblfwiCorreoCG
        '
        Me.lblfwiCorreoCG.Location = New System.Drawing.Point(13, 168)
        Me.lblfwiCorreoCG.Name = "lblfwiCorreoCG"
        Me.lblfwiCorreoCG.Size = New System.Drawing.Size(39, 17)
        Me.lblfwiCorreoCG.TabIndex = 24
        Me.lblfwiCorreoCG.Tag = "IdRec=4416;"
        Me.lblfwiCorreoCG.Text = "e-Mail"
        '
        'fwiCorreoCG
        '
        Me.TryDataBinding(Me.fwiCorreoCG, New System.Windows.Forms.Binding("Text", Me.fwiIdCentroGestion, "Email"))
        Me.fwiCorreoCG.Enabled = False
        Me.fwiCorreoCG.Location = New System.Drawing.Point(80, 168)
        Me.fwiCorreoCG.Name = "fwiCorreoCG"
        Me.fwiCorreoCG.Size = New System.Drawing.Size(323, 21)
        Me.fwiCorreoCG.TabIndex = 9
        '
        'DatosEconomicos
        '
        Me.DatosEconomicos.Controls.Add(Me.WLFrame5)
        Me.DatosEconomicos.Controls.Add(Me.WLFrame6)
        Me.DatosEconomicos.Key = "DatosEconomicos"
        Me.DatosEconomicos.Location = New System.Drawing.Point(1, 22)
        Me.DatosEconomicos.Name = "DatosEconomicos"
        Me.DatosEconomicos.Size = New System.Drawing.Size(686, 243)
        Me.DatosEconomicos.TabIndex = 1
        Me.DatosEconomicos.Text = "Datos Económicos"
        '
        'WLFrame5
        '
        Me.WLFrame5.Controls.Add(Me.lblfwiCondPago)
        Me.WLFrame5.Controls.Add(Me.lblcfwiCondPago)
        Me.WLFrame5.Controls.Add(Me.fwiCondPago)
        Me.WLFrame5.Controls.Add(Me.lblfwiFormaPago)
        Me.WLFrame5.Controls.Add(Me.lblcfwiFormaPago)
        Me.WLFrame5.Controls.Add(Me.fwiFormaPago)
        Me.WLFrame5.Controls.Add(Me.lblfwiIdMoneda)
        Me.WLFrame5.Controls.Add(Me.lblcfwiIdMoneda)
        Me.WLFrame5.Controls.Add(Me.fwiIdMoneda)
        Me.WLFrame5.Location = New System.Drawing.Point(93, 23)
        Me.WLFrame5.Name = "WLFrame5"
        Me.WLFrame5.Size = New System.Drawing.Size(472, 118)
        Me.WLFrame5.TabIndex = 24
        Me.WLFrame5.TabStop = False
        Me.WLFrame5.Tag = "IdRec=4420;"
        Me.WLFrame5.Text = "Condiciones económicas"
        '
        'lblfwiCondPago
        '
        Me.lblfwiCondPago.Location = New System.Drawing.Point(16, 54)
        Me.lblfwiCondPago.Name = "lblfwiCondPago"
        Me.lblfwiCondPago.Size = New System.Drawing.Size(48, 17)
        Me.lblfwiCondPago.TabIndex = 0
        Me.lblfwiCondPago.Tag = "IdRec=4396;"
        Me.lblfwiCondPago.Text = "C. Pago"
        '
        'lblcfwiCondPago
        '
        Me.TryDataBinding(Me.lblcfwiCondPago, New System.Windows.Forms.Binding("Text", Me.fwiCondPago, "DescCondicionPago"))
        Me.lblcfwiCondPago.Location = New System.Drawing.Point(135, 54)
        Me.lblcfwiCondPago.Name = "lblcfwiCondPago"
        Me.lblcfwiCondPago.Size = New System.Drawing.Size(314, 22)
        Me.lblcfwiCondPago.TabIndex = 1
        '
        'fwiCondPago
        '
        Me.TryDataBinding(Me.fwiCondPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago"))
        Me.fwiCondPago.EntityName = "CondicionPago"
        Me.fwiCondPago.Location = New System.Drawing.Point(77, 54)
        Me.fwiCondPago.Name = "fwiCondPago"
        Me.fwiCondPago.PrimaryDataFields = "IDCondicionPago"
        Me.fwiCondPago.SecondaryDataFields = "IDCondicionPago"
        Me.fwiCondPago.Size = New System.Drawing.Size(56, 21)
        Me.fwiCondPago.TabIndex = 20
        Me.fwiCondPago.ViewName = "tbMaestroCondicionPago"
        '
        'lblfwiFormaPago
        '
        Me.lblfwiFormaPago.Location = New System.Drawing.Point(16, 25)
        Me.lblfwiFormaPago.Name = "lblfwiFormaPago"
        Me.lblfwiFormaPago.Size = New System.Drawing.Size(46, 17)
        Me.lblfwiFormaPago.TabIndex = 21
        Me.lblfwiFormaPago.Tag = "IdRec=4397;"
        Me.lblfwiFormaPago.Text = "F. Pago"
        '
        'lblcfwiFormaPago
        '
        Me.TryDataBinding(Me.lblcfwiFormaPago, New System.Windows.Forms.Binding("Text", Me.fwiFormaPago, "DescFormaPago"))
        Me.lblcfwiFormaPago.Location = New System.Drawing.Point(135, 25)
        Me.lblcfwiFormaPago.Name = "lblcfwiFormaPago"
        Me.lblcfwiFormaPago.Size = New System.Drawing.Size(313, 22)
        Me.lblcfwiFormaPago.TabIndex = 22
        '
        'fwiFormaPago
        '
        Me.TryDataBinding(Me.fwiFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago"))
        Me.fwiFormaPago.EntityName = "FormaPago"
        Me.fwiFormaPago.Location = New System.Drawing.Point(77, 25)
        Me.fwiFormaPago.Name = "fwiFormaPago"
        Me.fwiFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.fwiFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.fwiFormaPago.Size = New System.Drawing.Size(56, 21)
        Me.fwiFormaPago.TabIndex = 19
        Me.fwiFormaPago.ViewName = "tbMaestroFormaPago"
        '
        'lblfwiIdMoneda
        '
        Me.lblfwiIdMoneda.Location = New System.Drawing.Point(16, 83)
        Me.lblfwiIdMoneda.Name = "lblfwiIdMoneda"
        Me.lblfwiIdMoneda.Size = New System.Drawing.Size(48, 17)
        Me.lblfwiIdMoneda.TabIndex = 23
        Me.lblfwiIdMoneda.Tag = "IdRec=4398;"
        Me.lblfwiIdMoneda.Text = "Moneda"
        '
        'lblcfwiIdMoneda
        '
        Me.TryDataBinding(Me.lblcfwiIdMoneda, New System.Windows.Forms.Binding("Text", Me.fwiIdMoneda, "DescMoneda"))
        Me.lblcfwiIdMoneda.Location = New System.Drawing.Point(135, 83)
        Me.lblcfwiIdMoneda.Name = "lblcfwiIdMoneda"
        Me.lblcfwiIdMoneda.Size = New System.Drawing.Size(313, 22)
        Me.lblcfwiIdMoneda.TabIndex = 24
        '
        'fwiIdMoneda
        '
        Me.TryDataBinding(Me.fwiIdMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda"))
        Me.fwiIdMoneda.EntityName = "Moneda"
        Me.fwiIdMoneda.Location = New System.Drawing.Point(77, 83)
        Me.fwiIdMoneda.Name = "fwiIdMoneda"
        Me.fwiIdMoneda.PrimaryDataFields = "IDMoneda"
        Me.fwiIdMoneda.SecondaryDataFields = "IDMoneda"
        Me.fwiIdMoneda.Size = New System.Drawing.Size(56, 21)
        Me.fwiIdMoneda.TabIndex = 21
        Me.fwiIdMoneda.ViewName = "tbMaestroMoneda"
        '
        'WLFrame6
        '
        Me.WLFrame6.Controls.Add(Me.lblfwiCondicionEnvio)
        Me.WLFrame6.Controls.Add(Me.lblcfwiCondicionEnvio)
        Me.WLFrame6.Controls.Add(Me.fwiCondicionEnvio)
        Me.WLFrame6.Controls.Add(Me.lblfwiFormaEnvio)
        Me.WLFrame6.Controls.Add(Me.lblcfwiFormaEnvio)
        Me.WLFrame6.Controls.Add(Me.fwiFormaEnvio)
        Me.WLFrame6.Location = New System.Drawing.Point(92, 147)
        Me.WLFrame6.Name = "WLFrame6"
        Me.WLFrame6.Size = New System.Drawing.Size(472, 91)
        Me.WLFrame6.TabIndex = 25
        Me.WLFrame6.TabStop = False
        Me.WLFrame6.Tag = "IdRec=4419;"
        Me.WLFrame6.Text = "Condiciones de envío"
        '
        'lblfwiCondicionEnvio
        '
        Me.lblfwiCondicionEnvio.Location = New System.Drawing.Point(17, 54)
        Me.lblfwiCondicionEnvio.Name = "lblfwiCondicionEnvio"
        Me.lblfwiCondicionEnvio.Size = New System.Drawing.Size(51, 17)
        Me.lblfwiCondicionEnvio.TabIndex = 0
        Me.lblfwiCondicionEnvio.Tag = "IdRec=4403;"
        Me.lblfwiCondicionEnvio.Text = "C. Envío"
        '
        'lblcfwiCondicionEnvio
        '
        Me.TryDataBinding(Me.lblcfwiCondicionEnvio, New System.Windows.Forms.Binding("Text", Me.fwiCondicionEnvio, "DescCondicionEnvio"))
        Me.lblcfwiCondicionEnvio.Location = New System.Drawing.Point(138, 54)
        Me.lblcfwiCondicionEnvio.Name = "lblcfwiCondicionEnvio"
        Me.lblcfwiCondicionEnvio.Size = New System.Drawing.Size(313, 22)
        Me.lblcfwiCondicionEnvio.TabIndex = 1
        '
        'fwiCondicionEnvio
        '
        Me.TryDataBinding(Me.fwiCondicionEnvio, New System.Windows.Forms.Binding("Text", Me, "IDCondicionEnvio"))
        Me.fwiCondicionEnvio.EntityName = "CondicionEnvio"
        Me.fwiCondicionEnvio.Location = New System.Drawing.Point(80, 54)
        Me.fwiCondicionEnvio.Name = "fwiCondicionEnvio"
        Me.fwiCondicionEnvio.PrimaryDataFields = "IDCondicionEnvio"
        Me.fwiCondicionEnvio.SecondaryDataFields = "IDCondicionEnvio"
        Me.fwiCondicionEnvio.Size = New System.Drawing.Size(56, 21)
        Me.fwiCondicionEnvio.TabIndex = 23
        Me.fwiCondicionEnvio.ViewName = "tbMaestroCondicionEnvio"
        '
        'lblfwiFormaEnvio
        '
        Me.lblfwiFormaEnvio.Location = New System.Drawing.Point(17, 25)
        Me.lblfwiFormaEnvio.Name = "lblfwiFormaEnvio"
        Me.lblfwiFormaEnvio.Size = New System.Drawing.Size(50, 17)
        Me.lblfwiFormaEnvio.TabIndex = 24
        Me.lblfwiFormaEnvio.Tag = "IdRec=4404;"
        Me.lblfwiFormaEnvio.Text = "F. Envío"
        '
        'lblcfwiFormaEnvio
        '
        Me.TryDataBinding(Me.lblcfwiFormaEnvio, New System.Windows.Forms.Binding("Text", Me.fwiFormaEnvio, "DescFormaEnvio"))
        Me.lblcfwiFormaEnvio.Location = New System.Drawing.Point(138, 25)
        Me.lblcfwiFormaEnvio.Name = "lblcfwiFormaEnvio"
        Me.lblcfwiFormaEnvio.Size = New System.Drawing.Size(313, 22)
        Me.lblcfwiFormaEnvio.TabIndex = 25
        '
        'fwiFormaEnvio
        '
        Me.TryDataBinding(Me.fwiFormaEnvio, New System.Windows.Forms.Binding("Text", Me, "IDFormaEnvio"))
        Me.fwiFormaEnvio.EntityName = "FormaEnvio"
        Me.fwiFormaEnvio.Location = New System.Drawing.Point(80, 25)
        Me.fwiFormaEnvio.Name = "fwiFormaEnvio"
        Me.fwiFormaEnvio.PrimaryDataFields = "IDFormaEnvio"
        Me.fwiFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        Me.fwiFormaEnvio.Size = New System.Drawing.Size(56, 21)
        Me.fwiFormaEnvio.TabIndex = 22
        Me.fwiFormaEnvio.ViewName = "tbMaestroFormaEnvio"
        '
        'Anotaciones
        '
        Me.Anotaciones.Controls.Add(Me.FraComentarios)
        Me.Anotaciones.Key = "Anotaciones"
        Me.Anotaciones.Location = New System.Drawing.Point(1, 22)
        Me.Anotaciones.Name = "Anotaciones"
        Me.Anotaciones.Size = New System.Drawing.Size(686, 243)
        Me.Anotaciones.TabIndex = 4
        Me.Anotaciones.Text = "Anotaciones"
        '
        'FraComentarios
        '
        Me.FraComentarios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FraComentarios.Controls.Add(Me.fwiTexto)
        Me.FraComentarios.Location = New System.Drawing.Point(24, 9)
        Me.FraComentarios.Name = "FraComentarios"
        Me.FraComentarios.Size = New System.Drawing.Size(628, 231)
        Me.FraComentarios.TabIndex = 28
        Me.FraComentarios.TabStop = False
        Me.FraComentarios.Tag = "IdRec=4421;"
        Me.FraComentarios.Text = "Comentarios"
        '
        'fwiTexto
        '
        Me.fwiTexto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.fwiTexto, New System.Windows.Forms.Binding("Text", Me, "Texto"))
        Me.fwiTexto.Location = New System.Drawing.Point(25, 29)
        Me.fwiTexto.Multiline = True
        Me.fwiTexto.Name = "fwiTexto"
        Me.fwiTexto.Size = New System.Drawing.Size(575, 181)
        Me.fwiTexto.TabIndex = 27
        Me.fwiTexto.Text = "FwInput1"
        '
        'Seguimiento
        '
        Me.Seguimiento.Controls.Add(Me.lblfwiIdCentroGestion)
        Me.Seguimiento.Controls.Add(Me.lblcfwiIdCentroGestion)
        Me.Seguimiento.Controls.Add(Me.fwiIdCentroGestion)
        Me.Seguimiento.Controls.Add(Me.FraSeguimiento)
        Me.Seguimiento.Key = "Seguimiento"
        Me.Seguimiento.Location = New System.Drawing.Point(1, 22)
        Me.Seguimiento.Name = "Seguimiento"
        Me.Seguimiento.Size = New System.Drawing.Size(686, 243)
        Me.Seguimiento.TabIndex = 2
        Me.Seguimiento.Text = "Seguimiento"
        '
        'lblfwiIdCentroGestion
        '
        Me.lblfwiIdCentroGestion.Location = New System.Drawing.Point(8, 9)
        Me.lblfwiIdCentroGestion.Name = "lblfwiIdCentroGestion"
        Me.lblfwiIdCentroGestion.Size = New System.Drawing.Size(89, 17)
        Me.lblfwiIdCentroGestion.TabIndex = 0
        Me.lblfwiIdCentroGestion.Tag = "IdRec=4409;"
        Me.lblfwiIdCentroGestion.Text = "Centro Gestión"
        '
        'lblcfwiIdCentroGestion
        '
        Me.TryDataBinding(Me.lblcfwiIdCentroGestion, New System.Windows.Forms.Binding("Text", Me.fwiIdCentroGestion, "DescCentroGestion"))
        Me.lblcfwiIdCentroGestion.Location = New System.Drawing.Point(174, 9)
        Me.lblcfwiIdCentroGestion.Name = "lblcfwiIdCentroGestion"
        Me.lblcfwiIdCentroGestion.Size = New System.Drawing.Size(467, 21)
        Me.lblcfwiIdCentroGestion.TabIndex = 1
        '
        'fwiIdCentroGestion
        '
        Me.TryDataBinding(Me.fwiIdCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion"))
        Me.fwiIdCentroGestion.EntityName = "CentroGestion"
        Me.fwiIdCentroGestion.Location = New System.Drawing.Point(107, 9)
        Me.fwiIdCentroGestion.Name = "fwiIdCentroGestion"
        Me.fwiIdCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.fwiIdCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.fwiIdCentroGestion.Size = New System.Drawing.Size(67, 21)
        Me.fwiIdCentroGestion.TabIndex = 32
        Me.fwiIdCentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'FraSeguimiento
        '
        Me.FraSeguimiento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FraSeguimiento.Controls.Add(Me.TreeGenerados)
        Me.FraSeguimiento.Location = New System.Drawing.Point(138, 43)
        Me.FraSeguimiento.Name = "FraSeguimiento"
        Me.FraSeguimiento.Size = New System.Drawing.Size(385, 196)
        Me.FraSeguimiento.TabIndex = 31
        Me.FraSeguimiento.TabStop = False
        Me.FraSeguimiento.Text = "Pedidos y Albaranes Generados"
        '
        'TreeGenerados
        '
        Me.TreeGenerados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TreeGenerados.ImageIndex = -1
        Me.TreeGenerados.Location = New System.Drawing.Point(24, 24)
        Me.TreeGenerados.Name = "TreeGenerados"
        Me.TreeGenerados.SelectedImageIndex = -1
        Me.TreeGenerados.Size = New System.Drawing.Size(336, 160)
        Me.TreeGenerados.TabIndex = 6
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.lblcFwiIdPedido)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdPrograma)
        Me.PicCabecera.Controls.Add(Me.UiGroupBox1)
        Me.PicCabecera.Controls.Add(Me.fwiIdProveedor)
        Me.PicCabecera.Controls.Add(Me.fwiCodPostalProv)
        Me.PicCabecera.Controls.Add(Me.fwiIdPrograma)
        Me.PicCabecera.Controls.Add(Me.FwiIdPedido)
        Me.PicCabecera.Controls.Add(Me.lblFwOperario)
        Me.PicCabecera.Controls.Add(Me.lblcFwOperario)
        Me.PicCabecera.Controls.Add(Me.FwOperario)
        Me.PicCabecera.Controls.Add(Me.Line4)
        Me.PicCabecera.Controls.Add(Me.lblfwiCif)
        Me.PicCabecera.Controls.Add(Me.fwiCif)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdProveedor)
        Me.PicCabecera.Controls.Add(Me.lblcfwiIdProveedor)
        Me.PicCabecera.Controls.Add(Me.lblfwiRazonSocial)
        Me.PicCabecera.Controls.Add(Me.fwiRazonSocial)
        Me.PicCabecera.Controls.Add(Me.lblfwiTel)
        Me.PicCabecera.Controls.Add(Me.fwiTel)
        Me.PicCabecera.Controls.Add(Me.lblfwiFax)
        Me.PicCabecera.Controls.Add(Me.fwiFax)
        Me.PicCabecera.Controls.Add(Me.lblfwiDireccionProv)
        Me.PicCabecera.Controls.Add(Me.fwiDireccionProv)
        Me.PicCabecera.Controls.Add(Me.lblfwiProvinciaProv)
        Me.PicCabecera.Controls.Add(Me.fwiProvinciaProv)
        Me.PicCabecera.Controls.Add(Me.lblfwiCodPostalProv)
        Me.PicCabecera.Controls.Add(Me.lblfwiPoblacionProv)
        Me.PicCabecera.Controls.Add(Me.fwiPoblacionProv)
        Me.PicCabecera.Controls.Add(Me.lblfwiFechaPrograma)
        Me.PicCabecera.Controls.Add(Me.fwiFechaPrograma)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 143)
        Me.PicCabecera.TabIndex = 2
        '
        'lblcFwiIdPedido
        '
        Me.lblcFwiIdPedido.Location = New System.Drawing.Point(496, 117)
        Me.lblcFwiIdPedido.Name = "lblcFwiIdPedido"
        Me.lblcFwiIdPedido.Size = New System.Drawing.Size(87, 17)
        Me.lblcFwiIdPedido.TabIndex = 67
        Me.lblcFwiIdPedido.Text = "Pedido Abierto"
        '
        'lblfwiIdPrograma
        '
        Me.lblfwiIdPrograma.Location = New System.Drawing.Point(9, 8)
        Me.lblfwiIdPrograma.Name = "lblfwiIdPrograma"
        Me.lblfwiIdPrograma.Size = New System.Drawing.Size(59, 17)
        Me.lblfwiIdPrograma.TabIndex = 66
        Me.lblfwiIdPrograma.Text = "Programa"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Location = New System.Drawing.Point(0, 112)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(688, 2)
        Me.UiGroupBox1.TabIndex = 64
        '
        'fwiIdProveedor
        '
        Me.TryDataBinding(Me.fwiIdProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor"))
        Me.fwiIdProveedor.EntityName = "Proveedor"
        Me.fwiIdProveedor.Location = New System.Drawing.Point(189, 5)
        Me.fwiIdProveedor.Name = "fwiIdProveedor"
        Me.fwiIdProveedor.PrimaryDataFields = "IDProveedor"
        Me.fwiIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiIdProveedor.Size = New System.Drawing.Size(107, 21)
        Me.fwiIdProveedor.TabIndex = 2
        Me.fwiIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'fwiCodPostalProv
        '
        Me.TryDataBinding(Me.fwiCodPostalProv, New System.Windows.Forms.Binding("Text", Me, "CodPostal"))
        Me.fwiCodPostalProv.Enabled = False
        Me.fwiCodPostalProv.Location = New System.Drawing.Point(160, 80)
        Me.fwiCodPostalProv.Name = "fwiCodPostalProv"
        Me.fwiCodPostalProv.Size = New System.Drawing.Size(40, 21)
        Me.fwiCodPostalProv.TabIndex = 35
        '
        'fwiIdPrograma
        '
        Me.TryDataBinding(Me.fwiIdPrograma, New System.Windows.Forms.Binding("Text", Me, "IDPrograma"))
        Me.fwiIdPrograma.Location = New System.Drawing.Point(9, 27)
        Me.fwiIdPrograma.Name = "fwiIdPrograma"
        Me.fwiIdPrograma.Size = New System.Drawing.Size(84, 21)
        Me.fwiIdPrograma.TabIndex = 0
        '
        'FwiIdPedido
        '
        Me.TryDataBinding(Me.FwiIdPedido, New System.Windows.Forms.Binding("Value", Me, "IDPedido"))
        Me.FwiIdPedido.DisplayField = "NPedido"
        Me.FwiIdPedido.EntityName = "PedidoCompraCabecera"
        Me.FwiIdPedido.Location = New System.Drawing.Point(591, 117)
        Me.FwiIdPedido.Name = "FwiIdPedido"
        Me.FwiIdPedido.PrimaryDataFields = "IDPedido"
        Me.FwiIdPedido.SecondaryDataFields = "IDPedido"
        Me.FwiIdPedido.Size = New System.Drawing.Size(87, 21)
        Me.FwiIdPedido.TabIndex = 4
        Me.FwiIdPedido.ViewName = "tbPedidoCompraCabecera"
        '
        'lblFwOperario
        '
        Me.lblFwOperario.Location = New System.Drawing.Point(9, 117)
        Me.lblFwOperario.Name = "lblFwOperario"
        Me.lblFwOperario.Size = New System.Drawing.Size(82, 17)
        Me.lblFwOperario.TabIndex = 47
        Me.lblFwOperario.Text = "Solicitado por"
        '
        'lblcFwOperario
        '
        Me.TryDataBinding(Me.lblcFwOperario, New System.Windows.Forms.Binding("Text", Me.FwOperario, "DescOperario"))
        Me.lblcFwOperario.Location = New System.Drawing.Point(168, 117)
        Me.lblcFwOperario.Name = "lblcFwOperario"
        Me.lblcFwOperario.Size = New System.Drawing.Size(232, 21)
        Me.lblcFwOperario.TabIndex = 48
        '
        'FwOperario
        '
        Me.TryDataBinding(Me.FwOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario"))
        Me.FwOperario.EntityName = "Operario"
        Me.FwOperario.Location = New System.Drawing.Point(93, 117)
        Me.FwOperario.Name = "FwOperario"
        Me.FwOperario.PrimaryDataFields = "IDOperario"
        Me.FwOperario.SecondaryDataFields = "IDOperario"
        Me.FwOperario.Size = New System.Drawing.Size(75, 21)
        Me.FwOperario.TabIndex = 3
        Me.FwOperario.ViewName = "tbMaestroOperario"
        '
        'Line4
        '
        Me.Line4.Location = New System.Drawing.Point(112, -5)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(2, 117)
        Me.Line4.TabIndex = 49
        '
        'lblfwiCif
        '
        Me.lblfwiCif.Location = New System.Drawing.Point(123, 31)
        Me.lblfwiCif.Name = "lblfwiCif"
        Me.lblfwiCif.Size = New System.Drawing.Size(40, 17)
        Me.lblfwiCif.TabIndex = 53
        Me.lblfwiCif.Tag = "IdRec=4425;"
        Me.lblfwiCif.Text = "C.I.F. "
        '
        'fwiCif
        '
        Me.TryDataBinding(Me.fwiCif, New System.Windows.Forms.Binding("Text", Me.fwiIdProveedor, "CIFProveedor"))
        Me.fwiCif.Enabled = False
        Me.fwiCif.Location = New System.Drawing.Point(189, 31)
        Me.fwiCif.Name = "fwiCif"
        Me.fwiCif.Size = New System.Drawing.Size(107, 21)
        Me.fwiCif.TabIndex = 41
        '
        'lblfwiIdProveedor
        '
        Me.lblfwiIdProveedor.Location = New System.Drawing.Point(123, 5)
        Me.lblfwiIdProveedor.Name = "lblfwiIdProveedor"
        Me.lblfwiIdProveedor.Size = New System.Drawing.Size(62, 17)
        Me.lblfwiIdProveedor.TabIndex = 54
        Me.lblfwiIdProveedor.Tag = "IdRec=4352;"
        Me.lblfwiIdProveedor.Text = "Proveedor"
        '
        'lblcfwiIdProveedor
        '
        Me.TryDataBinding(Me.lblcfwiIdProveedor, New System.Windows.Forms.Binding("Text", Me.fwiIdProveedor, "DescProveedor"))
        Me.lblcfwiIdProveedor.Location = New System.Drawing.Point(302, 5)
        Me.lblcfwiIdProveedor.Name = "lblcfwiIdProveedor"
        Me.lblcfwiIdProveedor.Size = New System.Drawing.Size(376, 21)
        Me.lblcfwiIdProveedor.TabIndex = 55
        '
        'lblfwiRazonSocial
        '
        Me.lblfwiRazonSocial.Location = New System.Drawing.Point(304, 31)
        Me.lblfwiRazonSocial.Name = "lblfwiRazonSocial"
        Me.lblfwiRazonSocial.Size = New System.Drawing.Size(76, 17)
        Me.lblfwiRazonSocial.TabIndex = 56
        Me.lblfwiRazonSocial.Tag = "IdRec=4426;"
        Me.lblfwiRazonSocial.Text = "Razón Social"
        '
        'fwiRazonSocial
        '
        Me.TryDataBinding(Me.fwiRazonSocial, New System.Windows.Forms.Binding("Text", Me, "RazonSocial"))
        Me.fwiRazonSocial.Enabled = False
        Me.fwiRazonSocial.Location = New System.Drawing.Point(388, 31)
        Me.fwiRazonSocial.Name = "fwiRazonSocial"
        Me.fwiRazonSocial.Size = New System.Drawing.Size(290, 21)
        Me.fwiRazonSocial.TabIndex = 40
        '
        'lblfwiTel
        '
        Me.lblfwiTel.Location = New System.Drawing.Point(533, 56)
        Me.lblfwiTel.Name = "lblfwiTel"
        Me.lblfwiTel.Size = New System.Drawing.Size(53, 17)
        Me.lblfwiTel.TabIndex = 57
        Me.lblfwiTel.Tag = "IdRec=4411;"
        Me.lblfwiTel.Text = "Teléfono"
        '
        'fwiTel
        '
        Me.TryDataBinding(Me.fwiTel, New System.Windows.Forms.Binding("Text", Me, "Telefono"))
        Me.fwiTel.Enabled = False
        Me.fwiTel.Location = New System.Drawing.Point(591, 56)
        Me.fwiTel.Name = "fwiTel"
        Me.fwiTel.Size = New System.Drawing.Size(87, 21)
        Me.fwiTel.TabIndex = 39
        '
        'lblfwiFax
        '
        Me.lblfwiFax.Location = New System.Drawing.Point(533, 81)
        Me.lblfwiFax.Name = "lblfwiFax"
        Me.lblfwiFax.Size = New System.Drawing.Size(24, 17)
        Me.lblfwiFax.TabIndex = 58
        Me.lblfwiFax.Tag = "IdRec=4415;"
        Me.lblfwiFax.Text = "Fax"
        '
        'fwiFax
        '
        Me.TryDataBinding(Me.fwiFax, New System.Windows.Forms.Binding("Text", Me, "Fax"))
        Me.fwiFax.Enabled = False
        Me.fwiFax.Location = New System.Drawing.Point(591, 81)
        Me.fwiFax.Name = "fwiFax"
        Me.fwiFax.Size = New System.Drawing.Size(87, 21)
        Me.fwiFax.TabIndex = 38
        '
        'lblfwiDireccionProv
        '
        Me.lblfwiDireccionProv.Location = New System.Drawing.Point(123, 56)
        Me.lblfwiDireccionProv.Name = "lblfwiDireccionProv"
        Me.lblfwiDireccionProv.Size = New System.Drawing.Size(57, 17)
        Me.lblfwiDireccionProv.TabIndex = 59
        Me.lblfwiDireccionProv.Tag = "IdRec=4410;"
        Me.lblfwiDireccionProv.Text = "Dirección"
        '
        'fwiDireccionProv
        '
        Me.TryDataBinding(Me.fwiDireccionProv, New System.Windows.Forms.Binding("Text", Me, "Direccion"))
        Me.fwiDireccionProv.Enabled = False
        Me.fwiDireccionProv.Location = New System.Drawing.Point(189, 56)
        Me.fwiDireccionProv.Name = "fwiDireccionProv"
        Me.fwiDireccionProv.Size = New System.Drawing.Size(339, 21)
        Me.fwiDireccionProv.TabIndex = 37
        '
        'lblfwiProvinciaProv
        '
        Me.lblfwiProvinciaProv.Location = New System.Drawing.Point(407, 81)
        Me.lblfwiProvinciaProv.Name = "lblfwiProvinciaProv"
        Me.lblfwiProvinciaProv.Size = New System.Drawing.Size(56, 17)
        Me.lblfwiProvinciaProv.TabIndex = 60
        Me.lblfwiProvinciaProv.Tag = "IdRec=4412;"
        Me.lblfwiProvinciaProv.Text = "Provincia"
        '
        'fwiProvinciaProv
        '
        Me.TryDataBinding(Me.fwiProvinciaProv, New System.Windows.Forms.Binding("Text", Me, "Provincia"))
        Me.fwiProvinciaProv.Enabled = False
        Me.fwiProvinciaProv.Location = New System.Drawing.Point(464, 81)
        Me.fwiProvinciaProv.Name = "fwiProvinciaProv"
        Me.fwiProvinciaProv.Size = New System.Drawing.Size(64, 21)
        Me.fwiProvinciaProv.TabIndex = 36
        '
        'lblfwiCodPostalProv
        '
        Me.lblfwiCodPostalProv.Location = New System.Drawing.Point(123, 81)
        Me.lblfwiCodPostalProv.Name = "lblfwiCodPostalProv"
        Me.lblfwiCodPostalProv.Size = New System.Drawing.Size(27, 17)
        Me.lblfwiCodPostalProv.TabIndex = 61
        Me.lblfwiCodPostalProv.Tag = "IdRec=4414;"
        Me.lblfwiCodPostalProv.Text = "C.P."
        '
        'lblfwiPoblacionProv
        '
        Me.lblfwiPoblacionProv.Location = New System.Drawing.Point(208, 81)
        Me.lblfwiPoblacionProv.Name = "lblfwiPoblacionProv"
        Me.lblfwiPoblacionProv.Size = New System.Drawing.Size(58, 17)
        Me.lblfwiPoblacionProv.TabIndex = 62
        Me.lblfwiPoblacionProv.Tag = "IdRec=4413;"
        Me.lblfwiPoblacionProv.Text = "Población"
        '
        'fwiPoblacionProv
        '
        Me.TryDataBinding(Me.fwiPoblacionProv, New System.Windows.Forms.Binding("Text", Me, "Poblacion"))
        Me.fwiPoblacionProv.Enabled = False
        Me.fwiPoblacionProv.Location = New System.Drawing.Point(272, 81)
        Me.fwiPoblacionProv.Name = "fwiPoblacionProv"
        Me.fwiPoblacionProv.Size = New System.Drawing.Size(128, 21)
        Me.fwiPoblacionProv.TabIndex = 34
        '
        'lblfwiFechaPrograma
        '
        Me.lblfwiFechaPrograma.Location = New System.Drawing.Point(9, 56)
        Me.lblfwiFechaPrograma.Name = "lblfwiFechaPrograma"
        Me.lblfwiFechaPrograma.Size = New System.Drawing.Size(96, 17)
        Me.lblfwiFechaPrograma.TabIndex = 63
        Me.lblfwiFechaPrograma.Text = "Fecha Programa"
        '
        'fwiFechaPrograma
        '
        Me.TryDataBinding(Me.fwiFechaPrograma, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPrograma"))
        Me.fwiFechaPrograma.Location = New System.Drawing.Point(9, 78)
        Me.fwiFechaPrograma.Name = "fwiFechaPrograma"
        Me.fwiFechaPrograma.Size = New System.Drawing.Size(84, 21)
        Me.fwiFechaPrograma.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'MntoProgramaCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "ProgramaCompraCabecera"
        Me.Name = "MntoProgramaCompra"
        Me.NavigationFields = "IDPrograma"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.fwiIdPrograma})
        Me.ViewName = "frmMntoProgramaCompra"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabProgramas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProgramas.ResumeLayout(False)
        Me.Lineas.ResumeLayout(False)
        CType(Me.jngLineaPrograma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CentroRecepcion.ResumeLayout(False)
        Me.WLFrame2.ResumeLayout(False)
        Me.DatosEconomicos.ResumeLayout(False)
        Me.WLFrame5.ResumeLayout(False)
        Me.WLFrame6.ResumeLayout(False)
        Me.Anotaciones.ResumeLayout(False)
        Me.FraComentarios.ResumeLayout(False)
        Me.Seguimiento.ResumeLayout(False)
        Me.FraSeguimiento.ResumeLayout(False)
        Me.PicCabecera.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
