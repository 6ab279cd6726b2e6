' Option Compare Text makes the =, <>, Like and StrComp-default string comparisons in this file
' case-insensitive. The rest of the file declares the form's controls and its shared state. The
' controls are command-bar items, a criteria frame whose labels and numeric boxes hold totals and
' a balance, and two grids. The state is a set of Protected fields that derived forms can read and
' write. The constructor runs InitializeComponent, and Dispose releases the components container
' before handing off to FormBase.
Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.General

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class AsientoNuevo
        Inherits Cyrinex.Expertis.Engine.UI.FormBase

        ''' <summary>
        ''' The container for non-visual components. Dispose releases it only when disposing is True
        ''' and it has been created.
        ''' </summary>
        Private components As System.ComponentModel.IContainer
        ''' <summary>
        ''' Declaring a field WithEvents lets Handles clauses elsewhere in the class bind to its
        ''' events. This applies to every control field here.
        ''' </summary>
        Public WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
        Friend WithEvents Print As Janus.Windows.UI.CommandBars.UICommand
        Friend WithEvents IncrementarNAsiento As Janus.Windows.UI.CommandBars.UICommand
        Friend WithEvents Aceptar As Janus.Windows.UI.CommandBars.UICommand
        Friend WithEvents UiCommandBar1 As Janus.Windows.UI.CommandBars.UICommandBar
        Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
        Friend WithEvents Print1 As Janus.Windows.UI.CommandBars.UICommand
        Friend WithEvents IncrementarNAsiento1 As Janus.Windows.UI.CommandBars.UICommand
        Public WithEvents Aceptar1 As Janus.Windows.UI.CommandBars.UICommand
        Public WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents lblfwiSaldoCuenta As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents fwiDescCContable As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents lblfwiTotalDebe As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents fwiTotalDebe As Cyrinex.Expertis.Engine.UI.NumericTextBox
        Public WithEvents lblfwiTotalHaber As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents fwiTotalHaber As Cyrinex.Expertis.Engine.UI.NumericTextBox
        Public WithEvents lblfwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents fwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.NumericTextBox
        Public WithEvents lblfwiDescCContable As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents fwiSaldoCuenta As Cyrinex.Expertis.Engine.UI.NumericTextBox
        Public WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
        Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
        Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
        Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
        Public WithEvents ImgList As System.Windows.Forms.ImageList
        ''' <summary>
        ''' These are B counterparts of fwiTotalDebe, fwiTotalHaber and fwiTotalDescuadre. They
        ''' mirror the A/B split also seen in mlngDecimalesA and mlngDecimalesB.
        ''' </summary>
        Public WithEvents fwiTotalDebeB As Cyrinex.Expertis.Engine.UI.NumericTextBox
        Public WithEvents fwiTotalHaberB As Cyrinex.Expertis.Engine.UI.NumericTextBox
        Public WithEvents fwiTotalDescuadreB As Cyrinex.Expertis.Engine.UI.NumericTextBox
        Friend WithEvents Actions1 As Janus.Windows.UI.CommandBars.UICommand
        Friend WithEvents Actions As Janus.Windows.UI.CommandBars.UICommand
        Friend WithEvents ImportarAsiento1 As Janus.Windows.UI.CommandBars.UICommand
        Friend WithEvents ImportarAsiento As Janus.Windows.UI.CommandBars.UICommand
        Public WithEvents jngDescuadres As Cyrinex.Expertis.Engine.UI.Grid

        ''' <summary>
        ''' Protected state fields without an initializer start at the Visual Basic defaults: 0 for
        ''' Integer, False for Boolean and Nothing for String and DataTable.
        ''' </summary>
        Protected mintTipoApunte As Integer
        Protected mblnContraPartida As Boolean
        Protected mblnAnalitica As Boolean
        Protected mIDCentroCostePred As String
        Protected mIDCentroGestionPred As String
        Protected mintContAnaliticaTipo As Integer
        Protected mNAsiento As Integer
        Protected mTipoPantallaAsiento As Integer
        Protected mlngDecimalesA As Integer
        Protected mlngDecimalesB As Integer
        Protected mstrMonedaIntA As String
        Protected mdtContraPartida As DataTable
        Protected mstrNContador As String
        Protected mblnEditandoDebe As Boolean
        Protected MIntNumNota As Integer 'Para la importación de asentos.
        ''' <summary>
        ''' This field starts at -1, not the 0 that the other Integer fields get by default.
        ''' </summary>
        Protected mintNAsientoOld As Integer = -1
        Protected mblnCambioIDCContable As Boolean
        Protected mblnCambioImpApunteA As Boolean
        Protected mblnEjercicioEliminacion As Boolean

        Protected mSimulacion As ResultContabilizacion
        ''' <summary>
        ''' A single statement declares both Asientos and Analitica as DataTable. Each stays Nothing
        ''' until assigned.
        ''' </summary>
        Protected Asientos, Analitica As DataTable

        Protected mTiposApuntesSistema As DataTable

        ''' <summary>
        ''' The constructor must call InitializeComponent before the control fields above refer to
        ''' anything.
        ''' </summary>
        Public Sub New()
            InitializeComponent()
        End Sub

        ''' <summary>
        ''' When disposing is False, as on a finalizer call, the components container is left alone.
        ''' MyBase.Dispose runs on both paths, so the base form's cleanup always happens last.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
