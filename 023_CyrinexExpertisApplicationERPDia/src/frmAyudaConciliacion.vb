' Shows a grid of bank reconciliation help rows for one fiscal year, ledger account and entry, and
' saves the user's edits when the form closes. The caller sets IDEjercicio, IDCContable and
' IDApunte before the form loads. On Load these values become the grid's column defaults and the
' filter for its query. On Closing, added or modified rows are validated and updated, and deleted
' rows are passed to Delete, all through one AyudaConciliacionBancaria instance.
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
	Public Class frmAyudaConciliacion
		Inherits Cyrinex.Expertis.Engine.UI.FormBase

		' Datos de configuración del grid
		Private mstrIDEjercicio As String
		Private mstrIDCContable As String
		Private mlngIdApunte As Long

		Public Sub New()
			MyBase.New()
			InitializeComponent()
		End Sub

#Region " Propiedades "

		Public WriteOnly Property IDEjercicio() As String
			Set(ByVal Value As String)
				mstrIDEjercicio = Value
			End Set
		End Property

		Public WriteOnly Property IDCContable() As String
			Set(ByVal Value As String)
				mstrIDCContable = Value
			End Set
		End Property

		Public WriteOnly Property IDApunte() As Long
			Set(ByVal Value As Long)
				mlngIdApunte = Value
			End Set
		End Property
#End Region

#Region " Eventos "

		Private Sub frmAyudaConciliacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			ConfigurarGrid()
			RefrescarGrid()
		End Sub

#End Region

#Region " Métodos Privados "

		'Configuración del grid
		'-----------------------------------------------------------------------
		Private Sub ConfigurarGrid()
			With jngAyudaConciliacion
				.Columns("IDEjercicio").DefaultValue = mstrIDEjercicio
				.Columns("CContable").DefaultValue = mstrIDCContable
				If mlngIdApunte > 0 Then
					.Columns("IdDiario").DefaultValue = mlngIdApunte
				End If
			End With
		End Sub

		''' <summary>
		''' Adds one Equal item for each field that has a value, so with a year and account set and
		''' entry 0 the filter has two items; these are the columns ConfigurarGrid defaults, so new
		''' rows match the filter.
		''' </summary>
		Private Function ConstruirFiltroGrid() As Expertis.Engine.Filter
			Dim fltDatos As New Filter
			' El Id del diario
			If mlngIdApunte <> 0 Then
				fltDatos.Add(New NumberFilterItem("IdDiario", FilterOperator.Equal, mlngIdApunte))
			End If
			' El ejercicio
			If Len(mstrIDEjercicio) > 0 Then
				fltDatos.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrIDEjercicio))
			End If
			' La Cuenta contable
			If mstrIDCContable.Length > 0 Then
				fltDatos.Add(New StringFilterItem("CContable", FilterOperator.Equal, mstrIDCContable))
			End If
			Return fltDatos
		End Function

		Private Sub RefrescarGrid()
			Dim fltDatos As Expertis.Engine.Filter = ConstruirFiltroGrid()
			With jngAyudaConciliacion
				.RequeryManually = True
				.ReQuery(fltDatos)
			End With
		End Sub

#End Region

		Private Sub frmAyudaConciliacion_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
			Dim dt As DataTable = jngAyudaConciliacion.DataSource
			If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
				Dim bp As AyudaConciliacionBancaria
				Dim dtAux As DataTable
				bp = New AyudaConciliacionBancaria
				' Added and modified rows are copied together so one Validate call checks them
				' before Update.
				dtAux = dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
				If dtAux IsNot Nothing AndAlso dtAux.Rows.Count > 0 Then
					dtAux.TableName = "AyudaConciliacionBancaria"
					bp.Validate(dtAux)
					bp.Update(dtAux)
				End If
				dtAux = dt.GetChanges(DataRowState.Deleted)
				If dtAux IsNot Nothing AndAlso dtAux.Rows.Count > 0 Then
					' A deleted DataRow's values cannot be read, so the copy's rows are restored
					' to their original values before being passed to Delete.
					dtAux.RejectChanges()
					dtAux.TableName = "AyudaConciliacionBancaria"
					bp.Delete(dtAux)
				End If
			End If
		End Sub
	End Class
End Namespace
