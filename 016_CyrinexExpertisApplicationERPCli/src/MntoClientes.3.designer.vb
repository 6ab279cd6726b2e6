Partial Public Class MntoClientes
    Inherits Engine.UI.SimpleMnto

    Public WithEvents frmAgrupaciones As Engine.UI.Frame

    Public WithEvents lblfwiAgrupFactura As Engine.UI.Label
    Public WithEvents fwiAgrupFactura As Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiAgrupAlbaran As Engine.UI.Label
    Public WithEvents fwiAgrupAlbaran As Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiAgrupPedido As Engine.UI.Label
    Public WithEvents fwiAgrupPedido As Expertis.Engine.UI.ComboBox

    Friend WithEvents PnlAgrup As Expertis.Engine.UI.Panel
    Public WithEvents cboAgrupOTObra As Expertis.Engine.UI.ComboBox
    Public WithEvents fwiAgrupFacturaObra As Expertis.Engine.UI.ComboBox
    Public WithEvents FwIAgrupAlbaranObra As Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiAgrupFacturaObra As Expertis.Engine.UI.Label
    Public WithEvents lblFwIAgrupAlbaranObra As Expertis.Engine.UI.Label
    Public WithEvents LblAgrupOTObra As Expertis.Engine.UI.Label
    Friend WithEvents FrmFactElec As Expertis.Engine.UI.Frame
    Friend WithEvents LblPermisoFactElec As Expertis.Engine.UI.Label
    Friend WithEvents CmbPermisoFactElec As Expertis.Engine.UI.ComboBox
    Public WithEvents TextBox1 As Expertis.Engine.UI.TextBox
    Public WithEvents Label5 As Expertis.Engine.UI.Label


    Friend WithEvents pblDatosEccosAsegCContables As Expertis.Engine.UI.Panel
    Friend WithEvents FrmCContables As Expertis.Engine.UI.Frame
    Public WithEvents lblCCECliente As Expertis.Engine.UI.Label
    Public WithEvents ulCCECliente As Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvCCECliente As Expertis.Engine.UI.AdvSearch
    Public WithEvents lblCCEGestionCobros As Expertis.Engine.UI.Label
    Public WithEvents ulCCEGestionCobros As Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvCCEGestionCobros As Expertis.Engine.UI.AdvSearch
    Public WithEvents lblCCCliente As Expertis.Engine.UI.Label
    Public WithEvents ulCCCliente As Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvCCCliente As Expertis.Engine.UI.AdvSearch

    Friend WithEvents FrmAseguradora As Expertis.Engine.UI.Frame
    Public WithEvents lblAseg As Expertis.Engine.UI.Label
    Public WithEvents ntxLimiteCapitalAsegurado As Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblNPolizaAseg As Expertis.Engine.UI.Label
    Public WithEvents txtNPolizaAseg As Expertis.Engine.UI.TextBox
    Public WithEvents cbxIDAseguradora As Expertis.Engine.UI.ComboBox
    Public WithEvents chkRiesgo As Expertis.Engine.UI.CheckBox
    Public WithEvents ntxRiesgoConcedido As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FrmCalidad As Expertis.Engine.UI.Frame
    Friend WithEvents FrmAlbaran As Expertis.Engine.UI.Frame
    Public WithEvents cboAgrupOT As Expertis.Engine.UI.ComboBox
    Public WithEvents LblAgrupOT As Expertis.Engine.UI.Label
    Friend WithEvents advCentroGestion As Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCentroGestion As Expertis.Engine.UI.Label
    Friend WithEvents ulblDescCentroGestion As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblBaseDatos As Expertis.Engine.UI.Label
    Friend WithEvents ulblBaseDatos As Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblTelefono2 As Expertis.Engine.UI.Label
    Public WithEvents txtTelefono2 As Expertis.Engine.UI.TextBox
    Public WithEvents lblMovil As Expertis.Engine.UI.Label
    Public WithEvents txtMovil As Expertis.Engine.UI.TextBox
    Friend WithEvents ChkTipoIVAReducido As Expertis.Engine.UI.CheckBox
    Friend WithEvents NtbDescuento1 As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblDescuento1 As Expertis.Engine.UI.Label
End Class
