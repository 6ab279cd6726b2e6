Option Strict Off
Option Explicit On

Partial Public Class ControlVentas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaAlbaran As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblTicketImpreso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents UICmdCTxt As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents CmdTicket As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CTxtInformes As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents CmdTicket1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdTicketRegalo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdTicketRegalo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents ULblTicket As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents CmdTicketVale As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdTicketVale1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ImageListModos As System.Windows.Forms.ImageList
    Friend WithEvents ttpConexion As System.Windows.Forms.ToolTip
    Friend WithEvents FrmOpcionesTPV As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnDatosCliente As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnConfiguracion As Cyrinex.Expertis.Engine.UI.Button
    Protected Friend WithEvents BtnGestionAlmacen As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnFormasPago As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlTPV As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmArticulosVenta As Cyrinex.Expertis.Engine.UI.Frame
    Protected Friend WithEvents GrdTPV As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrmArticulos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlFamilias As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FlowPnlFamilias As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PnlTituloFamilias As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblTituloFamilias As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlDesplaFamilia As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnDesplaFamiliaUp As System.Windows.Forms.Button
    Friend WithEvents BtnDesplaFamiliaDown As System.Windows.Forms.Button
    Friend WithEvents PnlArticulos As System.Windows.Forms.Panel
    Friend WithEvents FlowPnlArticulos As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PnlTituloArticulos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblTituloArticulos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlDesplaArticulos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnVolverFamilias As System.Windows.Forms.Button
    Friend WithEvents BtnDesplaArticulosUp As System.Windows.Forms.Button
    Friend WithEvents BtnDesplaArticulosDown As System.Windows.Forms.Button
    Friend WithEvents PnlImportes As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents frCalculos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents NtbImpTotalA As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtCobrado As Cyrinex.Expertis.Engine.UI.TextBox

End Class
