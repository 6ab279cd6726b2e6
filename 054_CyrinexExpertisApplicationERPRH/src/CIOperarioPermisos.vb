' Maintenance screen for an operator's permission rows. On load it fills the user drop-down from
' the database user list and adds a grid action that opens the operator form, and every query is
' narrowed to the operator chosen in advOperario.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Public Class CIOperarioPermisos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private Sub CIOperarioPermisos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so that no database task runs at design time.
        If Not Me.DesignMode Then
            Dim dt As DataTable
            dt = ExpertisApp.ExecuteTask(Of Global.Cyrinex.Expertis.Engine.Filter, DataTable)(AddressOf DatosSistema.DevuelveUsuariosBD, New Global.Cyrinex.Expertis.Engine.Filter)
            Grid.Columns("IDUsuario").DropDown.SetDataBinding(dt, String.Empty)
            Grid.Actions.Add("Ver Operario", AddressOf AccionVerOperario, ExpertisApp.GetIcon("businessman.ico", Nothing))
        End If
    End Sub

    Private Sub AccionVerOperario()
        ' An empty operator on the current row makes the action do nothing.
        If Length(Grid.GetValue("IDOperario")) > 0 Then
            ExpertisApp.OpenForm("RHOPER", New FilterItem("IDOperario", FilterOperator.Equal, Grid.GetValue("IDOperario")), Nothing, Nothing)
        End If
    End Sub

    Private Sub CIOperarioPermisos_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Applied before each query runs, so the grid shows only rows for the selected operator.
        e.Filter.Add("IdOperario", FilterOperator.Equal, advOperario.Value)
    End Sub


End Class
