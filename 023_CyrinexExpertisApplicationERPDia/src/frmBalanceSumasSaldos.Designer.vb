Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmBalanceSumasSaldos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
#Region " Código generado por el Diseñador de Windows Forms "

    Public WithEvents fwiGrupo6 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGrupo5 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGrupo4 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGrupo3 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGrupo2 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGrupo1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents FraDigitos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiAuxiliares As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor6 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor5 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor4 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor3 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor2 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiMayor1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents FraCuentas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblfwiCuentaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiCuentaDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiCuentaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiCuentaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiCuentaHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiCuentaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents fwiOrdenarDescripcion As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents fwiOrdenarCodigo As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents FraAsientosNoOficiales As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraAgruparEmpresa As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiAgruparPorEmpresa As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiOmitirNoOficial As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents FraPeriodo As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiMesHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblcfwiMesHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiMesDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblcfwiMesDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblfwiMesHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiMesDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiMes As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents FraObra As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblFwiIDObraHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFwiIDObraDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIDObraHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents FwiIDObraDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents fwiGrupo8 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fraEjercicioNIIF As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents ChkEjercicioNIIF As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents FraPorCCoste As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents chkPorCentroCoste As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents pnlMesPeriodo As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlOpcionesPeriodosFechas As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents rbtFechas As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtMesPeriodo As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents pnlFecha As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents FraCCoste As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cboCCosteH As Cyrinex.Expertis.Engine.UI.ComboBox
#End Region

End Class
End Namespace
