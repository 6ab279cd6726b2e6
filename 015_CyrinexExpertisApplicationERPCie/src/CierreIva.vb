' Declares the state, constants, construction, disposal and control fields of a Windows form class
' that derives from FormBase and is split across partial class files. Option Compare Text makes
' every string comparison and Like test in this file case-insensitive. The constructor builds the
' controls through InitializeComponent, and Dispose releases the designer's component container
' before handing off to the base form. The WithEvents control fields below are what event handlers
' elsewhere in the class attach to.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Functions
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.CommonClasses
Imports Cyrinex.Expertis.Business.Natives.Contable


Partial Public Class CierreIva
    Inherits Cyrinex.Expertis.Engine.UI.FormBase


#Region "DEFINICIONES API "


    '" VARIABLES INTERNAS "
    Private mblnDesmarcarRegistros As Boolean = False
    Private mobjGuid As Guid
    Private mobjGuidCompra As Guid
    Private mblnContabilidad As Boolean

    Private mIDEjercicioTributario As String
    Private mIDEjercicioNIIF As String
    Private mblnContabilidadMultiple As Boolean

    ' " Constantes "
    Private Const cnDESHACER_ULTIMO_CIERRE As String = "Deshacer Último Cierre"

#End Region

#Region " Definiciones Internas "
    Private Const cnDATABASEALIAS_IVA_COMPRA_TIPO_IVA As String = "IVACTI"
    Private Const cnDATABASEALIAS_IVA_VENTA_TIPO_IVA As String = "IVAVT"
    Private Const cnDATABASEALIAS_IVA_COMPRA_LIBRO_IVA As String = "IVACL"
    Private Const cnDATABASEALIAS_IVA_VENTA_LIBRO_IVA As String = "IVAVL"
#End Region

    ''' <summary>
    ''' The base form is constructed first, then InitializeComponent creates and lays out the
    ''' controls; until it runs, every control field below is still Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call (disposing True); on
        ' the finalizer path they are skipped because they may already have been finalized.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in both cases, after this class's own resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Holds components created by InitializeComponent; it can be Nothing, which is why Dispose
    ''' tests it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in any part of this partial class bind to these controls,
    ''' and assigning a new instance to a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraDeclaracionIVA As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraAsiento As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkAsiento As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents cbxFechaAsiento As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblcbxFechaAsiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcboIDEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboIDEjercicio As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcbxNuevoFDIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxNuevoFDIVA As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents txtUltimoADIVA As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtUltimoADIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtUltimoNDIVA As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtUltimoNDIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbltxtUltimoFDIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblccboIDEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtUltimoFDIVA As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FraCompensacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblSaldoDeudor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImporteCompensar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxSaldoDeudor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxImpCompensar As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents chkSoloEjercicioIndicado As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents nbxDiferenciaIva As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxDiferenciaSaldo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxIvaRepercutido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxSaldoRepercutido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxDiferenciaRepercutido As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
