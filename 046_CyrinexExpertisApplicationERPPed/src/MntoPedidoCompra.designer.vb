Partial Public Class MntoPedidoCompra
    Inherits Engine.UI.SimpleMnto

#Region "Definiciones de controles"
    Public WithEvents fwiIdProveedor As Engine.UI.AdvSearch
    Public WithEvents lblfwiIdProveedor As Engine.UI.Label
    Public WithEvents lblcfwiIdProveedor As Engine.UI.UnderLineLabel
    Public WithEvents fwiRazonSocial As Engine.UI.TextBox
    Public WithEvents lblfwiRazonSocial As Engine.UI.Label
    Public WithEvents fwiTel As Engine.UI.TextBox
    Public WithEvents lblfwiTel As Engine.UI.Label
    Public WithEvents fwiFax As Engine.UI.TextBox
    Public WithEvents lblfwiFax As Engine.UI.Label
    Public WithEvents fwiDireccionProv As Engine.UI.TextBox
    Public WithEvents lblfwiDireccionProv As Engine.UI.Label
    Public WithEvents fwiProvinciaProv As Engine.UI.TextBox
    Public WithEvents fwiCodPostalProv As Engine.UI.TextBox
    Public WithEvents fwiPoblacionProv As Engine.UI.TextBox
    Public WithEvents lblfwiIdPedido As Engine.UI.Label
    Public WithEvents fwiFechaPedido As Engine.UI.CalendarBox
    Public WithEvents lblfwiFechaPedido As Engine.UI.Label
    Public WithEvents FwOperario As Engine.UI.AdvSearch
    Public WithEvents lblFwOperario As Engine.UI.Label
    Public WithEvents lblcFwOperario As Engine.UI.UnderLineLabel
    Public WithEvents fwiFechaEntrega As Engine.UI.CalendarBox
    Public WithEvents lblfwiFechaEntrega As Engine.UI.Label
    Public WithEvents fwiTipoCompra As Engine.UI.AdvSearch
    Public WithEvents lblfwiTipoCompra As Engine.UI.Label
    Public WithEvents lblcfwiTipoCompra As Engine.UI.UnderLineLabel
    Public WithEvents fwiNPedido As Engine.UI.CounterTextBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents advIDDireccion As Engine.UI.AdvSearch
    Public WithEvents PicCabecera As Engine.UI.Panel
    Public WithEvents lblIDDireccion As Engine.UI.Label
    Public WithEvents pnlLineas As Engine.UI.Panel
    Public WithEvents TabPedidos As Engine.UI.Tab
    Public WithEvents TabPagePicLineas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicCentroRecepcion As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblfwiDirCentroGestion As Engine.UI.Label
    Public WithEvents fwiDirCentroGestion As Engine.UI.TextBox
    Public WithEvents lblfwiIdAlmacen As Engine.UI.Label
    Public WithEvents lblcfwiIdAlmacen As Engine.UI.UnderLineLabel
    Public WithEvents fwiIdAlmacen As Engine.UI.AdvSearch
    Public WithEvents lblfwiTelefonoCG As Engine.UI.Label
    Public WithEvents fwiTelefonoCG As Engine.UI.TextBox
    Public WithEvents lblfwiProvinciaCG As Engine.UI.Label
    Public WithEvents fwiProvinciaCG As Engine.UI.TextBox
    Public WithEvents lblfwiPoblacionCG As Engine.UI.Label
    Public WithEvents fwiPoblacionCG As Engine.UI.TextBox
    Public WithEvents lblfwiCodPostalCG As Engine.UI.Label
    Public WithEvents fwiCodPostalCG As Engine.UI.TextBox
    Public WithEvents lblfwiFaxCG As Engine.UI.Label
    Public WithEvents fwiFaxCG As Engine.UI.TextBox
    Public WithEvents lblfwiCorreoCG As Engine.UI.Label
    Public WithEvents fwiCorreoCG As Engine.UI.TextBox
    Public WithEvents TabPagePicDatosEconomicos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicAnotaciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents WLFrame10 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiTextoPedido As Engine.UI.TextBox
    Public WithEvents TabPagePicSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents WLFrame3 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents TreGenerados As System.Windows.Forms.TreeView
    Public WithEvents lblfwiIdCentroGestion As Engine.UI.Label
    Public WithEvents lblcfwiIdCentroGestion As Engine.UI.UnderLineLabel
    Public WithEvents fwiIdCentroGestion As Engine.UI.AdvSearch
    Public WithEvents pnlTotal As Engine.UI.Panel
    Public WithEvents lblDescMonedaA As Engine.UI.Label
#End Region

End Class
