' Declares the designer-created part of a Windows Forms user control: its constructor, its
' disposal, and the protected state the rest of the class shares. That state includes data tables,
' ProviderNeededData fields, entity-name and grid-action text constants, splitter-size file
' settings and three public events. Option Compare Text makes string comparisons written in this
' file case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Parte Generada por el Diseñador de Windows Forms "

    ''' <summary>
    ''' The designer's InitializeComponent is called here, so the constructor does nothing beyond
    ''' building the designed controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the components container
        ' throws.
        Try
            ' Owned components are released only on an explicit Dispose call (disposing True);
            ' when called with False, only the base class cleanup runs.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.

    Protected mdtLotesVinoMaterial As DataTable
    Protected mdtLotesMaterial As DataTable
    Protected mdtVinoAnalisis As DataTable
    Protected mblnRegistroGuardado As Boolean

    ''' <summary>
    ''' Both entity names are stored upper-cased, for example "BdgOperacion" becomes "BDGOPERACION",
    ''' so any lookup against this array must compare in upper case or case-insensitively.
    ''' </summary>
    Protected EntidadesOperacionesBodega() As String = {UCase("BdgOperacion"), UCase("BdgOperacionPlan")}

    Protected Const NOMBRE_GRUPO_DISENIO As String = "Expertis"
    Protected Const NOMBRE_GRUPO_SETTING As String = "ExpertisSetting"

    ''' <summary>
    ''' These captions are plain text, so code that identifies a grid action by its caption depends
    ''' on these exact strings.
    ''' </summary>
    Protected Const cnACC_GRD_MODIFICAR_DEPOSITO As String = "Modificar Depósito"
    Protected Const cnACC_GRD_MODIFICAR_ART_LOTE As String = "Modificar Artículo y/o Lote"
    Protected Const cnACC_GRID_ABRIR_CONSULTA_PRECINTAS As String = "Abrir Consulta Precintas"

    'Protegidas para poder acceder desde los botones
    Protected mndVinoMaterial As ProviderNeededData
    Protected mndVinoCentro As ProviderNeededData
    Protected mndVinoMOD As ProviderNeededData
    Protected mndVinoVarios As ProviderNeededData
    Protected mndVinoAnalisis As ProviderNeededData
    Protected mndVinoAnalisisVariable As ProviderNeededData

    Protected mndLotesVinoMaterial As ProviderNeededData
    Protected mndLotesMaterial As ProviderNeededData

    Protected mstrUDMedidaLitros As String
    Protected MDblTotalPendienteReal As Double
    Protected mBlnAvisoMermas As Boolean
    Protected mStrHoraPred As String

#End Region

#Region "Propiedades"

    Protected mClaseOperacion As Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion

    Protected mEntityName2 As String
    Protected mblnMakeBinding As Boolean

#End Region

#Region "Declaraciones de Eventos"

    Public Event RefrescarFormulario As RefrescarFormularioEventHandler
    Public Event Habilitar_Merma_VariosDepositos As Habilitar_Merma_VariosDepositosEventHandler
    Public Event CambiarIconoImputacionesGlobales As CambiarIconoImputacionesGlobalesEventHandler

#End Region

    Protected mLoteAnterior As String
    Protected mUbicacionAnterior As String

    Protected mGotoRecord As Boolean
    Protected mLoadGotoRecord As Boolean

    ''' <summary>
    ''' The folder path and the two file names are kept apart, so the real and plan operation
    ''' variants can each persist their own splitter sizes under the same folder.
    ''' </summary>
    Protected Const cnSPLIT_SIZE_FOLDER As String = "Cyrinex\Expertis\BdgSplit"
    Protected Const cnSPLIT_SIZE_FILENAME_OP_REAL As String = "BdgSizeSplitsOpR.txt"
    Protected Const cnSPLIT_SIZE_FILENAME_OP_PLAN As String = "BdgSizeSplitsOpP.txt"
    ''' <summary>
    ''' Two separator characters are defined for the splitter-size text, ";" and "=".
    ''' </summary>
    Protected Const cnSEPARATOR As String = ";"
    Protected Const cnEQUAL As String = "="

    Protected mstrRuta As String
    Protected mblnSizeConfigured As Boolean
End Class
