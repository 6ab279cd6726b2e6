' Declares part of the MntoFacturaVenta form, a SimpleMnto subclass, as public WithEvents fields
' for its labels, search box, numeric and text boxes, combo boxes, calendar box, check boxes and
' group boxes. Visual Basic merges every Partial declaration of the class, so these fields are
' visible to all its members. Any handler declared with a Handles clause on one of them binds
' through that field. The imports supply the engine UI control types and an alias so
' dlgEliminaAlbaranNav can be named without its full namespace.
#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.GD
Imports Janus.Windows.GridEX

Imports Cyrinex.Expertis.Application.ERP.Rentabilidad
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports dlgEliminaAlbaranNav = Cyrinex.Expertis.Application.ERP.FacturaVenta.dlgEliminaAlbaranNav.dlgEliminaAlbaranNav

#End Region

Partial Public Class MntoFacturaVenta
    Inherits SimpleMnto

#Region " Declaraciones "

    ''' <summary>
    ''' Each field is WithEvents, so Visual Basic wraps it in a property. Assigning a different
    ''' control detaches Handles-bound event handlers from the old control and attaches them to the
    ''' new one. Assigning Nothing leaves those handlers attached to no control.
    ''' </summary>
    Public WithEvents lblfwiBancoPropio As Engine.UI.Label
    Public WithEvents fwiFormaPago As Engine.UI.AdvSearch
    Public WithEvents lblfwiFormaPago As Engine.UI.Label
    Public WithEvents lblcfwiFormaPago As Engine.UI.UnderLineLabel
    Public WithEvents fwiDescClteBanco As Engine.UI.UnderLineLabel
    ''' <summary>
    ''' Many numeric boxes come in pairs of fields ending in A and B with otherwise matching names.
    ''' Each field is a separate control, so setting a value in one leaves its partner unchanged
    ''' unless code sets both.
    ''' </summary>
    Public WithEvents fwiCambioB As Engine.UI.NumericTextBox
    Public WithEvents fwiCambioA As Engine.UI.NumericTextBox
    Public WithEvents lblImpRetencion As Engine.UI.Label
    Public WithEvents txtImpRetencionGar As Engine.UI.NumericTextBox
    Public WithEvents lblFechaRetencion As Engine.UI.Label
    Public WithEvents cbxFechaRetencion As Engine.UI.CalendarBox
    Public WithEvents lblRetencion As Engine.UI.Label
    Public WithEvents txtRetencion As Engine.UI.NumericTextBox
    Public WithEvents lblTipoRetencion As Engine.UI.Label
    Public WithEvents cbxTipoRetencion As Engine.UI.ComboBox
    Public WithEvents fwiImpLineasEspecialesB As Engine.UI.NumericTextBox
    Public WithEvents fwiImpLineasNormalesB As Engine.UI.NumericTextBox
    Public WithEvents fwiImpLineasEspecialesA As Engine.UI.NumericTextBox
    Public WithEvents fwiImpLineasNormalesA As Engine.UI.NumericTextBox
    Public WithEvents fwiImpLineasB As Engine.UI.NumericTextBox
    Public WithEvents fwiImpLineasA As Engine.UI.NumericTextBox
    Public WithEvents fwiImpIVAA As Engine.UI.NumericTextBox
    Public WithEvents fwiImpIVAB As Engine.UI.NumericTextBox
    Public WithEvents fwiImpTotalA As Engine.UI.NumericTextBox
    Public WithEvents fwiImpTotalB As Engine.UI.NumericTextBox
    Public WithEvents fwiImpRetencionB As Engine.UI.NumericTextBox
    Public WithEvents fwiImpReB As Engine.UI.NumericTextBox
    Public WithEvents fwiBaseImpA As Engine.UI.NumericTextBox
    Public WithEvents fwiBaseImpB As Engine.UI.NumericTextBox
    Public WithEvents fwiRetencionA As Engine.UI.NumericTextBox
    Public WithEvents fwiImpReA As Engine.UI.NumericTextBox
    Public WithEvents fwiImpRecFinanA As Engine.UI.NumericTextBox
    Public WithEvents fwiImpRecFinanB As Engine.UI.NumericTextBox
    Public WithEvents fwiMonedaA As Engine.UI.TextBox
    Public WithEvents fwiMonedaB As Engine.UI.TextBox
    ''' <summary>
    ''' These group boxes use the Janus edit controls namespace, which the Janus.Windows.GridEX
    ''' import does not cover, so their type is written in full.
    ''' </summary>
    Public WithEvents Line2 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents Line12 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents Line10 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents fwiImpLineasNormales As Engine.UI.NumericTextBox
    Public WithEvents fwiImpLineasEspeciales As Engine.UI.NumericTextBox
    Public WithEvents fwiImpTotalConRetencion As Engine.UI.NumericTextBox
    Public WithEvents lblfwiDtoFactura As Engine.UI.Label
    Public WithEvents fwiImpRecFinan As Engine.UI.NumericTextBox
    Public WithEvents fwiRecFinan As Engine.UI.NumericTextBox
    Public WithEvents lblfwiRecFinan As Engine.UI.Label
    Public WithEvents fwiIVA As Engine.UI.NumericTextBox
    Public WithEvents fwiImpREMon As Engine.UI.NumericTextBox
    Public WithEvents fwiImpTotal As Engine.UI.NumericTextBox
    Public WithEvents fwiImpLinMon As Engine.UI.NumericTextBox
    Public WithEvents fwiBaseImpMon As Engine.UI.NumericTextBox
    Public WithEvents fwiDtoProntoPago As Engine.UI.NumericTextBox
    Public WithEvents lblfwiDtoProntoPago As Engine.UI.Label
    Public WithEvents fwiImpRetencion As Engine.UI.NumericTextBox
    Public WithEvents fwiPorcIRPF As Engine.UI.NumericTextBox
    Public WithEvents fwiDescMoneda As Engine.UI.TextBox
    Public WithEvents fwiImpPuntoVerde As Engine.UI.NumericTextBox
    Public WithEvents fwiTextoFactura As Engine.UI.TextBox
    Public WithEvents fwiCGestion As Engine.UI.ComboBox
    Public WithEvents FwiTipoFactura As Engine.UI.ComboBox
    Public WithEvents lblTipoFactura As Engine.UI.Label
    Public WithEvents LblCentroCoste As Engine.UI.Label
    Public WithEvents CmbCentroCoste As Engine.UI.ComboBox
    ''' <summary>
    ''' fwiClienteIni is declared as a plain TextBox, while fwiFormaPago is an AdvSearch. Of the
    ''' two, only fwiFormaPago exposes the engine's advanced search members. Labels prefixed lblc
    ''' are UnderLineLabel rather than Label.
    ''' </summary>
    Public WithEvents fwiClienteIni As Engine.UI.TextBox
    Public WithEvents lblcfwiClienteIni As Engine.UI.UnderLineLabel
    Public WithEvents chbEnviadaEntidadAseguradora1 As Engine.UI.CheckBox
    Public WithEvents lblDescAseguradora As Engine.UI.Label
    Public WithEvents txtDescAseguradora As Engine.UI.TextBox
    ''' <summary>
    ''' Because these fields are Public, code outside the class can read or replace any control.
    ''' Replacing one through its WithEvents property still moves its Handles-bound handlers to the
    ''' new control.
    ''' </summary>
    Public WithEvents chkFechaDeclManual As Engine.UI.CheckBox
#End Region

End Class
