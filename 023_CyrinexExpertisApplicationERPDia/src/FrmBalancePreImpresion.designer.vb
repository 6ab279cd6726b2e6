Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class FrmBalancePreImpresion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public WithEvents chkPreview As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkGrabaEnFichero As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkLeerDeFichero As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents FraPeriodo As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents picFechas As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblcbxFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblcbxFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents picMeses As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lbladvPeriodoHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcadvPeriodoHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lbladvPeriodoDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcadvPeriodoDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDInforme As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cboCentroGestionDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents FraPorMesesAcumulado As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Public WithEvents advPeriodoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advPeriodoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents FraVistaInforme As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents chkComparaAñoAnterior As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkAñadirColAcumulados As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkAñadirColumnaPorcentaje As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkComparaPresupuesto As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkMostrarVariaciones As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents FraMostrarDetalle As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraNivelAnalit2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraNivelAnalit1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboNivel2AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel2AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel2AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel2AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel1AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel1AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel1AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel1AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents FraNivelAnalit3 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboNivel3AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel3AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel3AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel3AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents FraNivelAnalit4 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboNivel4AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel4AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel4AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel4AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents FraNivelAnalit5 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboNivel5AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel5AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel5AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel5AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboCCosteH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcboCCosteD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboCCosteH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboCCosteD As Cyrinex.Expertis.Engine.UI.ComboBox

#End Region

End Class
End Namespace
