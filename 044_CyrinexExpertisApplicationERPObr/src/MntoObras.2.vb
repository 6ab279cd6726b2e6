' Sets up the designer part of a SimpleMnto-based maintenance form. Its constructor creates the
' controls and then chains three grids into a parent-child hierarchy. Its Dispose releases the
' designer's component container. GridCertificacion is the parent of GridCertificacionTrabajo,
' matched on IdCertificacion. GridCertificacionTrabajo is in turn the parent of
' GridCertificacionMedicion, matched on IdLineaCertificacionTrabajo. The remaining fields hold the
' header, client, payment, date, tab and totals controls, all Public and WithEvents.
Imports Janus.Windows.Common

Imports Cyrinex.Expertis.Model
Imports Cyrinex.HSQL

Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.Excepciones
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business

#Region "Mantenimiento"
Partial Public Class MntoObras
	Inherits SimpleMnto

#Region "Windows Form Designer generated code "

       ''' <summary>
       ''' The order of steps matters. The inherited flag is set first and the controls are created
       ''' next. The grid links come last, because in the designer pattern the grid fields hold
       ''' Nothing until InitializeComponent creates them.
       ''' </summary>
       Public Sub New()
           MyBase.New()

           ' mblnRefresh is inherited from SimpleMnto. Because it is set before
           ' InitializeComponent, it already holds True while the controls are being built.
           Me.mblnRefresh = True

           'Llamada requerida por el Diseñador de Windows Forms.
           InitializeComponent()

           ' inicializamos las agrupaciones para esta pantalla
           Me.GridCertificacionTrabajo.LinkFields = New String() {"IdCertificacion"}
           ' LinkFields names the key column in this child grid, and ParentLinkFields names the
           ' matching column in the parent. Both name IdCertificacion here, so rows pair on equal
           ' values of that single column.
           Me.GridCertificacionTrabajo.ParentLinkFields = New String() {"IdCertificacion"}
           ' GridCertificacion gets no ParentData of its own in this constructor, so it is the top
           ' of the chain.
           Me.GridCertificacionTrabajo.ParentData = Me.GridCertificacion

           ' This grid is matched on the line key of the trabajo level rather than on
           ' IdCertificacion. It is therefore tied to a single trabajo line, not to a whole
           ' certificación.
           Me.GridCertificacionMedicion.LinkFields = New String() {"IdLineaCertificacionTrabajo"}
           Me.GridCertificacionMedicion.ParentLinkFields = New String() {"IdLineaCertificacionTrabajo"}
           ' The parent is the middle grid, not GridCertificacion, which makes a three-level
           ' chain: certificación, then trabajo line, then medición.
           Me.GridCertificacionMedicion.ParentData = Me.GridCertificacionTrabajo
       End Sub

       'Form reemplaza a Dispose para limpiar la lista de componentes.
       Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
           ' Contained components are released only on an explicit Dispose call. When disposing is
           ' False, only the base class cleanup runs.
           If disposing Then
               ' components stays Nothing when the designer placed nothing in the container, so it
               ' is checked before Dispose is called on it.
               If Not (components Is Nothing) Then
                   components.Dispose()
               End If
           End If
           ' The base call runs whether disposing is True or False, so the form's own resources
           ' are always handed to SimpleMnto's cleanup.
           MyBase.Dispose(disposing)
       End Sub

	''' <summary>
	''' WithEvents lets methods with Handles clauses in the class receive these controls' events.
	''' The fields are assigned when InitializeComponent builds the form.
	''' </summary>
	Public WithEvents PnlCabecera As System.Windows.Forms.Panel
	Public WithEvents txtDescObra As Cyrinex.Expertis.Engine.UI.TextBox
	Public WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
	Public WithEvents txtNObra As Cyrinex.Expertis.Engine.UI.CounterTextBox
	Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblObra As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents TabObras As Cyrinex.Expertis.Engine.UI.Tab
	Public WithEvents TabPageCabeceraObra As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents FraCondEconom As Cyrinex.Expertis.Engine.UI.Frame
	Public WithEvents lblDiaPago As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblCondicionPago As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblFormaPago As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblMoneda As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents FraClientes As Cyrinex.Expertis.Engine.UI.Frame
	Public WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
	Public WithEvents FraFechas As Cyrinex.Expertis.Engine.UI.Frame
	Public WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblTipoObra As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents ulDescTipoObra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
	Public WithEvents AdvIDDiaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
	Public WithEvents AdvIDCondicionPago As Cyrinex.Expertis.Engine.UI.AdvSearch
	Public WithEvents AdvIDFormaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
	Public WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
	Public WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
	Public WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
	Public WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
	Public WithEvents cbxFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
	Public WithEvents pnlCliente As System.Windows.Forms.Panel
	Public WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
	Public WithEvents AdvIDTipoObra As Cyrinex.Expertis.Engine.UI.AdvSearch
	Public WithEvents TabPageTrabajos As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents TabPageCaracteristicas As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents TabPageRecursos As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents TabPageSeguimiento As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents TabPageEstructura As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents TabPageCoste As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents FraDireccion As Cyrinex.Expertis.Engine.UI.Frame
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	Public WithEvents GridRecursos As Cyrinex.Expertis.Engine.UI.Grid
	Public WithEvents pnlTrabajos As Cyrinex.Expertis.Engine.UI.Panel
	Public WithEvents Splitter1 As System.Windows.Forms.Splitter
	Public WithEvents TabPageDetalleTrabajos As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents TabPagePrevistos As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents TabPageControl As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents TabPageTareas As Janus.Windows.UI.Tab.UITabPage
	Public WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
	Public WithEvents pnlVerPrevistos As Cyrinex.Expertis.Engine.UI.Panel
	Public WithEvents FraTotalesPrev As Cyrinex.Expertis.Engine.UI.Frame
	Public WithEvents lblTotalPrevVenta As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents lblTotalPrev As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents FraTotalesReal As Cyrinex.Expertis.Engine.UI.Frame
	Public WithEvents lblTotalFacturado As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents txtTotalFacturado As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Public WithEvents txtTotalPrevVenta As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Public WithEvents lblTotalReal As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents txtTotalReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Public WithEvents txtTotalPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Public WithEvents lblTotalControl As Cyrinex.Expertis.Engine.UI.Label
	Public WithEvents txtTotalControl As Cyrinex.Expertis.Engine.UI.NumericTextBox
	''' <summary>
	''' GridRecursos and GridCaracteristicas get no LinkFields or ParentData in the constructor, so
	''' they are outside the certificación chain.
	''' </summary>
	Public WithEvents GridCaracteristicas As Cyrinex.Expertis.Engine.UI.Grid
	Public WithEvents pnlTotalesHitos As Cyrinex.Expertis.Engine.UI.Panel
#End Region

End Class
#End Region
