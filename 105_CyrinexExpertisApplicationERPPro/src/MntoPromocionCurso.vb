' Maintains the list of promotions flagged PromocionGeneral and the Orden that ranks them. Load
' and the predefined-filter handler limit both the query and the grid to flagged promotions.
' Saving bypasses the grid's own update: RecordUpdating writes changes straight to
' PromocionCabecera, cancels the standard save and requeries. Adding a row proposes the next
' Orden, and EditingCell decides which cells can be edited on new and existing rows.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel
Imports Janus.Windows.GridEX

Public Class MntoPromocionCurso

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub MntoPromocionCurso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same filter serves as the form criteria and the grid filter, and the FilterCondition
        ' hides unflagged rows on screen. Defaulting PromocionGeneral to True keeps newly entered
        ' rows visible under that condition.
        Dim fil As New Filter
        fil.Add("PromocionGeneral", FilterOperator.Equal, True)
        Me.FilterCriteria = fil
        Me.Grid.Filter.Add(fil)
        Me.Grid.RootTable.FilterCondition = New Janus.Windows.GridEX.GridEXFilterCondition(Me.Grid.Columns("PromocionGeneral"), Janus.Windows.GridEX.ConditionOperator.Equal, True)
        Me.Grid.Columns("PromocionGeneral").DefaultValue = True
    End Sub

    Private Sub MntoPromocionCurso_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter

        e.Filter.Add(New BooleanFilterItem("PromocionGeneral", True))
    End Sub

    Private Sub MntoPromocionCurso_BusinessCalled(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        'capturamos el mensaje de error para mostrarlo
        If Not IsNothing(e.Data) AndAlso CType(e.Data, Dictionary(Of String, Object)).ContainsKey("MsgPromocionExiste") Then
            ExpertisApp.GenerateMessage(CType(e.Data("MsgPromocionExiste"), String), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub MntoPromocionCurso_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        Dim businessPromocionCabecera As New Cyrinex.Expertis.Business.Negocio.PromocionCabecera
        Dim dv As DataTable = Me.Grid.DataSource
        Dim dtClon As DataTable = dv.GetChanges(DataRowState.Added Or DataRowState.Modified)
        Dim newRow As DataRow
        Dim dtCurso As DataTable
        Dim deleteRow As DataRow
        Dim dtCursoBorrar As DataTable
        If Not dtClon Is Nothing Then
            If dtClon.Rows.Count > 0 Then
                For Each newRow In dtClon.Select
                    ' Each added or modified grid row is matched to its PromocionCabecera record
                    ' by IDPromocion. The first match takes the grid's Orden, and only an added
                    ' row also gets PromocionGeneral set to True, which is how a promotion joins
                    ' this list.
                    dtCurso = businessPromocionCabecera.Filter(New FilterItem("IDPromocion", FilterOperator.Equal, newRow("IDPromocion")), Nothing, Nothing)
                    If newRow.RowState = DataRowState.Added Then
                        dtCurso.Rows(0)("PromocionGeneral") = True
                    End If
                    dtCurso.Rows(0)("Orden") = newRow("Orden")
                    businessPromocionCabecera.Update(dtCurso)
                Next
            End If
        End If

        Dim changeDeleteTable As System.Data.DataTable = dv.GetChanges(DataRowState.Deleted)
        If Not changeDeleteTable Is Nothing Then
            If changeDeleteTable.Rows.Count > 0 Then
                ' RejectChanges brings the deleted rows back so their IDPromocion values can be
                ' read. Deleting never removes the header: it clears PromocionGeneral and resets
                ' Orden to 0, which drops the promotion from the list.
                changeDeleteTable.RejectChanges()
                For Each deleteRow In changeDeleteTable.Select()
                    dtCursoBorrar = businessPromocionCabecera.Filter(New FilterItem("IDPromocion", FilterOperator.Equal, deleteRow("IDPromocion")), Nothing, Nothing)
                    dtCursoBorrar.Rows(0)("PromocionGeneral") = False
                    dtCursoBorrar.Rows(0)("Orden") = 0
                    businessPromocionCabecera.Update(dtCursoBorrar)
                Next
            End If
        End If
        ' The standard update is cancelled because the changes have already been written through
        ' the business object. NewList plus Requery then reloads the grid from stored data.
        e.Cancel = True
        Me.RecordsState = RecordsState.NewList
        Me.Requery.InvokeOnClick()
    End Sub

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Grid.AddingRecord
        Dim Numero As Integer
        If Me.Grid.RecordCount > 0 Then
            ' The next Orden is the highest existing Orden plus one, so orders 1, 3 and 7 give 8.
            ' When the grid is empty, Orden stays unset.
            Numero = CType(CType(Me.Grid.DataSource, DataTable).Select("", "Orden DESC")(0)("Orden"), Integer)
            Me.Grid.SetValue("Orden", Numero + 1)
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' Grid.Row -1 is the new-record row. Orden can be edited only on existing rows.
        ' IDPromocion can be edited only on the new row, which is the only place its image button
        ' appears.
        Select Case e.Column.Key
            Case "Orden"
                e.Cancel = (Me.Grid.Row = -1)
            Case "IDPromocion"
                If Me.Grid.Row = -1 Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                Else
                    e.Cancel = True
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
        End Select
    End Sub

#End Region

End Class
