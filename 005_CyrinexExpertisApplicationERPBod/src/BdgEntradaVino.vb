' Option Compare Text makes string comparisons with = and Like in this file ignore case and follow
' the locale's text sort order. The class is part of a maintenance form built on SimpleMnto. It
' declares the form's controls, a set of caption strings and a few protected data fields. The
' constructor runs the base setup and then InitializeComponent, and Dispose releases the component
' container before handing off to the base class.
Option Compare Text

Imports Cyrinex.Expertis.Application.Gestion.Comun
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.DbEngine3
Imports Cyrinex.Expertis.Engine.CrystalReports
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.General
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI.Identifiers
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.Bodega.LineClasses
Imports Cyrinex.Expertis.Engine.Constantes
Imports Expertis.ERP.Bodega.Datos
Imports Lornezo.Business.BodegaCuadernoCampo.Tools
Imports Lornezo.Application.ERP.BodegaBascula
Imports Cyrinex.Expertis.Engine.Enumeraciones.Formularios


Partial Public Class BdgEntradaVino
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls. The Public ones can
    ''' be reached from outside the form, while the Friend ones are visible only within the
    ''' assembly.
    ''' </summary>
    Public WithEvents lblDiasDeposito As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents DiasDeposito As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblDiasBotella As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents DiasBotella As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtAnada As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblAniada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents btnVaciarContrato As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraDeposito As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TabPagepicObservaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraProveedor As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraEntrada As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlCabFill As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlCabRigth As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtAlbaran As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FraEMCS As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtNDAA As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblNDAA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvSYNOLORExpedidor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents TxtARC As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblSYNOLOR As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblARC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ulblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabPagepicAnadas As Janus.Windows.UI.Tab.UITabPage

#Region "Constantes"
    ''' <summary>
    ''' These captions are instance fields rather than Const, so each form instance holds its own
    ''' copy and a derived form can reassign the text before it is shown.
    ''' </summary>
    Protected cnABRIR_ALBARAN As String = "Abrir Albarán"
    Protected cnABRIR_ARTICULO As String = "Abrir Artículo"
    Protected cnABRIR_TRAZABILIDAD As String = "Abrir Trazabilidad"
    Protected cnVER_MOVIMIENTOS As String = "Ver Movimientos"
    Protected cnABRIR_DEPOSITO As String = "Abrir Depósito"
    Protected cnABRIR_FINCA As String = "Abrir Finca"
    Protected cnABRIR_VARIABLE As String = "Ver variable"
#End Region
#Region "Variables"
    ''' <summary>
    ''' These protected fields start as Nothing because nothing in this class assigns them, so code
    ''' that reads them must allow for that until they are filled.
    ''' </summary>
    Protected mdtAV As DataTable
    Protected mstrIDAnalisis As String
    Protected mTipoVariableText As DataView
    Protected mBooleanText As DataView

#End Region
    ''' <summary>
    ''' The two split containers are typed as standard Windows Forms controls rather than the
    ''' engine's UI wrappers used for the other layout controls.
    ''' </summary>
    Friend WithEvents SplitContainerTrazabilidad As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerTrazabilidadDos As System.Windows.Forms.SplitContainer
    Friend WithEvents FraPrecios As Cyrinex.Expertis.Engine.UI.Frame

    ''' <summary>
    ''' MyBase.New runs first so SimpleMnto's own setup is complete before InitializeComponent
    ''' builds and attaches the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Dispose(True) comes from an explicit Dispose call, where managed objects may still be
        ' released. Dispose(False) comes from finalization, where they must not be touched.
        If disposing Then
            ' components remains Nothing when no designer component needed a container, so the
            ' check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so SimpleMnto releases its own resources whether or
        ' not managed cleanup happened here.
        MyBase.Dispose(disposing)
    End Sub

End Class
