Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Lornezo.Engine.UI

Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Partial Public Class frmDesgloseCostes
  Inherits Cyrinex.Lornezo.Engine.UI.SimpleMnto

  Friend WithEvents ntRTMat As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents Label33 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents ntRTMaq As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents Label32 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents ntRTMod As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents Label31 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents ntRTVar As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents ntRTFijo As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents Label29 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents ntRTVariable As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents Label30 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents Label8 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents Label34 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents ntCosteUnit As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents ulbDescArticulo As Cyrinex.Lornezo.Engine.UI.UnderLineLabel
  Friend WithEvents ulbIDDeposito As Cyrinex.Lornezo.Engine.UI.UnderLineLabel
  Friend WithEvents Label9 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents ntRTUva As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents GridUvas As Cyrinex.Lornezo.Engine.UI.Grid
  Friend WithEvents txtUdMedida As Cyrinex.Lornezo.Engine.UI.TextBox
  Friend WithEvents GridEstanciaNave As Cyrinex.Lornezo.Engine.UI.Grid
  Friend WithEvents Label11 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents nTrtEstanciaNave As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents pnlCtlOrigenVino As Cyrinex.Lornezo.Engine.UI.Panel
  Friend WithEvents BdgOrigenVino1 As BdgOrigenVino
  Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
  Friend WithEvents tbpCompras As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents tbpElaboracion As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents tbpCentros As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents tbpTasasCentros As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents tbpUvas As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents tbpEstanciaNave As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents tbpCosteInicial As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents GridCosteInicial As Cyrinex.Lornezo.Engine.UI.Grid
  Friend WithEvents nTrtCosteInicial As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents Label10 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents frameVino As Cyrinex.Lornezo.Engine.UI.Frame
  Friend WithEvents ulbIDAlmacen As Cyrinex.Lornezo.Engine.UI.UnderLineLabel
  Friend WithEvents Label12 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents Label13 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents FrameDetalleCoste As Cyrinex.Lornezo.Engine.UI.Frame
  Friend WithEvents frameTasas As Cyrinex.Lornezo.Engine.UI.Frame
  Friend WithEvents cbFecha As Cyrinex.Lornezo.Engine.UI.CalendarBox
  Friend WithEvents ntRTFijoMasVariable As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents Label14 As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents ntRTDirectoMasIndirecto As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents cbFechaCalculo As Cyrinex.Lornezo.Engine.UI.CalendarBox
  Friend WithEvents lblFechaCalculo As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents ntbQFechaCalculo As Cyrinex.Lornezo.Engine.UI.NumericTextBox
  Friend WithEvents lblQFechaCalculo As Cyrinex.Lornezo.Engine.UI.Label
  Friend WithEvents Label15 As Cyrinex.Lornezo.Engine.UI.Label
End Class
End Namespace
