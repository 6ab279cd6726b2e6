Partial Public Class MntoBancosPropios
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " CODIGO GENERADO POR EL DISEÑADOR DE COMPONENTES "

    Friend WithEvents fwiPersonaContacto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiFax As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFax As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiDescBancoPropio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TabBancosPropios As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagePicGeneral As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraIntereses As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraDatosCuenta As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblfwiPrefijoIBAN As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPrefijoIBAN As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiSucursal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiSucursal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiIdBanco As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIdBanco As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiIdBanco As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiDC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDC As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiNCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNCuenta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlMiPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblfwiGastoMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiGastoMinimo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiGastoFijo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiGastoFijo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiInteresMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiInteresMinimo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents chkCaja As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblSwift As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSwift As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TabDispBancos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents LblSaldoCtble As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblLimiteCredito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCargosPendientes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDisponibleHoy As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAbonosPend As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbAbonosPend As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbDisponibleHoy As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCargosPend As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbLimiteCred As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbSaldoCtble As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TabPagePicRendimiento As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grxIntereses As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagePicBancaElec As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlBancaElectronica As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraFactoring As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraConfirming As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FwIConfirming As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblFwCodCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwCodCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwIModeloConfirming As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIModeloConfirming As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraCuadernosEstandar As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblfwiSufijoRemesas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiSufijoRemesas As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FraPagosCertificados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FwModeloTransferencia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwModeloTransferencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chbFactoring As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblTipoFactoring As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advTipoFactoring As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDContadorFactoring As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDContadorFactoring As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDClienteFactoring As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDClienteFactoring As Cyrinex.Expertis.Engine.UI.TextBox
#End Region

End Class
