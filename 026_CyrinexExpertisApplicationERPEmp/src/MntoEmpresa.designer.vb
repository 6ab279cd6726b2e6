Partial Public Class MntoEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


    Public WithEvents lblTelefono2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTelefono2 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFax As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtFax As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblEmail As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblWeb As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtWeb As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TabPageVendedores As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridVendedores As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPagePersonaContacto As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridPersonaContacto As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageActividades As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageCategorias As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridCategorias As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageIncidencias As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridIncidencias As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageOfertas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridOfertas As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageDocumentos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridDocumentos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageObras As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridObras As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents ulDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents txtIDProveedor As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIDCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents FraDireccion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcFwiIDCNAE As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents txtIDEmpresa As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Public WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtDescEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCNAE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPais As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCifCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCP As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblActividad As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblUltimaActualizacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaAlta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents AdvIDCNAE As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ulDescZona As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents cbxIDZona As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents txtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
End Class
