Partial Public Class CIArqueoCajaTPV
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

  Public WithEvents LblComprasEfectivo As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents NtbTotalEfectivo As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents LblCierre As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblTotalEfectivo As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents NtbSaldoEfectivoCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents LblSaldoEfectivoCaja As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents FrmResumen As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents NtbVtasEfectivo As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents LblOtrasVtas As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents NtbOtrasVentas As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents LblVtasTarjeta As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents NtbVtasTarjeta As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents LblTotalVtas As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents NtbTotalVentas As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents LblVtasEfectivo As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents FrmSaldosCaja As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents LblSaldoInicial As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents NtbSaldoInicialCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents NtbSaldoFinalCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents LblSaldoFinal As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents CmbCierres As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents LblCierreRes As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents SplMovCaja As System.Windows.Forms.SplitContainer
  Public WithEvents FrmSep1 As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents NtbRecuento As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents LblFinalRecuento As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents AdvCentroGestionCierre As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents LblCentroGestionCierre As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents CmbCierreMovCaja As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents LblCierreMovCaja As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents CmbTPVMovCaja As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents LblTPVMovCaja As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblFacturado As Cyrinex.Expertis.Engine.UI.Label

End Class
