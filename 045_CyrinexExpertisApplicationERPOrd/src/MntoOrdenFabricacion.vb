' Declares the fields, action captions and disposal logic of a maintenance form derived from
' SimpleMnto, whose header, quantity and date labels sit above a tab control. Option Compare Text
' makes every string comparison in this file case-insensitive. The constructor builds the
' controls, and Dispose releases the component container before handing off to the base class.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega

Partial Public Class MntoOrdenFabricacion
    Inherits SimpleMnto

    ''' <summary>
    ''' Declared WithEvents so handler methods can attach to its events through Handles clauses.
    ''' </summary>
    Protected WithEvents mCentros As Cyrinex.Expertis.Engine.UI.AdvancedSearch
    ''' <summary>
    ''' Holds non-visual components added to the form, and is released in Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The tab pages below are separate fields, so code can reach a page without indexing the tab
    ''' control.
    ''' </summary>
    Public WithEvents TabOFs As Engine.UI.Tab
    Public WithEvents TabPagePicOrdenesOrigenes As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicOperaciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicListaMateriales As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicAvance As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicObservaciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagepicUtillaje As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents picCabecera As Engine.UI.Panel
    Public WithEvents fraCantidades As Engine.UI.Frame
    Public WithEvents lblFwIDudosas As Engine.UI.Label
    Public WithEvents lblFwiQFabricar As Engine.UI.Label
    Public WithEvents lblFwiQRechazada As Engine.UI.Label
    Public WithEvents lblFwiQFabricada As Engine.UI.Label
    Public WithEvents lblfwiQIniciada As Engine.UI.Label
    Public WithEvents fraFechas As Engine.UI.Frame
    Public WithEvents lblFwiFechaFinProg As Engine.UI.Label
    Public WithEvents lblFwiFechaInicioProg As Engine.UI.Label
    Public WithEvents Line2 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents lblFwiFechaCreacion As Engine.UI.Label
    Public WithEvents lblFwiFechaFin As Engine.UI.Label
    Public WithEvents lblFwiFechaInicio As Engine.UI.Label
    Public WithEvents lblFwiNivel As Engine.UI.Label
    Public WithEvents Line1 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents lblFwiNOrden As Engine.UI.Label
    Public WithEvents lblFwiIDArticulo As Engine.UI.Label
    Public WithEvents lblFwiEstado As Engine.UI.Label
    Public WithEvents lblFwiIDAlmacen As Engine.UI.Label
    Public WithEvents lblfwiIdRuta As Engine.UI.Label
    Public WithEvents lblfwiIdEstructura As Engine.UI.Label
    Public WithEvents lblFwiTipoEstructura As Engine.UI.Label
    Public WithEvents lblFwiTipoRuta As Engine.UI.Label
    Public WithEvents lblFwiIDCentroGestion As Engine.UI.Label
    Public WithEvents lblfwiPrioridad As Engine.UI.Label

    ''' <summary>
    ''' Protected caption strings, so derived forms share the same action texts.
    ''' </summary>
    Protected Const cnGENERAR_OP_BODEGA As String = "Generar Operación de Bodega"
    Protected Const cnCONSULTAREALOF As String = "Consulta Real de O.F."
    Protected Const cnABRIR_OP_PLANIF As String = "Abrir Operación de Bodega Planificada"
    Protected Const cnABRIR_OP As String = "Abrir Operación de Bodega"

    ''' <summary>
    ''' Both flags start as False until some code assigns them.
    ''' </summary>
    Protected mGestionBodega As Boolean
    Protected mblnEsArticuloBodega As Boolean

    ''' <summary>
    ''' Every WithEvents control field is Nothing until InitializeComponent runs, so nothing may
    ''' touch them before that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, so managed components are released
        ' then and never during finalization.
        If disposing Then
            ' components stays Nothing when no container was created, hence the check.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so SimpleMnto always gets to clean up.
        MyBase.Dispose(disposing)
    End Sub
End Class
