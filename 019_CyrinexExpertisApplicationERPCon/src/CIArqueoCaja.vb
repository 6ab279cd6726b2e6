' Option Compare Text makes the =, <>, Like and InStr string comparisons in this file ignore case.
' The class is a partial Windows Forms screen built on CIMntoBase. It declares its tab pages,
' grids, filter panels, calendar, combo and search boxes, and split containers as WithEvents
' fields, and keeps five private fields of state for the class's members to share. The constructor
' runs the base constructor first and then InitializeComponent. Dispose releases the components
' container before handing off to the base class.
Option Compare Text

Partial Public Class CIArqueoCaja
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets methods with Handles clauses attach to their events, and
    ''' assigning a new object to the field moves those handlers to it automatically.
    ''' </summary>
    Friend WithEvents FrmFiltrosArqueo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents tbCtlArqueo As Cyrinex.Expertis.Engine.UI.Tab

    Friend WithEvents UITbResumenEco As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UITbVentasFact As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UITbVentasAlb As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UItbMovCaja As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UITbAlbApar As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UITbArtTPV As Janus.Windows.UI.Tab.UITabPage


    Friend WithEvents GrdAlbAparcados As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GrdArticulosTPV As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GrdMovCaja As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GrdVentasFact As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents CmdVerFiltros As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdVerFiltros1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GrdVentasAlb As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlFiltrosVentasFactVentas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ClbFechaFacturaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaFacturaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CmbTPVVentasFact As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvTipoVentasFact As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloVentasFact As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamiliaVentasFact As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCentroGestVentasFact As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LbLFamiliaFact As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoFact As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticuloFact As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaTicketHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaTicketDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTPVVentasFact As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LbLCentroGestionFact As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlFiltrosMovCaja As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ClbFechaApunteHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaApunteDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvCentroGestMovCaja As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOperarioMovCaja As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaApunteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaApunteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentrosGestMovCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlFiltrosAparArtFactAlbRes As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ClbFechaAlbHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaAlbDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CmbTPV As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFechaAlbHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaAlbDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTPV As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' A SplitContainer holds two panels separated by a movable splitter, so the user can resize
    ''' the areas on either side of it.
    ''' </summary>
    Friend WithEvents SplTicketsAlb As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmTicketsAparcados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmTicketsNoCobrados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdAlbNoFacturados As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GrdCierresCaja As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlFiltrosCierres As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblTPVCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaCierre As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTPVCierre As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbFacturado As Cyrinex.Expertis.Engine.UI.ComboBox


    ''' <summary>
    ''' These four split containers are only declared here; how they nest and which frames sit in
    ''' their panels is decided where the controls are built.
    ''' </summary>
    Friend WithEvents SplitPrincipal As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitLeft As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmIngAlbRes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdAlbaranesRes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrmGastos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdDiarioCajaRes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplitRight As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmIngFactRes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdFacturasRes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplitResumen As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmVtasEfectivo As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' NumericTextBox fields are declared alongside plain labels, so any arithmetic between these
    ''' values must be done by the class's own members.
    ''' </summary>
    Friend WithEvents NtbCajaFinal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblCajaFinal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmSep1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents NtbDiferenciaCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox

    ''' <summary>
    ''' Until it is assigned, this Double is 0, so any calculation that uses it before then works
    ''' from a zero starting value.
    ''' </summary>
    Private MDblSaldoInicial As Double
    ''' <summary>
    ''' This field starts as Nothing, while MStrIDFP starts as String.Empty. VB's = operator treats
    ''' Nothing and an empty string as equal, but methods called on a Nothing reference would throw.
    ''' </summary>
    Private MStrCentroGest As String
    Private MStrIDFP As String = String.Empty
    ''' <summary>
    ''' This Boolean defaults to False until some member sets it.
    ''' </summary>
    Private MBlnConsultaLanzada As Boolean
    ''' <summary>
    ''' Until assigned, this holds Guid.Empty.
    ''' </summary>
    Private MIDMaquina As Guid

#Region " Códido generado por el Diseñador de Windows Forms "
    ''' <summary>
    ''' MyBase.New must run first so CIMntoBase is initialised before the controls are created.
    ''' Until InitializeComponent runs, every control field above is Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    'Reemplazar a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call. On the finalizer path it is False,
        ' and managed objects such as the container must not be touched.
        If disposing Then
            ' components stays Nothing when no component was ever added to it, so this check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs in both branches, so CIMntoBase always gets to release its own
        ' resources and child controls.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
