Imports cyrinex.Expertis.Engine.UI
Imports cyrinex.Expertis.Engine
Imports cyrinex.Expertis.Business.General
Imports cyrinex.Expertis.Business.Negocio.EntidadFinanciera
Imports Cyrinex.Expertis.Business.Financiero
Imports cyrinex.expertis.engine.datamanager
Imports cyrinex.Expertis.Engine.DDBB
Imports cyrinex.Expertis.Business.BusinessEnum
Imports cyrinex.Expertis.Business.Negocio.Cliente
Imports cyrinex.Expertis.Business.Negocio.FacturaVenta
Imports cyrinex.Expertis.Business.Negocio.ProyectosVentas
Imports cyrinex.Expertis.Business.Negocio
Imports cyrinex.Expertis.Business.BE
Imports cyrinex.Expertis.Business.Bodega
Imports cyrinex.Expertis.Business.Financiero.Rentabilidades
Imports cyrinex.Expertis.Application.ERP.CommonClasses

Partial Class MntoFacturaVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Public WithEvents lblImpLineasNormales As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblImpLineasEspeciales As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblImpTotalConRetencion As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblImpRecFinan As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblIVA As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblImpREMon As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblImpTotal As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblImpLinMon As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblBaseImpMon As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents FraMonedaFactura As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents FraClienteInicial As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents lblClienteIni As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents FraEDI As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents chkGeneradoFichero As Cyrinex.Expertis.Engine.UI.CheckBox

    Public WithEvents chkEDI As Cyrinex.Expertis.Engine.UI.CheckBox

    Public WithEvents fraEntidadAseguradora As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents fraDeclaracionesIva As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents lblTotalImpVtos As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents ImageList1 As System.Windows.Forms.ImageList


    Public WithEvents AdvFtaRectificada As Cyrinex.Expertis.Engine.UI.AdvSearch

    Public WithEvents cbxClaveOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblClaveOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFacturaRectificada As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents CmbTipoOperIntra As Cyrinex.Expertis.Engine.UI.ComboBox

    Public WithEvents LblTipoOperIntra As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblImpRetencionAux As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents fwiImpRetencionAux As Cyrinex.Expertis.Engine.UI.NumericTextBox

    Public WithEvents fwiDtoFactura As Cyrinex.Expertis.Engine.UI.NumericTextBox

    Public WithEvents Line11 As Janus.Windows.EditControls.UIGroupBox

    Public WithEvents LbLFactPDFGenerado As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents LbLFactXMLGenerado As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents TxtDirecCorreo As Cyrinex.Expertis.Engine.UI.TextBox

    Public WithEvents LblDirecCorreo As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents ChkEnviar349 As Cyrinex.Expertis.Engine.UI.CheckBox

    Public WithEvents ChkSectorServicios As Cyrinex.Expertis.Engine.UI.CheckBox

    Public WithEvents jngBaseImponible As Cyrinex.Expertis.Engine.UI.Grid

    Public WithEvents pnlInsercionManualBaseImponible As Cyrinex.Expertis.Engine.UI.Panel

    Public WithEvents jngVencimientos As Cyrinex.Expertis.Engine.UI.Grid

    Public WithEvents pnlVencimientoManual As Cyrinex.Expertis.Engine.UI.Panel

    Public WithEvents FraFactura As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents fraCliente As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents fraImportesFactura As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents pnlClienteImportes As Cyrinex.Expertis.Engine.UI.Panel

    Public WithEvents txtTotalVtos As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents pnlEntregaCuenta As System.Windows.Forms.PictureBox

    Public WithEvents FraContabilidad As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents lblcfwiIDEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    Public WithEvents fwiIDEjercicio As Cyrinex.Expertis.Engine.UI.TextBox

    Public WithEvents fwiEstado As Cyrinex.Expertis.Engine.UI.TextBox

    Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents pnlTopDatosFinancieros As Cyrinex.Expertis.Engine.UI.Panel

    Public WithEvents pnlRetencionGarantia As Cyrinex.Expertis.Engine.UI.Panel

    Public WithEvents fraDocumentos As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents txtNumeroCopias As Cyrinex.Expertis.Engine.UI.NumericTextBox

    Public WithEvents lblNumCopiasFactura As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents ulAbreviaturaMoneda As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents fraCentros As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel

    Public WithEvents fraDireccionEnvioFactura As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents ulDirClienteFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    Public WithEvents ulFaxEnvioFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    Public WithEvents ulTelefonoEnvioFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    Public WithEvents ulProvinciaFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    Public WithEvents ulPoblacionFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    Public WithEvents ulCPClienteFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel

#End Region

End Class
