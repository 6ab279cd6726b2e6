Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmBalanceSumasSaldos
  Inherits Cyrinex.Expertis.Engine.UI.FormBase
  Public WithEvents cboCCosteD As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents lblcboCCosteH As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblcboCCosteD As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents FraNivelAnalit5 As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents lblcboNivel5AnalitH As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel5AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents lblcboNivel5AnalitD As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel5AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents FraNivelAnalit4 As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents lblcboNivel4AnalitH As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel4AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents lblcboNivel4AnalitD As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel4AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents FraNivelAnalit3 As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents lblcboNivel3AnalitH As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel3AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents lblcboNivel3AnalitD As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel3AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents FraNivelAnalit2 As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents lblcboNivel2AnalitH As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel2AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents lblcboNivel2AnalitD As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel2AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents FraNivelAnalit1 As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents lblcboNivel1AnalitH As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel1AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents lblcboNivel1AnalitD As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboNivel1AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents FraCGestion As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents lblcboCentroGestionHasta As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboCentroGestionHasta As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents lblcboCentroGestion As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboCentroGestionDesde As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents fwiGrupo9 As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
End Namespace
