' Defines the fields, construction and disposal of a form class derived from CIMnto for an
' accounting journal. Its filter controls come in from/to pairs, and its Janus commands are held
' WithEvents so handlers can attach to them. The constructor builds the controls before anything
' touches them, then sets the export icon and calls SettingNeededData. Option Compare Text makes
' =, <> and Like on strings in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General.Notas

Imports Janus.Data
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Tab

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
  Partial Public Class CIDiarioContBase
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Releases the components container only when disposing is True, meaning an explicit Dispose
    ''' call rather than finalization. The Nothing check covers a form whose designer never created
    ''' the container. The base call runs in every case so CIMnto can release its own resources.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
        If (Not (components) Is Nothing) Then
          components.Dispose()
        End If
      End If
      MyBase.Dispose(disposing)
    End Sub
    Public WithEvents PanelCuentaAsiento As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' Range filters pair each Desde control with a Hasta control for the same criterion: account
    ''' through AdvSearch, entry through TextBox, amount through NumericTextBox and date through
    ''' CalendarBox.
    ''' </summary>
    Public WithEvents lblfwiCuentaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiCuentaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiAsientoHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiAsientoHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiImpApunteHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiImpApunteHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiImpApunteDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiImpApunteDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblfwiCuentaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiCuentaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiAsientoDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiAsientoDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents PanelPic As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TabPagePicCriterios As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents DiarioContable As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents DiarioAnalitico As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ToggleDiario As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents DiarioContable1 As Janus.Windows.UI.CommandBars.UICommand

#Region "Declaraciones"

#Region "Textos Enlaces"
    ''' <summary>
    ''' These captions are Protected fields rather than Const, so a derived form can reassign them
    ''' at run time.
    ''' </summary>
    Protected cnMODIFICAR_ASIENTO As String = "Modificar Asiento"
    Protected cnCOPIAR_ASIENTO As String = "Copiar Asiento"
    Protected cnCONSULTA_EXTRACTOS As String = "Consulta Extractos"
    Protected cnACUMULADO_CUENTA As String = "Acumulado Cuenta"
    Protected cnVER_FACTURA_VENTA As String = "Ver Factura Venta"
    Protected cnVER_FACTURA_COMPRA As String = "Ver Factura Compra"
    Protected cnVER_OBRA As String = "Ver Obra"
    Protected cnVER_ALBARAN_VENTA As String = "Ver Albarán Venta"
    Protected cnVER_ALBARAN_COMPRA As String = "Ver Albarán Compra"
    Protected cnVER_MOVIMIENTO As String = "Ver Movimiento"
    Protected cnVER_ORDEN_FABRICACION As String = "Ver Orden Fabricación"
    Private mblnCreandoTab As Boolean
    Protected mblnCambioExportado As Boolean
    Private MBlnFormCargado As Boolean
    Private mblnModificandoAsiento As Boolean
    Private mCerrarVentana As Boolean
    ''' <summary>
    ''' mdtAnalitica is Private, so only this class reaches it, while mndAnalitica is Protected and
    ''' shared with derived forms.
    ''' </summary>
    Private mdtAnalitica As DataTable
    Protected mndAnalitica As AnaliticaND
    Private mblnCancelarBusinessRules As Boolean
    Protected mTipoDiario As Cyrinex.Expertis.Business.BusinessEnum.enumdTipoDiario
    Protected mblnAnaliticaCG As Boolean
    Protected mblnContAnalitica As Boolean
    Protected mintContAnaliticaTipo As Integer
    Protected mdblTotalDescuadre As Double
    Protected mdtReport As DataTable
    Protected mFilter As Filter
#End Region

    ''' <summary>
    ''' InitializeComponent must come first because it creates the controls. Assigning the icon or
    ''' running SettingNeededData before that point would act on members that do not exist yet.
    ''' </summary>
    Public Sub New()
      Me.InitializeComponent()
      Me.Export.Icon = UI.Resources.ExportIcon
      SettingNeededData()
    End Sub

#End Region


  End Class
End Namespace
