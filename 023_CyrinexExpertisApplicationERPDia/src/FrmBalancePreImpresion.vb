' Declares the controls and working state of a form derived from FormBase: WithEvents buttons,
' frames, labels, combo boxes, search boxes and radio buttons, plus protected string, table,
' counter, flag and currency fields that hold the values the form works with. The constructor
' builds the controls through InitializeComponent, and Dispose releases the component container
' before the base form cleans up. Option Compare Text makes string comparisons in this file ignore
' case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Threading
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports System.Data.DataTableExtensions
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.IO.File
Imports ICSharpCode.SharpZipLib.Zip
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions.StfClases
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable


Partial Public Class FrmBalancePreImpresion
    Inherits FormBase

#Region "Initialize Components"
    ''' <summary>
    ''' Dispose checks this container for Nothing before releasing it, so the form must also work
    ''' when it was never created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public WithEvents cmbImprimir As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents FraInforme As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lbladvInforme As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcadvInforme As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FraCGestion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboCentroGestionHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboCentroGestionHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraObra As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraCCoste As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lbladvIDObraDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDObraDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lbladvIDObraHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDObraHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents FraAñadir As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraAsientosNoOfi As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraMonedas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraFecCierreApunte As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents chkOmitirNoOficial As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents rbtOptFechas As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtOptMeses As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtFApunte As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtFCierre As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtAcumulado As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtPorMeses As Cyrinex.Expertis.Engine.UI.RadioButton
#End Region

    ''' <summary>
    ''' Includes the leading dot, so a name joined as "Balance" &amp; cnEXT_FICHERO gives
    ''' "Balance.xml".
    ''' </summary>
    Protected Const cnEXT_FICHERO As String = ".xml"
    Protected mstrNombreInforme As String
    Protected mstrDataBaseAliasInforme As String

    Protected mstrEjercicioActual As String
    Protected mblnCancelar As Boolean

    Protected mstrTituloInforme As String
    Protected mstrTituloColDcha As String
    Protected mstrTituloColIzq As String

    ''' <summary>
    ''' Paired range ends with matching description fields; as strings they stay Nothing until
    ''' assigned, so reading code must allow for Nothing as well as empty text.
    ''' </summary>
    Protected mstrCGestionD As String
    Protected mstrCGestionH As String
    Protected mstrCGestionDDesc As String
    Protected mstrCGestionHDesc As String
    Protected mstrObraDesde As String
    Protected mstrObraHasta As String
    Protected mstrCCosteD As String
    Protected mstrCCosteH As String
    Protected mstrCCosteDDesc As String
    Protected mstrCCosteHDesc As String
    Protected mstrPeriodoDesde As String
    Protected mstrPeriodoHasta As String

    ''' <summary>
    ''' DataTable fields start as Nothing, and the Integer fields below start at 0.
    ''' </summary>
    Protected mdtDebe As DataTable
    Protected mdtHaber As DataTable
    Protected mintNumDecimales As Integer
    Protected mintNumColumnas As Integer
    Protected mstrDescMoneda As String

    ''' <summary>
    ''' Arrays declared without a size are Nothing until assigned or ReDim'd, so reading Length
    ''' before that throws NullReferenceException.
    ''' </summary>
    Protected maEtiquetasColumnas() As String
    Protected mblnVistaPrevia As Boolean
    Protected mPosColumnaNotas As Integer

    Protected mEtiquetasDetalle() As String

    Protected mMensajeError As String
    Protected mstrFicheroSave As String
    Protected mstrFicheroRead As String
    Protected mblnCerrar As Boolean
    Protected mNumNivelesAnalitica As Integer
    ''' <summary>
    ''' MonedaInfo instances that stay Nothing until assigned.
    ''' </summary>
    Protected MonInfoA As Cyrinex.Expertis.Business.General.MonedaInfo
    Protected MonInfoB As Cyrinex.Expertis.Business.General.MonedaInfo

    ''' <summary>
    ''' The WithEvents control fields have no instances until something assigns them, so
    ''' InitializeComponent must run before any control is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True on an explicit Dispose and False on finalization; only in the first case
    ''' may managed objects such as the container be released.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form's own cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
