' A user control that wraps BdgCtrlOperacion1 and forwards calls to it. Both Init overloads pass
' their arguments straight through, one keyed by IdAlbaran and one by a DataTable, and
' RefrescarControl forwards the refresh.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Threading
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega


Public Class ctrlBdgPasatiempo

    Private _vTabOpen As Boolean = False
    Private Foco As String
    Private thread As Thread
    Private _vHabilitarProcesoSimulacionFormula As Boolean = False
    Public ReadOnly Property formulario() As FormBase
        Get
            ' The cast is of ParentForm, so the result depends on the form this control is placed
            ' on.
            Return Cast(Of FormBase)(Me.ParentForm)
        End Get
    End Property


    ''' <summary>
    ''' Nothing as a Long default is 0, so an omitted IdLineaDeposito reaches the inner control as
    ''' 0.
    ''' </summary>
    Public Sub Init(ByVal e As FormBase, ByVal IdAlbaran As Long, Optional ByVal IdLineaDeposito As Long = Nothing)
        BdgCtrlOperacion1.Init(e, IdAlbaran, IdLineaDeposito)
    End Sub

    Public Sub Init(ByVal e As FormBase, ByVal Data As DataTable)
        BdgCtrlOperacion1.Init(e, Data)
    End Sub

    Public Sub RefrescarControl()
        BdgCtrlOperacion1.RefrescarControl()
    End Sub

   
End Class
