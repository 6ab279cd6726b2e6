Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class MntoConciliacionBancaria
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Friend WithEvents FraMovimientos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridMovimientos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlTopLeft As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvIDBanco As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblBanco As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboCuentaBancaria As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ulblDescBanco As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblCuentaBancaria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pnlExtractoTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents chkMarcarTodos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents pnlExtractoBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraProcesados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TabProcesados As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageDiario As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCobros As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePagos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridDiarioContable As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridCobros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridPagos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cboProcesados As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblProcesados As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmdRefresh As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImagesStatus As System.Windows.Forms.ImageList
    Friend WithEvents FraApuntesConciliados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraApuntesDudosos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridApuntesDudosos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabClasifApuntes As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageApuntesConcil As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageApuntesDudosos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageRemesas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridCobrosRemesas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlRemesa As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraDatosRemesa As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtBancoPropio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblBancoPropio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRemesa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblRemesa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaCargo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaNegociacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTipoNegociacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTipoNegociacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaCargo As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaNegociacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaHastaOp As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesdeOp As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblGuion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraFiltros As Cyrinex.Expertis.Engine.UI.Frame
End Class
End Namespace
