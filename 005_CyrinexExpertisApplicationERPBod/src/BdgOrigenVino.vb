' Defines a Windows Forms user control built from Janus tab pages, grids, a combo box and a
' command manager, on a panel with the platform form background colour. Construction builds the
' child controls and then applies that colour. Disposal releases the component container. The
' class also holds the current wine identifier, the selected state, a numeric format, Guid-keyed
' caches for result objects, command captions and view names, and raises two events for its host.
Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks

Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.EditControls

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.UI.Resources

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.CommonClasses

Imports Janus.Data
Imports System.Collections.Generic


Partial Public Class BdgOrigenVino
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' InitializeComponent must run first so the child controls exist, and setting BackColor
    ''' afterwards overrides any colour it assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.BackColor = Cyrinex.Expertis.Engine.UI.Settings.FormBackColor
    End Sub

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing argument is True only on an explicit Dispose call, not from the finalizer,
        ' so managed components are released only then; the null check covers a control whose
        ' container was never created.
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        ' The base call runs on both paths, so the handle and the base resources are released even
        ' when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the handlers of these controls be bound with Handles clauses, and
    ''' reassigning a field moves those bindings to the new instance.
    ''' </summary>
    Friend WithEvents ilstSmallIcons As System.Windows.Forms.ImageList
    Friend WithEvents tspSuperior As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents tpDetalle As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tpTrazabilidad As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents PnlDetalle As System.Windows.Forms.Panel
    Friend WithEvents tspVista As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents tpVariedades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdVariedades As Cyrinex.Expertis.Engine.UI.GridBase
    Friend WithEvents tpFincas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdFincas As Cyrinex.Expertis.Engine.UI.GridBase
    Friend WithEvents tpEntradas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdEntradas As Cyrinex.Expertis.Engine.UI.GridBase
    Friend WithEvents tpVariables As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdVariables As Cyrinex.Expertis.Engine.UI.GridBase
    Friend WithEvents tpCompras As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdCompras As Cyrinex.Expertis.Engine.UI.GridBase
    Friend WithEvents GrdUltimoAnalisis As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tpUltAnalisis As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdVinos As Cyrinex.Expertis.Engine.UI.GridBase
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxAnalisis As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager

    Private Const cS As String = " - "
    ''' <summary>
    ''' The # placeholders are optional, so at most eight decimals appear and trailing zeros are
    ''' dropped: 1234567.125 gives "1,234,567.125" with an invariant culture, and 0 gives "0"; the
    ''' group and decimal marks follow the current culture.
    ''' </summary>
    Protected Formato_Numerico As String = "##,##0.########"
    Private mEstado As Estado
    Private mIDVino As System.Guid
    Private mValue() As System.Guid
    Private mstrUDMedidaLitros As String
    Private MyRestoreSize As Double
    Private MyParent As Object
    Private Const cstrVIEWENTRADAS As String = "frmBdgDiagramaEntradas"
    Private Const cstrVIEWELABORACION As String = "frmBdgCosteVendimiaHist"
    Private Const cstrVIEWESTANCIA As String = "frmBdgDiagramaEstancia"
    Public Event SeleccionVino As SeleccionVinoEventHandler
    Public Const BdgVinoCategory As String = "Expertis-BdgOrigenVino"
    Private MyOptions As Cyrinex.Expertis.Business.Bodega.DataOpcionesTraza
    ''' <summary>
    ''' Both caches are created with the instance, so they are never Nothing; Add with an existing
    ''' Guid throws ArgumentException, while the indexer overwrites the entry.
    ''' </summary>
    Protected mlstExplosionArbol As New Dictionary(Of System.Guid, Cyrinex.Expertis.Business.Bodega.BdgVino.DataExplosionDetalladaArbol)
    Protected mlstOrigenesVino As New Dictionary(Of System.Guid, Cyrinex.Expertis.Business.Bodega.DataExplosionVinoResult)
    ''' <summary>
    ''' The field starts as False rather than Default, so nothing is inherited until it is changed.
    ''' </summary>
    Private VisibleLote As Janus.Windows.UI.InheritableBoolean = Janus.Windows.UI.InheritableBoolean.False
    Private mstrIDDeposito As String
    Private mDescDeposito As String
    Public Event LoadArtLote As LoadArtLoteEventHandler
    Protected mblnLoading As Boolean
    Protected mOrigenVino As System.Data.DataView
    ''' <summary>
    ''' These captions are fixed strings, so changing one changes the visible text wherever it is
    ''' used.
    ''' </summary>
    Protected Const cnABRIR_ENTRADA_UVA As String = "Abrir Entrada de Uva"
    Protected Const cnABRIR_TRAZABILIDAD_TRATAMIENTOS As String = "Abrir Trazabilidad Tratamientos"
    Protected Const cnABRIR_ENTRADA_UVA_DEPOSITO As String = "Entrada Uvas por Depósito"
    Protected Const cnABRIR_FINCA As String = "Abrir Finca"
    Protected Const cnABRIR_CAMPANIA As String = "Abrir Campaña"
    Protected Const cnABRIR_ENTRADA_VINO As String = "Abrir Entrada de Vino"
    Protected Const cnABRIR_OPERACION_PLAN As String = "Abrir Operación Planificada"

End Class
