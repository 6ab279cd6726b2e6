' Declares the control fields of a maintenance form class that inherits SimpleMnto: a grid, many
' labels, three frames, a set of search boxes with their labels, a combo box, a check box and text
' boxes. These declarations hold no logic and no initializers, so each field is Nothing until a
' control is assigned to it, and reading a field before that gets Nothing. The Imports let
' UnderLineLabel and AdvSearch be written unqualified, while the other control fields spell out
' the full Cyrinex.Expertis.Engine.UI namespace and resolve without the imports.
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.CommonServices
Imports Cyrinex.Expertis.Application.ERP.CustomActions
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class MntoOT
    Inherits SimpleMnto

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles clauses. Assigning a different
    ''' control to one of these fields moves those handlers onto the new control, and setting a
    ''' field to Nothing detaches them, so replace a control by reassigning its field rather than
    ''' adding a second one.
    ''' </summary>
    Friend WithEvents GridGastosCtrl As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblFechaControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPrioridad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNROT As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Many labels from here on share a stem with another label that adds a Control suffix, such as
    ''' lblTotalMOD and lblTotalMODControl, or lblTotalMatCon and lblTotalMatConControl. The suffix
    ''' is only part of the name, so each one is a separate Label object and nothing in these
    ''' declarations ties a pair together.
    ''' </summary>
    Friend WithEvents lblTotalOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalParada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalImpParada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalMODImp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalMOD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalMat As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalParadaCon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalContrata As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalGastosCON As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalOpeCon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpParadaCon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalMODCon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalMatCon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalContrataControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalMODConControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalOpeConControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalMatConControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalParadaConControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalGastosConControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpParadaConControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalMODImpControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalImpParadaControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalOperarioControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalParadaControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalMODControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalGastosControl As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' The order of these declarations sets no parent. Whether a control sits inside this frame is
    ''' decided when it is added to the frame's controls, not by where its field is declared.
    ''' </summary>
    Friend WithEvents FraCondFacturacion As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' These fields are typed as the specific control classes rather than a common base, so code
    ''' that reads or sets their members depends on those exact types; changing a field's type needs
    ''' the matching members on the new one.
    ''' </summary>
    Friend WithEvents UlblCliente As UnderLineLabel
    ''' <summary>
    ''' The fields form groups that share a stem: an UnderLineLabel, an AdvSearch and a plain Label,
    ''' as with UlblCliente, advIDCliente and lblIDCliente. Moneda, FormaPago, CondicionPago,
    ''' DiaPago, Obra and Trabajo follow the same grouping.
    ''' </summary>
    Friend WithEvents advIDCliente As AdvSearch
    Friend WithEvents lblIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UlblMoneda As UnderLineLabel
    ''' <summary>
    ''' VB identifiers are case-insensitive, so AdvMoneda can also be written as advMoneda. Its
    ''' capital A differs from its neighbours, but no code can depend on that difference.
    ''' </summary>
    Friend WithEvents AdvMoneda As AdvSearch
    Friend WithEvents UlblFormaPago As UnderLineLabel
    Friend WithEvents UlblDiaPago As UnderLineLabel
    Friend WithEvents UlblCondPago As UnderLineLabel
    Friend WithEvents advIDDiaPago As AdvSearch
    Friend WithEvents advIDCondicionPago As AdvSearch
    Friend WithEvents advIDFormaPago As AdvSearch
    Friend WithEvents lblMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFormaPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDCondicionPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDDiaPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraEstadoFactura As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cboEstadoFactura As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents chkFacturable As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraInfoAdicional As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' Each of these five TextBox fields has a Label field with the same stem, for example
    ''' txtProvincia with lblProvincia and txtPersonaContacto with lblPersonaContacto.
    ''' </summary>
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTelefonoContacto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtPersonaContacto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPersonaContacto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTelefonoContacto As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' This name embeds the search field's whole name rather than following the UlblObra form. A
    ''' search for UlblTrabajo will not find it.
    ''' </summary>
    Friend WithEvents ulbladvIDTrabajo As UnderLineLabel
    Friend WithEvents advIDTrabajo As AdvSearch
    Friend WithEvents UlblObra As UnderLineLabel
    Friend WithEvents advIDObra As AdvSearch
    Friend WithEvents lblIDObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDTrabajo As Cyrinex.Expertis.Engine.UI.Label
#End Region

End Class
