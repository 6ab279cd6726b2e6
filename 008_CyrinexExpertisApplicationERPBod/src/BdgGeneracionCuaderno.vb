' Holds the fields of the BdgGeneracionCuaderno maintenance form, built on CIMntoBase: its tab
' pages, filter controls and grids, plus the filter state and command caption strings that the
' form's other partial parts use. The constructor runs the base setup before InitializeComponent
' creates the controls, and Dispose frees the designer container before handing off to the base.
' The filter arrays start with no entries and the WHERE strings start as Nothing, so any code
' reading them must handle that until they are filled.
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgGeneracionCuaderno
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    ''' <summary>
    ''' The base constructor runs first, so everything CIMntoBase sets up already exists when
    ''' InitializeComponent builds and wires the child controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Requerido por el Diseñador.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' When disposing is False (finalizer path), managed objects are left alone and only the base
    ''' cleanup runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing if the designer never created a container, so the check
            ' avoids a null reference on Dispose.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called on both paths so the base form always releases its own resources, whatever the
        ' value of disposing.
        MyBase.Dispose(disposing)
    End Sub

#Region "Variables de acceso privado"

    '----------------------------------------------------------------
    ' INICIO Identical Include(25) dentro de BdgGeneracionCuaderno.Designer.VB
    Friend WithEvents TabCriterios As Cyrinex.Expertis.Engine.UI.Tab
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one of them moves any
    ''' handlers bound through Handles clauses to that new control.
    ''' </summary>
    Friend WithEvents TabPageGenerales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageAvanzados As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabDatos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageOperarios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblOperadorCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperadorActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperadorEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtOrAndOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtOrAndObra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtOrAndFinca As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCriterioOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCriterioObra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCriterioFinca As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtInNotInOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtInNotInObra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtInNotInFinca As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbOperadorOperario As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvFincaSigpac As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFincaSigpac As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblExplotacionFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDRegistroFitosanitario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDRegistroFitosanitario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtNumeroIncripcionROPO As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNumeroIncripcionROPO As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumeroIncripcionROMA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumeroIncripcionROMA As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDMaterial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDMaterial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TabPageAnalisis As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridAnalisis As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents AdvIDAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPageVentas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridVentas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    ' FIN Identical Include(25) dentro de BdgGeneracionCuaderno.Designer.VB
    '----------------------------------------------------------------

#End Region

#Region "Variables que hay que declarar para utilizar las Includes"

    '------------------------------------------------------------------
    ' INICIO Identical Include(29) dentro de BdgGeneracionCuaderno.vb
    Protected cnVOLCAR_DATOS_CUADERNO As String = "Volcar Datos Cuaderno"
    ''' <summary>
    ''' A single advanced-filter entry, kept apart from the arrays of filter entries below.
    ''' </summary>
    Protected FiltroAvanzadoInfo As BdgFiltroCISuperior.FiltroSuperiorInfo
    ''' <summary>
    ''' An upper bound of -1 gives an array with zero elements, so a loop over it does nothing until
    ''' it is resized with ReDim or replaced.
    ''' </summary>
    Protected FiltrosPrograma(-1) As BdgFiltroCISuperior.FiltroSuperiorInfo
    Protected FiltrosGenerales(-1) As BdgFiltroCIGeneral.FiltroGeneralInfo
    Protected SuperBusquedaInfo(-1) As BdgFiltrosCIEmpresaAvanzada.SuperAdvInfo
    ''' <summary>
    ''' These WHERE fragments start as Nothing, so code that joins them must treat Nothing as an
    ''' empty condition.
    ''' </summary>
    Protected mstrWhereConsulta As String
    Protected mstrWhereAvanzada As String
    Protected mstrWhereGeneral As String
    ''' <summary>
    ''' Starts as Nothing; any send that uses it needs a value assigned first.
    ''' </summary>
    Protected mServidorSMTP As String
    ''' <summary>
    ''' Defaults to False, meaning no cancellation is recorded until code sets it.
    ''' </summary>
    Protected dataCanceled As Boolean
    ' FIN Identical Include(29) dentro de BdgGeneracionCuaderno.vb
    '------------------------------------------------------------------

#End Region

    ''' <summary>
    ''' These captions are Protected fields rather than Const values, so a derived form can replace
    ''' a caption before it is read.
    ''' </summary>
    Protected cnABRIR_FINCA_SIGPAC As String = "Abrir Finca Sigpac"
    Protected cnABRIR_FINCA_PADRE As String = "Abrir Finca Padre"
    Protected cnABRIR_FINCA_TRABAJO As String = "Abrir Finca Trabajo"
    Protected cnABRIR_OBRA As String = "Abrir Obra"
    Protected cnABRIR_OBRA_PADRE As String = "Abrir Obra Padre"
    Protected cnABRIR_OBRA_CAMPAÑA As String = "Abrir Obra Campaña"
    Protected cnABRIR_CLIENTE As String = "Abrir Cliente"
    Protected cnABRIR_AV As String = "Abrir Albarán Venta"
    Protected cnABRIR_ARTICULO As String = "Abrir Artículo"
    Protected cnABRIR_OPERARIO As String = "Abrir Operario"
    Protected cnABRIR_CENTRO As String = "Abrir Centro"
    Protected cnABRIR_PARTE_AGRUPADO As String = "Abrir Parte Agrupado"
    Protected cnABRIR_ANALISIS_CABECERA As String = "Abrir Análisis"

End Class
