' Keeps a grid of entity-to-counter assignments, filtered by the entity chosen in the combo, with
' at most one default counter per entity. Loading fills the combo and the grid's entity value list
' from one entity table and adds an action that opens the current row's counter. Before a grid
' record is added or updated, other default rows of its entity are unmarked. Before saving, the
' user is warned about entities that would be left with no default. Option Compare Text makes
' string comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI

Public Class CIContadorEntidad
    Inherits CIMnto

	Private Sub CIContadorEntidad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' One fetched table feeds both the combo and the column's value list, so both offer the
		' same entities.
		Dim dtEntidades As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf EntidadContador.ObtenerEntidades, New Object())

		Me.cboEntidad.SetDataBinding(dtEntidades, String.Empty)

		With Me.Grid.Columns("Entidad")
			.ValueList.PopulateValueList(dtEntidades.DefaultView, "Entidad", "Entidad")
		End With

		Me.Grid.Columns("Predeterminado").DefaultValue = False
		Me.Grid.Actions.Add("Abrir Contador", AddressOf CargarContador, ExpertisApp.GetIcon("", Nothing))
	End Sub

	Private Sub CargarContador()
		' Opens the counter form only when the current row has a counter id, filtered to that id.
		If Length((Me.Grid.GetValue("IDContador"))) > 0 Then

			ExpertisApp.OpenForm("MCONT", New FilterItem("IDContador", FilterOperator.Equal, Me.Grid.GetValue("IDContador")), Nothing, Nothing)
		End If
	End Sub

	Private Sub CIContadorEntidad_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
		e.Filter.Add("Entidad", FilterOperator.Equal, Me.cboEntidad.Text, FilterType.String)
	End Sub

	Private Sub CIContadorEntidad_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
		' New rows default to the entity being shown, so added rows match the current filter.
		Me.Grid.Columns("Entidad").DefaultValue = Me.cboEntidad.Text
	End Sub

	Private Sub CIContadorEntidad_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
		Try
			Dim bCheck As Boolean
			Dim entidad As String
			Dim mensaje As String = String.Empty
			Dim dt As DataTable = Me.Grid.DataSource
			If Not dt Is Nothing Then
				If dt.Rows.Count > 0 Then
					Dim dr As DataRow
					For Each dr In dt.Rows
						bCheck = False
						' Rows added since loading have no original version, so they are never
						' checked.
						If dr.HasVersion(DataRowVersion.Original) Then
							' Only a row that was originally default and is now deleted or
							' unchecked can leave its entity without a default.
							If dr("Predeterminado", DataRowVersion.Original) = True Then
								'Estado Eliminado o Modificado a No predeterminado
								If dr.RowState = DataRowState.Deleted Then
									bCheck = True
								ElseIf dr.RowState = DataRowState.Modified And dr("Predeterminado") = False Then
									bCheck = True
								End If
							End If
						End If
						If bCheck Then
							entidad = dr("Entidad", DataRowVersion.Original).ToString
							' Select skips deleted rows, so the row itself never counts. Example:
							' entity A had default row X; X is unchecked and no other A row has
							' Predeterminado=1, so the message gains a line with "- A".
							If Not OtroPredeterminado(entidad) Then
								If mensaje.Length > 0 Then mensaje += vbCrLf
								mensaje += vbTab & "- " & entidad
							End If
						End If
					Next
				End If
			End If

			If mensaje.Length > 0 Then
				Dim result As DialogResult
				result = ExpertisApp.GenerateMessage( _
				  "Las siguientes entidades quedarán sin contador predeterminado:| | |¿Desea continuar?", _
				  MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf, mensaje, vbCrLf)

				' Answering No cancels the save and keeps the pending changes.
				If result = DialogResult.No Then
					e.Cancel = True
				End If
			End If
		Catch ex As Exception
			' Any error cancels the update and shows the exception text.
			e.Cancel = True
			ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Hand)
		End Try
	End Sub

	Private Function OtroPredeterminado(ByVal entidad As String) As Boolean
		Dim dt As DataTable = Me.Grid.DataSource

		' Quotes are doubled so the filter stays valid, e.g. O'Neil becomes 'O''Neil'.
		Dim DataRows() As DataRow = dt.Select(String.Format("Entidad='{0}' AND Predeterminado=1", Replace(entidad, "'", "''")))

		If DataRows.GetLength(0) > 0 Then
			Return True
		Else
			Return False
		End If
	End Function

	Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
		Select Case e.Column.Key.ToUpper
			Case "IDCONTADOR"
				' Entidad and IDContador are editable only while Grid.Row is -1. On any other row
				' the edit is cancelled and the ellipsis button hidden.
				If Me.Grid.Row <> -1 Then e.Cancel = True

				If e.Cancel Then
					e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
				Else
					e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
				End If

			Case "ENTIDAD"
				If Me.Grid.Row <> -1 Then e.Cancel = True
		End Select
	End Sub

	Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
		ActualizarPredeterminado()
	End Sub

	Private Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord
		ActualizarPredeterminado()
	End Sub

	Private Sub ActualizarPredeterminado()
		' Acts only when the row is default and has both an entity and a counter.
		If Me.Grid.GetValue("Predeterminado") = True AndAlso _
		  (((Me.Grid.GetValue("Entidad")).ToString).Length > 0 And _
		   ((Me.Grid.GetValue("IDContador")).ToString).Length > 0) Then
			Dim entidad, IDContador As String

			entidad = (Me.Grid.GetValue("Entidad")).ToString
			IDContador = (Me.Grid.GetValue("IDContador")).ToString

			Dim dt As DataTable = Me.Grid.DataSource
			If Not dt Is Nothing Then
				If dt.Rows.Count > 0 Then
					Dim DataRows() As DataRow = dt.Select(String.Format("Entidad='{0}' AND Predeterminado=1", Replace(entidad, "'", "''")))

					If DataRows.GetLength(0) > 0 Then
						Dim i As Integer
						For i = 0 To DataRows.GetUpperBound(0)
							' Example: entity A has counters C1 (default) and C2; marking C2
							' default sets C1's Predeterminado to False. Because of Option Compare
							' Text, ids differing only in case count as equal.
							If DataRows(i).Item("IDContador").ToString <> IDContador Then DataRows(i).Item("Predeterminado") = False
						Next
					End If
				End If
			End If
		End If
	End Sub
End Class
