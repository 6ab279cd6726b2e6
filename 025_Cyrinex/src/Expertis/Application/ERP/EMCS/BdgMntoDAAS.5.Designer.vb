Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Global

Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents txtDescModoTransporteInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
#Region "Recepciones"
    Friend WithEvents FraRecepcion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraInfoComplRecepcion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlInfoRecepcion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtInfoComplementariaRecep As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents cmbResultadoRecepcion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblResultadoRecepcion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbFechaRecepcion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaRecepcion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cmbResultadoRecepcionCab As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblResultadoRecepcionCab As Cyrinex.Expertis.Engine.UI.Label
#End Region
#Region "AEAT Recepciones"
#Region "AEAT Recepciones Controls"
    Public WithEvents FraRecepcionesAEAT As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtAEATRecepcionPerdExcCSV As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATRecepcionPerdExc As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATRecepcionPerdExcFechaValida As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATRecepcionPerdExcUltFich As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATRecepcionMsgIDPerdidasExcesos As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATRecepcionCancelCSV As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATRecepcionCancelacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblAEATRecepcion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATRecepcionCancelFechaValida As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATRecepcionCSV As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATRecepcionCSV As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATRecepcionCancelUltFich As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATRecepcionMsgIDCancelacion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATRecepcionUltFich As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATRecepcionUltFich As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATRecepcionMsgId As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATRecepcionMsgIDRecepcion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATRecepcionFechaValida As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATRecepcionFechaValida As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATRecepcionARC As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATRecepcionARC As Cyrinex.Expertis.Engine.UI.TextBox
#End Region
#End Region
    Public WithEvents SplitContainerEMCSControl As System.Windows.Forms.SplitContainer
    Friend WithEvents FraBandejaSalida As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraBandejaEntrada As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridBandejaEntrada As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents txtRefLocalRc As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtCEENDAARc As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCancelado As System.Windows.Forms.Label

#Region "Cancelacion"
    Public WithEvents FraCancelacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraInforComplementariaCancel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtInfoComplementariaCancel As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlCancelacion As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents cmbResultadoCancelacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblResultadoCancelacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbFechaCancelacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaCancelacion As Cyrinex.Expertis.Engine.UI.Label
#End Region

    Public WithEvents lblRecepcion As System.Windows.Forms.Label

#Region "Modo de Pruebas"
    Public WithEvents pnlModoPruebas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblModoPruebas As Cyrinex.Expertis.Engine.UI.Label
#End Region

#Region "tlb"

    Public WithEvents txtAEATEnvInterCancelCSV As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATEnvInterCambioDestMsgID As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterCambioDestUltFich As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterCambioDestFechaValida As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterEnvArcSecuencia As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATEnvInterCambioDestMsgIDRc As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterCambioDestUltFichRc As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterCambioDestFechaValidaRc As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterEnvArcSecuenciaRc As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlCEE As Cyrinex.Expertis.Engine.UI.Panel

    Public WithEvents Frame6 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GridLineaOperacionIntra As Cyrinex.Expertis.Engine.UI.Grid

#End Region
    Public WithEvents splLineas As System.Windows.Forms.Splitter
#Region " Frames "
    Public WithEvents Frame5 As Cyrinex.Expertis.Engine.UI.Frame
#End Region

End Class
End Namespace
