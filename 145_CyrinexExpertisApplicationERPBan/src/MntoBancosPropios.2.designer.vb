Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.ComponentModel

Partial Public Class MntoBancosPropios

    Inherits SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "
    'Nota: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents TabLeasing As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ChkInteresPostPagable As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkCarencia As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CmbBaseCalculo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblBaseCalculo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPolizas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrameIntereses As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntbInteresExcedido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbInteresNoDisponibilidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbInteresPoliza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblInteresPoliza As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblInteresNoDisponibilidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblInteresExcedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrameComisionGasto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntbComCancelacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbEstudioMinimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbComEstudio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbAperturaMinimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbComApertura As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblComApertura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAperturaMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblComEstudio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstudioMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblComCancelacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrameDatosForm As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntbMesesCargo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents clbFechaFinalizacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaApertura As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaApertura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinalizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMesesCargo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrameObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FramePolizas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents NtbLimitePoliza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PnlIntereses As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridIntereses As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TxtNCuentaExtranjera As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents PnlCContables As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwiCTalon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiCTalon As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiCTalon As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCEfectos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiCEfectos As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiCEfectos As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiCContable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiCContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlBancaElectConfimFact As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraConceptosConcil As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridConceptosConcilBancaria As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblCuentaAnticipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcDescCCAnticipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDContableAnticipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraDatosBancarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblCodigoIBAN As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodigoIBAN As Cyrinex.Expertis.Engine.UI.TextBox

#End Region

End Class
