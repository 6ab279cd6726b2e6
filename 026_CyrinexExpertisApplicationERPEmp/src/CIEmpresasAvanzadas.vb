' Defines a company-search form on top of CIMntoBase, with a criteria tab pair (general and
' advanced) and a results tab set that shows companies, activities and categories in separate
' grids. The constructor builds the designer controls and then clears the amount range, and
' Dispose releases the designer container before handing off to the base form. The fields hold the
' filter state (single and array filter descriptors plus three WHERE strings) that the rest of the
' partial class shares. Option Compare Text makes this file's string comparisons textual, so they
' ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.GlobalActionsOffice
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Janus.Windows.UI.CommandBars
Imports System.Runtime.InteropServices
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo.GlobalActionsOffice
Imports Janus.Windows.GridEX

Partial Public Class CIEmpresasAvanzadas
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        ' The base form is built first, then InitializeComponent creates the controls; the two
        ' amount fields can only be set after that call, and setting them to DBNull leaves both
        ' bounds of the range empty rather than zero.
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()
        txtImporteDesde.Value = DBNull.Value
        txtImporteHasta.Value = DBNull.Value
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

#End Region

    'Reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is only disposed when disposing is True, and it may be Nothing if the
        ' designer added no components; the base Dispose runs in every case.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' TabCriterios holds the general and advanced search pages, while TabDatos holds the three
    ''' result pages.
    ''' </summary>
    Friend WithEvents TabCriterios As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageGenerales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageAvanzados As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabDatos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageEmpresas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageActividades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCategorias As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridEmpresas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridCategorias As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridActividades As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblOperadorCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperadorActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperadorEmpresa As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Categories, activities and companies each have a matching set of operator label, OR/AND box,
    ''' criterion box and IN/NOT IN box.
    ''' </summary>
    Friend WithEvents txtOrAndCategoria As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtOrAndActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtOrAndEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCriterioCategoria As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCriterioActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCriterioEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtInNotInCategoria As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtInNotInActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtInNotInEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbOperadorCategoria As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbOperadorActividad As Cyrinex.Expertis.Engine.UI.ComboBox

    ''' <summary>
    ''' Fixed captions for the mass-action commands: creating activities, updating activities and
    ''' sending mail.
    ''' </summary>
    Private Const cnADDACTIVIDADES As String = "Generación masiva de Actividades"
    Private Const cnUPDATEACTIVIDADES As String = "Modificación masiva de Actividades"
    Private Const cnENVIOMASIVOMAIL As String = "Envío masivo de mails"
    Private FiltroAvanzadoInfo As New FiltroCISuperior.FiltroSuperiorInfo
    ''' <summary>
    ''' The filter arrays start with zero length rather than Nothing, so Length and For Each work on
    ''' them before any filter is added.
    ''' </summary>
    Private FiltrosPrograma() As FiltroCISuperior.FiltroSuperiorInfo = New FiltroCISuperior.FiltroSuperiorInfo() {}
    Private FiltrosGenerales() As FiltroCIGeneral.FiltroGeneralInfo = New FiltroCIGeneral.FiltroGeneralInfo() {}
    Private SuperBusquedaInfo() As FiltrosCIEmpresaAvanzada.SuperAdvInfo = New FiltrosCIEmpresaAvanzada.SuperAdvInfo() {}
    ''' <summary>
    ''' The three WHERE fragments start as Nothing until something assigns them.
    ''' </summary>
    Private mstrWhereConsulta, mstrWhereAvanzada, mstrWhereGeneral As String
    ''' <summary>
    ''' Starts True for every new instance of the form.
    ''' </summary>
    Private mBeforeLoad As Boolean = True

End Class
