Option Strict Off
Option Explicit On

Partial Public Class CIArqueoCaja
	Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase
	Friend WithEvents LblDiferenciaCaja As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents NtbComprasEfectivo As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblComprasEfectivo As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents NtbTotalEfectivo As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblCierre As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents LblTotalEfectivo As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents NtbSaldoEfectivoCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblSaldoEfectivoCaja As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents FrmResumen As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents NtbTotalCobrado As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblDiferencia As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents NtbVtasEfectivo As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblOtrasVtas As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents NtbOtrasVentas As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblVtasTarjeta As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents NtbVtasTarjeta As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblTotalVtas As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents NtbTotalVentas As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblVtasEfectivo As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents LblTotalCobrado As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents FrmSaldosCaja As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents LblSaldoInicial As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents NtbSaldoInicialCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents NtbSaldoFinalCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblSaldoFinal As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents LblFacturado As Cyrinex.Expertis.Engine.UI.Label
End Class
