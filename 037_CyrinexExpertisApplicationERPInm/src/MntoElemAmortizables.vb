' A maintenance form built on SimpleMnto: the constructor runs InitializeComponent, Dispose
' releases the component container before handing off to the base class, and the protected fields
' keep per-form state open to derived classes. Option Compare Text makes string comparisons with =
' and Like in this file ignore case.
Option Compare Text

#Region "Importis"


Imports Cyrinex.Expertis.Common
Imports Cyrinex.Expertis.Engine.BE
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.Common
Imports Cyrinex.Expertis.Engine

#End Region


Partial Public Class MntoElemAmortizables
    Inherits Engine.UI.SimpleMnto

    ''' <summary>
    ''' The control fields below have no initializers, so each stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descripción: Form es reemplazado por el Dispose para limpiar la lista de componentes.
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose (disposing True) touches the container; on the finalizer path
        ' managed objects are left alone, and the base Dispose runs in both cases.
        If disposing Then
            ' The container may never have been created, so this check avoids a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' With WithEvents, Handles clauses attach to whatever object the field holds, and reassigning
    ''' the field moves those handlers to the new object.
    ''' </summary>
    Public WithEvents TabElemAmort As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents TabPagePicDatosGenerales As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicCambioCond As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridRevalorizaciones As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPagePicUbicacion As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridUbicacion As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPagePicOtros As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents FrmFacturas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents TabPagePicANALITICA As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicSubvenciones As Janus.Windows.UI.Tab.UITabPage

#Region "Declaraciones"

    Protected MStrEjercicioActual As String

    Protected mdblCambioBdeA As Double

    Protected mlngDecimalesA As Long
    Protected mlngDecimalesB As Long

    Protected G As Guid

    Protected blnPasoAMaterial As Boolean
    Protected msIdEleMaterial As String
    Protected msIdEleInMaterial As String

    Protected idTipoAmortContableActual As String
    Protected idTipoAmortTecnicaActual As String
    Protected idTipoAmortFiscalActual As String

    Protected valorTotalActual As Double
    Protected valorResidualActual As Double

    Protected blnRefrescar As Boolean
    Protected blnRefrescarPorBaja As Boolean
    Protected MDblAmortTotalBaja As Double
    Protected MDblAmortBaja As Double
    Protected MDteFechaBaja As Date

    Protected MBlnTieneAnalitica As Boolean
    Protected mintNiveles As Integer
#End Region

#Region "(Adaptación 100.05) Analítica"

    Protected Const cnLENGTH_NIVELES_ANALITICA As Integer = 3

#End Region

End Class
