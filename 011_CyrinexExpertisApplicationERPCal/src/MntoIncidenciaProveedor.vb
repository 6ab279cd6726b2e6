' Defines a maintenance form that extends SimpleMnto and declares the controls it hosts: tab
' pages, frames, labels, numeric boxes for quantities, prices, costs and totals, calendar boxes
' for dates, search boxes with matching underline labels, combo boxes, check boxes and a grid. The
' constructor runs the base setup first and then InitializeComponent, which creates and lays out
' every control field declared below. Dispose releases the designer's component container before
' the base form tears down its own resources. Option Compare Text makes every string comparison
' with = or Like in this file ignore case.
Option Compare Text

Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.FormHelpers
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Imports Janus.Windows.UI.Tab

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1812")> _
Partial Public Class MntoIncidenciaProveedor
    Inherits SimpleMnto

    ''' <summary>
    ''' Neither field is Shared, so each open form keeps its own copy, and nothing in this file
    ''' assigns or reads either one.
    ''' </summary>
    Private MStrAlmacen As String
    Private mdtSubtipoAccion As DataTable

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The base constructor must finish before InitializeComponent builds the child controls on the
    ''' form. If InitializeComponent is skipped, every WithEvents field below stays Nothing, and any
    ''' handler that touches a control fails with a null reference.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True for an explicit Dispose call and False on the finalizer path. Only the
    ''' True path touches the components container, because managed objects may already be finalized
    ''' when the finalizer runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The container stays Nothing when the designer added no component that needed one, so
            ' the check keeps Dispose from throwing in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs on both paths, so the base form always releases its window handle and its own
        ' resources, whether or not the container was disposed.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents TabPagepicDetalle As Janus.Windows.UI.Tab.UITabPage
    ''' <summary>
    ''' Declaring these controls WithEvents means any method with a Handles clause on them is wired
    ''' up automatically. Assigning a new control to one of these fields moves those handlers from
    ''' the old instance to the new one.
    ''' </summary>
    Friend WithEvents cmdTexto As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TabPagepicInfo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents fwiCertificado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiCertificado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQVerificada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblQRechazada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQRechazada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbPorcentajeDef As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPorcenDefectuosas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQVerificada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQServida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPorcentajeDef As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkCerrada As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblTextoCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtTextoCierre As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ChkIncluirDocumentacion As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblFechaEntregaDocumentacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaEntregaDocumentacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaRealDocumentacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaCierre As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FrmCalidad2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblDemeritoReactividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbDemeritoReactividad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ClbFechaRealDocumentacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FrmCalidad1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblTipoIncidencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoIncidencia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblDecisionCalidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvDecisionCalidad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblDemerito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbDemerito As Cyrinex.Expertis.Engine.UI.ComboBox
    ''' <summary>
    ''' The search box and its underline label are separate controls with separate fields, so code
    ''' that changes one must update the other itself.
    ''' </summary>
    Friend WithEvents ULblDecisionCalidad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FrmCompras1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblFormaEnvio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblFormaEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvFormaEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFechaAvisoProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaRecogida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaReposicion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaReal As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' A grid is the only list-style control declared here, so any multi-row data the form shows
    ''' must pass through this field.
    ''' </summary>
    Friend WithEvents GridAccion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ClbFechaAvisoProveedor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaRecogida As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaReposicion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaReal As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents TxtDecisionCompras As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FrmGasto1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblQPieza As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQTiempoSeleccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQTiempoRecuperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmGasto2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblFechaCierreEconomico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQPieza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPrecioPieza As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPrecioPieza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbQTiempoSeleccion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbQTiempoRecuperacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbOtrosCostes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPrecioRecuperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPrecioRecuperacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPrecioSeleccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPrecioSeleccion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbTotalGasto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbCosteTransporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblOtrosCostes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCosteTransporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalGasto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotalPieza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbTotalSeleccion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbTotalRecuperacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FrmComentarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDResponsable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDCausaRechazo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDCausaRechazo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescCausa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescResponsable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advNSerie As Cyrinex.Expertis.Engine.UI.AdvSearch
    ''' <summary>
    ''' An ImageList built with the components container is disposed together with that container in
    ''' Dispose.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ClbFechaAlbaran As Cyrinex.Expertis.Engine.UI.CalendarBox
#End Region

End Class
