' Editable grid over the country master table tbMaestroPais, loaded when the form opens. Saving
' renames the table to Pais and passes it to ActualizarDatosEntidad, and a save or a cancel
' triggers the Requery control. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Public Class FwPais

#Region "Eventos del Formulario"

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDPais"
                ' IDPais can be typed only on the new-item row, where Grid.Row is -1. Editing it
                ' on any existing row is cancelled.
                e.Cancel = (Grid.Row <> -1)
            Case "Extranjero", "CEE"
                ' Rows flagged CanariasCeutaMelilla keep their Extranjero and CEE columns
                ' read-only.
                If Grid.GetValue("CanariasCeutaMelilla") = True Then
                    e.Cancel = True
                End If
        End Select
    End Sub

	Private Sub FwPais_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Dim BE As New Engine.BE.DataEngine
		Dim Dt As DataTable = BE.Filter("tbMaestroPais")
		BindEditEvents(Dt)
		Grid.DataSource = Dt

	End Sub

	Private Sub FwPais_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
		Dim Dt As DataTable = Grid.DataSource
		Dim ObjFichero As New Business.Ficheros.FicherosModelo
		Dt.TableName = "Pais"
		ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.Ficheros.FicherosModelo.ActualizarDatosEntidad, Dt)
		' Clicking Requery through code reloads the grid after the save.
		Requery.InvokeOnClick()
	End Sub

	Private Sub FwPais_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordCanceled
		Requery.InvokeOnClick()
	End Sub

#End Region

End Class
