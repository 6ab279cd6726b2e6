Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BE
Imports Cyrinex.Expertis.Business.Tables
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Presupuesto
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business

''' <summary>
''' Formulario de Mantenimiento de Ofertas Comerciales.
''' </summary>
Partial Public Class MntoOfertas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    'Marca que advierte cuando se cambia a una pestaña en el control quele permite no validar la interface
    'de seguimiento.
    Private mblnCambioPestaña As Boolean

#Region "Propiedades privadas"
    ''' <summary>
    ''' These stay Nothing until assigned, so any read that may run before that needs a Nothing
    ''' check.
    ''' </summary>
    Dim mPropiedadesTipoOferta As PropiedadesTipoOferta
    Dim mPropiedadesEstadoOferta As PropiedadesEstadoOferta
    Dim mMonedaOferta As MonedaInfo
    ''' <summary>
    ''' Both sorters are created with the instance, before the constructor body and
    ''' InitializeComponent run, so they are never Nothing when the form's code first reaches
    ''' them.
    ''' </summary>
    Dim mOrdenadorLineas As New Ordenador()
    Dim mOrdenadorTarifas As New Ordenador()
    Dim mblnExpertisSAAS As Boolean ' Esta Variable indica si se ha cargado el articulo de configuracion
    Dim mIDArticuloConfig As String ' ID del Articulo de configuracion
    Dim mblnAbrirEvaluador As Boolean   ' Esta variable indica al form cuando abrir el evaluador del presupuesto
    Dim mOriginalValueArticulo As String
    ''' <summary>
    ''' Integer fields start at 0 and the string field starts at Nothing, so a value not yet
    ''' captured cannot be told apart from a real 0 here.
    ''' </summary>
    Dim mOriginalValueQEstimadaConsumo As Integer
    Dim mOriginalValueMargenOfertaTrabajo As Integer
    Dim mblnConceptoObligatorio As Boolean

    ' Mantiene si el usuario ha realizado algún cambio en el precio del artículo
    Dim mblnCambioPrecioManual As Boolean
    ''' <summary>
    ''' Starts at 0 until a price is stored in it.
    ''' </summary>
    Dim mPrecioAnterior As Double

    ''' <summary>
    ''' Index 0 is the first image of an image list; -1 lies outside any list, so the unlocked
    ''' value names no image from it.
    ''' </summary>
    Private Const LOCK_ICONINDEX As Integer = 0
    Private Const UNLOCK_ICONINDEX As Integer = -1

#End Region


#Region " Constructor "

    ''' <summary>
    ''' Inicializa los datos necesarios para que el formulario funcione
    ''' </summary>
    ''' <remarks>Inicializa los ordenadores de lineas y tarifas</remarks>
    Public Sub New()
        'Llamada necesaria para el Diseñador 
        InitializeComponent()

        ' These assignments must come after InitializeComponent, which creates the three tree
        ' controls; before that call the fields are Nothing. The three trees share one
        ' Seguimiento class and differ only by this Type, so the sales, purchases and projects
        ' follow-up each depend on this mapping.
        TreeVentas.Type = treeViewType.Venta
        TreeCompras.Type = treeViewType.Compra
        TreeProyectos.Type = treeViewType.Proyectos
    End Sub

#End Region

#Region "Métodos Generados por el Diseñador"

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call; during
        ' finalization the objects they refer to may already have been collected.
        If disposing Then
            ' components stays Nothing when the designer added no component that needs a
            ' container, so it is tested before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base class is disposed on both paths, including when disposing is False, so its
        ' own cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents TreeProyectos As Cyrinex.Expertis.Application.ERP.OfertaComercial.Seguimiento
    Public WithEvents IconosSeguimientoProyectos As System.Windows.Forms.ImageList
    Public WithEvents ntxCambioB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents ntxCambioA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblCambioA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCambioB As Cyrinex.Expertis.Engine.UI.Label
    'Requerido por el Diseñador de Windows Forms 
    Private components As System.ComponentModel.IContainer
    Public WithEvents tabSeguimiento As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents TabPageArticulo As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageDatosEconomicos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageConcepto As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageDocumentos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageDtos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageSeguimientoVentas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageSeguimientoCompras As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageTarifa As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageSimulaciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents Splitter1 As System.Windows.Forms.Splitter
    Public WithEvents Splitter2 As System.Windows.Forms.Splitter
    Public WithEvents lblFechaValidez As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaOferta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraResumenOferta As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraVigencia As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraLinea As Cyrinex.Expertis.Engine.UI.Frame
    Private WithEvents AdvDireccionEnvio As Cyrinex.Expertis.Engine.UI.AdvancedSearch

    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents grxArticuloPrecio As Cyrinex.Expertis.Application.ERP.OfertaComercial.DetallePrecio

    Public WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage

#End Region

#Region "Propiedades"

#End Region

End Class
