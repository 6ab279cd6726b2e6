' Maintenance grid for harvests. A "Crear Vendimia" form action asks the business layer for the
' last harvest number, seeds a creation dialog with it, and reloads the grid when that dialog
' returns OK. The Vtos button column opens a dialog filtered to the selected row's harvest.
' Reports are filtered the same way, by the current row's Vendimia value.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Bodega

Public Class BdgVendimia
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Private Sub jsGrid_RecordUpdated(ByVal sender As System.Object, ByVal e As EventArgs) Handles Grid.RecordUpdated
        ' Redraws the grid after each saved record so the displayed values are up to date.
        Me.Grid.Refresh()
    End Sub

    Private Sub CrearVendimia()
        Dim dt As DataTable = Me.Grid.DataSource
        ' UltimaVendimia takes an Object argument, so a fresh empty object is passed only to fill
        ' that slot.
        Dim lastVendimia As Integer = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVendimia.UltimaVendimia, New Object)
        Dim f As frmVendimiaCrear = New frmVendimiaCrear
        f.Vendimia = lastVendimia
        ' The data is reloaded only when the dialog reports OK, and the form is disposed after
        ' either result.
        If f.ShowDialog = DialogResult.OK Then
            Me.RetrieveData()
        End If
        f.Dispose()
    End Sub


    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormActions.Add("Crear Vendimia", New ActionProcedure(AddressOf Me.CrearVendimia))
        With Me.Grid
            ' Each entry maps a lookup entity and its key field to a grid column. The T and B
            ' article and tariff columns share the same lookup.
            .AdvSearchColumns.Add("Articulo", "IDArticuloT", "IDArticulo")
            .AdvSearchColumns.Add("Articulo", "IDArticuloB", "IDArticulo")
            .AdvSearchColumns.Add("BdgTarifa", "IDTarifaT", "IDTarifa")
            .AdvSearchColumns.Add("BdgTarifa", "IDTarifaB", "IDTarifa")
            ' Assigns the collection back through the property once all four entries are added.
            .AdvSearchColumns = .AdvSearchColumns
        End With
    End Sub

    Private Sub GridColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        Dim columnKey As String = e.Column.Key
        Select Case columnKey
            Case "Vtos"
                ' The DBNull check comes first because assigning DBNull to an Integer would throw.
                ' A harvest of zero or less opens nothing.
                If Not IsDBNull(Me.Grid.GetValue("Vendimia")) Then
                    Dim idVendimia As Integer = Me.Grid.GetValue("Vendimia")
                    If idVendimia > 0 Then
                        Dim f As New frmVendimiaVtos
                        f.FilterCriteria = New NumberFilterItem("Vendimia", FilterOperator.Equal, idVendimia)
                        f.ShowDialog()
                        f.Dispose()
                    End If
                End If
        End Select
    End Sub

    Private Sub BdgVendimia_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles MyBase.SetReportSelectionCriteria
        Dim f As New Cyrinex.Expertis.Engine.Filter
        f.Add("Vendimia", CInt(Me.Grid.GetValue("Vendimia")))
        e.Filter.Add(f)
    End Sub
End Class
