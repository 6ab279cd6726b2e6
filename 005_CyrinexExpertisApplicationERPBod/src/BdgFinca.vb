' Declares the state of the form class BdgFinca, which inherits the engine's SimpleMnto
' maintenance form. The Double totals, the WithEvents control fields, a Hashtable and one
' TagObraFinca reference are all declared without initializers: the Doubles start at 0 and every
' reference starts at Nothing until something assigns it. Because the class is Partial, these
' fields share one instance with every other declaration of BdgFinca. Option Compare Text makes
' the =, <>, <, > and Like operators on strings in this file compare by textual sort order,
' ignoring case, so "ABC" = "abc" is True here.
Option Compare Text
Option Strict Off

Imports Cyrinex.Expertis.Application.ERP.Bodega.BL
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.Global

Imports Cyrinex.Expertis.Engine.Util
Imports Cyrinex.Expertis.Business.CuadernoCampo
Imports Microsoft.Office.Interop

Partial Public Class BdgFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    ''' <summary>
    ''' A class-level Dim makes these Private to BdgFinca. They hold their value for the whole life
    ''' of the form instance, so code that sums into them must reset them to 0 before computing a
    ''' new total. Otherwise the new figure would include the previous one, for example 150 plus a
    ''' new 200 gives 350.
    ''' </summary>
    Dim mdblTotalPrev As Double
    Dim mdblTotalPrevVenta As Double
    Dim mdblTotalReal As Double
    Dim mdblTotalFact As Double

    ''' <summary>
    ''' The C-suffixed fields pair one for one with the four fields above; mdblTotalFactC is
    ''' declared further down. They form a second, independent group of totals, so updating one
    ''' group leaves the other unchanged.
    ''' </summary>
    Dim mdblTotalPrevC As Double
    Dim mdblTotalPrevVentaC As Double
    Dim mdblTotalRealC As Double
    ''' <summary>
    ''' Friend WithEvents lets these controls raise events into handlers declared with Handles.
    ''' Assigning a new instance to one of these fields moves those handlers from the old control to
    ''' the new one. Assigning Nothing leaves no handler attached.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ulbZonaFinca As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbExplotacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents tbpClones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdClones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents MnuVerObras As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuVerFinca As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuVerFinca2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents tbpHistorico As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents gridFincaHistorico As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents frameCaracteristicas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameClasificacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameSigpac As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameGeneral As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkFincaTrabajo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkFincaSigpac As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents tbpFincasSigpacTrabajo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdFincaSigpac As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grdFincaTrabajo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents MnuVerObras1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents grdFincaInversion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents NtbLongitud As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblLongitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbLatitud As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblLatitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRecintoSigpac As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblRecintoSigpac As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblZonaSigpac As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtZonaSigpac As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblAgregadoSigpac As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAgregadoSigpac As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvIDProvinciaSigpac As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbIDProvinciaSigpac As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDProvinciaSigpac As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRefUrbana As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblRefUrbana As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDUsoSigpac As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIDUsoSigpac As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDAireLibre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboIDAireLibre As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDGestionPlagas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboIDGestionPlagas As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents frameTexto As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' These are standard WinForms SplitContainers, unlike the Janus and engine controls around
    ''' them. Each one has two panels, and the split between them is set through SplitterDistance.
    ''' </summary>
    Friend WithEvents SplitContainerObservaciones As System.Windows.Forms.SplitContainer
    Friend WithEvents frameVendimia As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblcFWIMUNICIPIO As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblFWIMUNICIPIO As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FWIMUNICIPIO As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents SplitContainerFincasSigPacTrabajo As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerArbol As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerVendimia As System.Windows.Forms.SplitContainer
    Friend WithEvents frameMunicipios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameProveedoresFacturacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameInversion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameFincasSigpac As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameFincasTrabajo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameArbol As Cyrinex.Expertis.Engine.UI.Frame

    ''' <summary>
    ''' Completes the C-suffixed set as the counterpart of mdblTotalFact. Its placement apart from
    ''' the other three does not change its scope or initial value of 0.
    ''' </summary>
    Dim mdblTotalFactC As Double

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

#End Region
    ''' <summary>
    ''' Grid is written unqualified here, unlike the fully qualified grids above, so it resolves
    ''' through the file's Imports list. If another imported namespace also exposed a type named
    ''' Grid, these declarations would become ambiguous and stop compiling.
    ''' </summary>
    Friend WithEvents jngFinCat As Grid
    Friend WithEvents jngFinMun As Grid
    Friend WithEvents tbpFinca As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tbpFoto As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tbpObras As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblIDObra1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDObra1 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescObra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDObraCampaña As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDObraCampaña As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescObra1 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstadoFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEstadoFactura As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalObraFacturado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalObraPresup As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalObraReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalObraPresupVta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents frameObraInversion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameObraCampana As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaInicioC As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaFinC As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cmbEstadoFacturaC As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbEstadoC As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtTotalObraPresupC As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalObraPresupVtaC As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalObraFacturadoC As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalObraRealC As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label17 As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Like the other UITabPage fields, this page is a separate object from the controls placed on
    ''' it. Hiding or removing the page does not set its child control fields to Nothing.
    ''' </summary>
    Friend WithEvents tbpVendimia As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jngFinProv As Grid
    Friend WithEvents pnCab As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwiDescFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiDescFinca As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' CounterTextBox is also resolved through the Imports rather than a full name. It is the only
    ''' field of that type in the class, so FwiIDFinca behaves differently from the plain TextBox
    ''' FwiDescFinca next to it.
    ''' </summary>
    Friend WithEvents FwiIDFinca As CounterTextBox
    Friend WithEvents grdFoto As Grid
    Friend WithEvents lblIDTipoObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipoObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDTipoObra1 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescTipoObra1 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescTipoObra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents tbpObservaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlTopFinca As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' This is a non-generic Hashtable, so keys and values are typed Object, and Option Strict Off
    ''' converts lookups implicitly at run time. Reading a missing key returns Nothing rather than
    ''' throwing. Adding a key that already exists with Add throws ArgumentException, while
    ''' assigning through the indexer overwrites the old value. Until the field is assigned it is
    ''' Nothing, and any member call on it raises NullReferenceException.
    ''' </summary>
    Dim htElementos As Hashtable
    ''' <summary>
    ''' A single TagObraFinca reference, so the form keeps at most one selection at a time.
    ''' Assigning a new value replaces the previous one. Reading it before any assignment yields
    ''' Nothing, so callers must handle that case.
    ''' </summary>
    Dim tagObraFincaSeleccionada As TagObraFinca
End Class
