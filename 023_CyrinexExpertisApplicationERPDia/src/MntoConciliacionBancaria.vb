' Holds the designer-side state of a maintenance form derived from CIMntoBase: fixed caption
' strings, per-form fields, the constructor, disposal and the declared controls. Option Compare
' Text makes string comparisons with = and Like in this file case-insensitive and culture-aware.
' The constructor runs the base constructor before InitializeComponent, so the controls declared
' below exist only after that call. Dispose releases them through the components container and
' then always passes on to the base.
Option Compare Text

#Region "Imports"

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Contabilidad
Imports Cyrinex.Expertis.Business.Tesoreria
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnums
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.DatosSesion
Imports Cyrinex.Expertis.Engine.DSLanguages

Imports Microsoft.VisualBasic.FileIO

#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MntoConciliacionBancaria
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase


#Region " Miembros "

    ''' <summary>
    ''' These three strings name the actions to load a bank statement file, run automatic
    ''' reconciliation and delete selected records. Being Const, they are fixed at compile time.
    ''' </summary>
    Const cnCARGAR_FICHERO_EXTRACTO_BANCARIO As String = "Cargar fichero de Extracto Bancario"
    Const cnCONCILIACION_AUTOMATICA As String = "Conciliación Automática"
    Const cnBORRAR_LINEAS As String = "Borrar registros seleccionados"

    ''' <summary>
    ''' Starts at -1, unlike the other integer fields, which start at 0.
    ''' </summary>
    Private mIDCSB43 As Integer = -1
    ''' <summary>
    ''' Nullable, so it reads Nothing rather than 0 until assigned.
    ''' </summary>
    Private mIDMovimiento As Integer?
    Private mContabilizacionCobro As Boolean
    Private mContabilizacionPago As Boolean
    Private mCContable As String
    Private mIDPago As Integer
    Private mIDCobro As Integer
    Private mTiposRemesas As DataView
    Private mblnCargandoFichero As Boolean
    ''' <summary>
    ''' Source and destination folders and file paths are kept as four separate strings, all Nothing
    ''' until set.
    ''' </summary>
    Private mPathOrigen As String
    Private mPathDestino As String
    Private mPathFicheroOrigen As String
    Private mPathFicheroDestino As String
#End Region

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Try/Finally makes MyBase.Dispose run even if disposing the container throws. Components is
    ''' checked because it stays Nothing when no container-owned components exist.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDescripcion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescripcion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmdMostrarDetalle As Cyrinex.Expertis.Engine.UI.Button
    ''' <summary>
    ''' The Desde/Hasta controls form lower and upper bounds for a value-date range and an amount
    ''' range.
    ''' </summary>
    Friend WithEvents FraFechaValor As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cbxFechaHastaValor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaDesdeValor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraImporte As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents nbxImporteHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxImporteDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblConciliado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboConciliados As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FraUbicacionFicheros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtPathDestino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPathOrigen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblOrigen As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' The only control here not of the Engine.UI set: a Janus integer spinner for a count of days.
    ''' </summary>
    Friend WithEvents dudDiasTolerancia As Janus.Windows.GridEX.EditControls.IntegerUpDown
    Friend WithEvents lblDiasTolerancia As Cyrinex.Expertis.Engine.UI.Label

#End Region

End Class
End Namespace
