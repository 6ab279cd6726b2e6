' Declares the control fields of one part of the partial class MntoFacturaVenta, which derives
' from SimpleMnto: calendar and text boxes, checkboxes, a grid, a panel, frames, labels, Janus
' group boxes and Janus tab pages. No field gets a value here, so each stays Nothing until other
' code of the class assigns a control to it, and any handler bound to it fires no events before
' then. Imports apply to this file only, so other parts of the partial class need their own
' Imports to use these namespaces unqualified.
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.DAConstants.FacturaVenta

Partial Public Class MntoFacturaVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    ''' <summary>
    ''' Every field here is declared WithEvents, so any method whose Handles clause names one is
    ''' wired to whichever control the field holds at the moment. Assigning another control to
    ''' the field moves those handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Public WithEvents FwiFechaParaDeclaracion As Cyrinex.Expertis.Engine.UI.CalendarBox
    ''' <summary>
    ''' The ñ is a valid identifier character in Visual Basic, so any code that names this field or
    ''' lblAñoDeclaracion must use that same character.
    ''' </summary>
    Public WithEvents fwiAñoDeclaracion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiNDeclaracion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents chkEnviar347 As Cyrinex.Expertis.Engine.UI.CheckBox
    ''' <summary>
    ''' jngConceptos is the only Grid field in this file, so any grid handler in the class can only
    ''' bind to this one.
    ''' </summary>
    Public WithEvents jngConceptos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents fwiIdDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' These four fields use the names Line19, Line18, Line15 and Line3 but are typed as Janus
    ''' UIGroupBox, so code that reaches them gets the group box members and events.
    ''' </summary>
    Public WithEvents Line19 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents Line18 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents Line15 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents Line3 As Janus.Windows.EditControls.UIGroupBox
    ''' <summary>
    ''' PicCabecera is typed as the engine's Panel, so only panel members and events are available
    ''' through it.
    ''' </summary>
    Public WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents chbEnviadaEntidadAseguradora As Cyrinex.Expertis.Engine.UI.CheckBox
    ''' <summary>
    ''' The ten tab page fields from here to TabPageBasesIVA are Janus UITabPage rather than engine
    ''' UI types, so their handlers must match the Janus event signatures.
    ''' </summary>
    Public WithEvents TabPageDeclaraciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageLineas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageDatosEconomicos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageConceptos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicAnotaciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageTotales As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageImporteMonedas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageVencimientos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageBasesIVA As Janus.Windows.UI.Tab.UITabPage
    ''' <summary>
    ''' All label fields in this file use the engine's Label type except lblBancoPropio, which is an
    ''' UnderLineLabel.
    ''' </summary>
    Public WithEvents lblImpPuntoVerde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPorc3 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPorc4 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPorc As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPorc2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaParaDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNumDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblAñoDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' lblBancoPropio has a different type from every other label here, so moving code between it
    ''' and the plain labels may need member changes.
    ''' </summary>
    Public WithEvents lblBancoPropio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblImpLineasEspecialesB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpLineasNormalesB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpLineasEspecialesA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpLineasNormalesA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpLineasB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpLineasA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpIVAA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpIVAB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpTotalA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpTotalB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpRetencionB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpReB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblBaseImpA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblBaseImpB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRetencionA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpReA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpRecFinanA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpRecFinanB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbIDContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalIva As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCIF As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFecVencimiento As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFecFactura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFax As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNFactura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPais As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' A Handles clause may only name a WithEvents field of this class or its base. Dropping
    ''' WithEvents from this checkbox or the next one would stop any such handler from
    ''' compiling.
    ''' </summary>
    Public WithEvents chkVencimientoManual As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkIVAManual As Cyrinex.Expertis.Engine.UI.CheckBox
    ''' <summary>
    ''' The Frame fields are these six plus FraCalculoFactura at the end. Each Frame field holds
    ''' only a reference; declaring it here adds no control to a container, so placement and nesting
    ''' come from whatever code assigns and adds it.
    ''' </summary>
    Public WithEvents FraMonedasInternas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraMoneda As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fraCondicionesEconomicas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraImporteMonedas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraPuntoVerde As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraRetenciones As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' These two labels follow the frames in this list, but field order has no effect on layout,
    ''' tab order or which handlers are wired.
    ''' </summary>
    Public WithEvents lblImpRetencion2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPorcIRPF As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' These fields are Public, so renaming one or changing its type breaks any code outside
    ''' this class that refers to it by name.
    ''' </summary>
    Public WithEvents FraCalculoFactura As Cyrinex.Expertis.Engine.UI.Frame
End Class
