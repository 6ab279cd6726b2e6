' Holds the controls shown by the form class BdgEntradaVino: grids, labels, text, numeric, date,
' counter, search and combo boxes, a check box, a button, a tab and two tab pages. Being Partial,
' these declarations merge with the rest of the class into one type derived from SimpleMnto, and
' they hold no logic of their own.
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General

Partial Public Class BdgEntradaVino
    Inherits SimpleMnto

    ''' <summary>
    ''' These fields are declared WithEvents, so any method with a Handles clause on one of them
    ''' receives that control's events. Assigning a different control to such a field detaches those
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Public WithEvents GridAnadas As Engine.UI.Grid
    Public WithEvents nbxCantidad As Engine.UI.NumericTextBox
    Public WithEvents lblCantidad As Engine.UI.Label
    Public WithEvents txtTexto As Engine.UI.TextBox
    Public WithEvents clbFecha As Engine.UI.CalendarBox
    Public WithEvents lblFecha As Engine.UI.Label
    ''' <summary>
    ''' ctbNEntrada is a CounterTextBox, while the other text inputs are plain TextBox,
    ''' NumericTextBox or CalendarBox controls.
    ''' </summary>
    Public WithEvents ctbNEntrada As Engine.UI.CounterTextBox
    Public WithEvents lblNEntrada As Engine.UI.Label
    Public WithEvents advIDProveedor As Engine.UI.AdvSearch
    Public WithEvents lblIDProveedor As Engine.UI.Label
    Public WithEvents ulblDescProveedor As Engine.UI.UnderLineLabel
    ''' <summary>
    ''' tspEntrada is an Engine.UI Tab, but the two tab pages declared below it are Janus UITabPage
    ''' controls, so code that reaches those pages works with the Janus types.
    ''' </summary>
    Public WithEvents tspEntrada As Engine.UI.Tab
    Public WithEvents GridFincas As Engine.UI.Grid
    Public WithEvents TabPagepicDepositos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridDepositos As Engine.UI.Grid
    Public WithEvents GridVariedades As Engine.UI.Grid
    Public WithEvents TabPagepicAnalisis As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridAnalisis As Engine.UI.Grid
    Public WithEvents advIDArticulo As Engine.UI.AdvSearch
    Public WithEvents lblIDArticulo As Engine.UI.Label
    Public WithEvents lblIDContratoLinea As Engine.UI.Label
    Public WithEvents lblTipoPrecio As Engine.UI.Label
    Public WithEvents cmbTipoPrecio As Engine.UI.ComboBox
    Public WithEvents ulbTipoPrecio As Engine.UI.UnderLineLabel
    Public WithEvents lblGrado As Engine.UI.Label
    ''' <summary>
    ''' This numeric box uses the ntb prefix, while the other NumericTextBox fields use nbx, so a
    ''' search by one prefix will miss the other.
    ''' </summary>
    Public WithEvents ntbGrado As Engine.UI.NumericTextBox
    Public WithEvents lblPrecio As Engine.UI.Label
    Public WithEvents nbxPrecio As Engine.UI.NumericTextBox
    Public WithEvents lblImporte As Engine.UI.Label
    Public WithEvents nbxImporte As Engine.UI.NumericTextBox
    Public WithEvents lblPrecioPorte As Engine.UI.Label
    Public WithEvents nbxPrecioPorte As Engine.UI.NumericTextBox
    Public WithEvents lblImportePorte As Engine.UI.Label
    Public WithEvents nbxImportePorte As Engine.UI.NumericTextBox
    Public WithEvents lblFacturado As Engine.UI.Label
    Public WithEvents chkFacturado As Engine.UI.CheckBox
    Public WithEvents btnSelContrato As Engine.UI.Button
    Public WithEvents txtNContrato As Engine.UI.TextBox
    Public WithEvents LblMatricula As Engine.UI.Label
    Public WithEvents txtMatricula As Engine.UI.TextBox
    Public WithEvents lblDiasBarrica As Engine.UI.Label
    ''' <summary>
    ''' This NumericTextBox field's name has no type prefix, unlike its neighbours, so a search for
    ''' nbx or ntb will not find it.
    ''' </summary>
    Public WithEvents DiasBarrica As Engine.UI.NumericTextBox
    Public WithEvents lblUnidadInterna As Engine.UI.Label
    Public WithEvents txtIDUDInterna As Engine.UI.TextBox
End Class
