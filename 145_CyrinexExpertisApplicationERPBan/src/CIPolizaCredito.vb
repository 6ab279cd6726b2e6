' Lists credit policies in a grid and restricts every query to the bank selected in AdvIDBanco. On
' load it adds a grid action that opens the MNTOPOLCRED maintenance form on the selected row, and
' clearing the filters empties the bank selector.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIPolizaCredito
    Inherits CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub AgregarAcciones()
        Me.Grid.Actions.Add("Abrir Póliza Crédito", AddressOf AbrirPolizaCredito)
    End Sub

    ''' <summary>
    ''' An already open MNTOPOLCRED is closed first, so the form is opened afresh with the current
    ''' row's IDPolizaCredito filter.
    ''' </summary>
    Private Sub AbrirPolizaCredito()
        If ExpertisApp.IsFormOpen("MNTOPOLCRED") Then
            ExpertisApp.CloseForm("MNTOPOLCRED")
        End If
        ExpertisApp.OpenForm("MNTOPOLCRED", New FilterItem("IDPolizaCredito", FilterOperator.Equal, Me.Grid.GetValue("IDPolizaCredito")), Nothing, Nothing)
    End Sub

    Private Sub AgregarFiltros(ByVal e As QueryExecutingEventArgs)
        ' Added on every query, even when no bank has been chosen.
        e.Filter.Add("IDBancoPropio", FilterOperator.Equal, AdvIDBanco.Value, FilterType.String)
    End Sub

    Private Sub LimpiarFiltros()
        ' Both the value and the visible text are cleared, so no stale bank remains shown.
        AdvIDBanco.Value = Nothing
        AdvIDBanco.TextBox.Clear()
    End Sub

    Private Sub CIPolizaCredito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AgregarAcciones()
    End Sub

    Private Sub CIPolizaCredito_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

    Private Sub CIPolizaCredito_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AgregarFiltros(e)
    End Sub
End Class
