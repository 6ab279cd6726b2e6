' Lists journal entry notes filtered by note number range, entry number range, posting date range,
' fiscal year, account and auditing user. On load the filters are reset, the user list is filled,
' the year defaults to the one returned for today, three grid actions are registered and the query
' runs; every query passes through AplicarFiltros. Each grid row is styled by a lookup of linked
' documents and gets an icon by whether its note text is empty, and clicking the text button opens
' the note read-only. The three document actions copy the current row into a one-row table and
' pass it to a shared document handler.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class CIMntoNotasAsientos

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Default fiscal year fetched in LoadDatos; LimpiarFiltros copies it back to the year control,
	''' so a reset before LoadDatos runs leaves the year empty.
	''' </summary>
	Private MstrEjercicio As String

	Private Sub LoadDatos()
		' Runs before MstrEjercicio is fetched, so the year it restores here is still empty; the
		' next lines set the real default.
		LimpiarFiltros()
        Me.CmbUsuario.DataSource = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf Cyrinex.Expertis.Business.General.DatosSistema.DevuelveUsuariosBD, New Filter)
		MstrEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Cyrinex.Expertis.Business.Financiero.EjercicioContable.Predeterminado, Today)
		AdvEjercicio.Value = MstrEjercicio
		AdvEjercicio.Text = MstrEjercicio

		LoadGridActions()
	End Sub

	Private Sub LoadGridActions()
		Grid.Actions.Add("Alta Documentos", New ActionProcedure(AddressOf AltaDocumentosGD), ExpertisApp.GetIcon("document_add.ico", Nothing))
		Grid.Actions.Add("Vincular Documentos", New ActionProcedure(AddressOf VincularDocumentosGD), ExpertisApp.GetIcon("document_into.ico", Nothing))
		Grid.Actions.Add("Documentos Relacionados", New ActionProcedure(AddressOf DocumentosRelacionadosGD), ExpertisApp.GetIcon("document_view.ico", Nothing))
	End Sub

	Private Sub AltaDocumentosGD()
		' Clone copies only the schema, giving an empty table with the grid's columns. The Select
		' doubles single quotes so an account such as O'N becomes 'O''N' in the expression, and
		' only the first matching row is copied.
		Dim dtDocumentos As DataTable = DirectCast(Grid.DataSource, DataTable).Clone
		Dim arr() As DataRow = DirectCast(Grid.DataSource, DataTable).Select("IDCContable = '" & Replace(Grid.GetValue("IDCContable") & String.Empty, "'", "''") & "'")
		dtDocumentos.Rows.Add(arr(0).ItemArray)

		Dim Gestion As New Cyrinex.Expertis.Application.ERP.GlobalActions.ClsAltaDocumentosGD
		Gestion.AltaDocumentos("DiarioContable", dtDocumentos)
		' Re-runs the query so row styling picks up the documents just added; the link and view
		' actions do not refresh.
		Me.Execute()
	End Sub

	Private Sub DocumentosRelacionadosGD()
		Dim dtDocumentos As DataTable = DirectCast(Grid.DataSource, DataTable).Clone
		Dim arr() As DataRow = DirectCast(Grid.DataSource, DataTable).Select("IDCContable = '" & Replace(Grid.GetValue("IDCContable") & String.Empty, "'", "''") & "'")
		dtDocumentos.Rows.Add(arr(0).ItemArray)

		Dim Gestion As New Cyrinex.Expertis.Application.ERP.GlobalActions.clsDocusRelacionadosGD
		Gestion.DocumentosRelacionados("DiarioContable", dtDocumentos)
	End Sub

	Private Sub VincularDocumentosGD()
		Dim dtDocumentos As DataTable = DirectCast(Grid.DataSource, DataTable).Clone
		Dim arr() As DataRow = DirectCast(Grid.DataSource, DataTable).Select("IDCContable = '" & Replace(Grid.GetValue("IDCContable") & String.Empty, "'", "''") & "'")
		dtDocumentos.Rows.Add(arr(0).ItemArray)

		Dim Gestion As New Cyrinex.Expertis.Application.ERP.GlobalActions.clsVinculaDocumentoGD
		Gestion.VinculaDocumentos("DiarioContable", dtDocumentos)
	End Sub

	''' <summary>
	''' ByRef lets the added conditions reach the query that raised QueryExecuting. Ranges use
	''' inclusive bounds on both ends.
	''' </summary>
	Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
		e.Filter.Add("NumeroTexto", FilterOperator.GreaterThanOrEqual, NtbNumNotaDesde.Value)
		e.Filter.Add("NumeroTexto", FilterOperator.LessThanOrEqual, NtbNumNotaHasta.Value)
		e.Filter.Add("NAsiento", FilterOperator.GreaterThanOrEqual, NtbAsientoDesde.Value)
		e.Filter.Add("NAsiento", FilterOperator.LessThanOrEqual, NtbAsientoHasta.Value)
		e.Filter.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, ClbFechaApunteDesde.Value)
		e.Filter.Add("FechaApunte", FilterOperator.LessThanOrEqual, ClbFechaApunteHasta.Value)
		e.Filter.Add("IDEjercicio", FilterOperator.Equal, AdvEjercicio.Value)
		e.Filter.Add("IDCContable", FilterOperator.Equal, AdvCContable.Value)
		e.Filter.Add("UsuarioAudi", FilterOperator.Equal, CmbUsuario.Text)
	End Sub

	Private Sub LimpiarFiltros()
		NtbNumNotaDesde.Value = Nothing
		NtbNumNotaDesde.Text = String.Empty
		NtbNumNotaHasta.Value = Nothing
		NtbNumNotaHasta.Text = String.Empty
		NtbAsientoDesde.Value = Nothing
		NtbAsientoHasta.Value = Nothing
		NtbAsientoHasta.Text = String.Empty
		ClbFechaApunteDesde.Value = Nothing
		ClbFechaApunteDesde.Text = String.Empty
		ClbFechaApunteHasta.Value = Nothing
		ClbFechaApunteHasta.Text = String.Empty
		AdvEjercicio.Value = MstrEjercicio
	End Sub

	Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
		With Grid
			Select Case .HitTest
				Case Janus.Windows.GridEX.GridArea.Cell
					Dim Column As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
					If Not Column Is Nothing Then
						Select Case Column.Key
							Case "btnTexto"
								Dim dlgNota As New FrmNotasAsientos
								dlgNota.ModoVentana = FrmNotasAsientos.Modos.SoloLectura
								' Nz turns null cells into 0 or an empty string, so a row without
								' a note opens as note 0 with blank user and text.
								dlgNota.NumeroNota = CInt(Nz(.GetValue("NumeroTexto"), 0))
								dlgNota.UsuarioNota = CStr(Nz(.GetValue("UsuarioAudi"), String.Empty))
								dlgNota.TextoNota = CStr(Nz(.GetValue("Texto"), String.Empty))
								dlgNota.ShowDialog()
						End Select
					End If
			End Select
		End With
	End Sub

	''' <summary>
	''' Runs for each row as it is drawn, so CheckDocsGD queries the database once per visible row.
	''' </summary>
	Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
		If CheckDocsGD(e.Row) Then
			e.Row.RowStyle = Grid.FormatStyles.Item("FmtConDocumentos")
		Else
			e.Row.RowStyle = Nothing
		End If

		' ImageIndex 1 marks rows whose note text is non-empty; 0 marks rows without text.
		If Length(e.Row.Cells("Texto").Value) > 0 Then
			e.Row.Cells("Texto").ImageIndex = 1
		Else
			e.Row.Cells("Texto").ImageIndex = 0
		End If
	End Sub

	''' <summary>
	''' Returns true when vCIDocumentosConAlgunValor has a row for entity DiarioContable whose key
	''' matches this grid row. For each primary key column it ORs five clauses, one per slot j,
	''' requiring Campoj to equal the column name and Valorj the row's value; with key IDApunte = 7
	''' a match is Campo1 = 'IDApunte' and Valor1 = '7', or the same in any slot up to 5.
	''' </summary>
	Private Function CheckDocsGD(ByVal GrdRow As Janus.Windows.GridEX.GridEXRow) As Boolean

		Dim dt As DataTable
		Dim f As New Filter
		f.Add("Entidad", FilterOperator.Equal, "DiarioContable")

		Dim B As New DataEngine
		Dim dtAux As DataTable = B.GetPrimaryKey("DiarioContable")
		' The grid must expose a cell for every primary key column, read by the same column name.
		Dim dr As DataRow = dtAux.NewRow
		Dim Col As DataColumn
		For Each Col In dtAux.Columns
			dr(Col.ColumnName) = GrdRow.Cells(Col.ColumnName).Value
		Next Col
		dtAux.Rows.Add(dr)
		Dim f2 As New Filter(FilterUnionOperator.Or)
		Dim frow As DataRow
		For Each frow In dtAux.Rows
			Dim Col2 As DataColumn
			For Each Col2 In dtAux.Columns
				Dim j As Integer = 1
				For j = 1 To 5
					Dim f3 As New Filter
					f3.Add("Campo" & j, FilterOperator.Equal, Col2.ColumnName)
					f3.Add("Valor" & j, FilterOperator.Equal, CStr(frow(Col2.ColumnName)))
					f2.Add(f3)
				Next
			Next Col2
		Next frow
		f.Add(f2)

		dt = New DataEngine().Filter("vCIDocumentosConAlgunValor", f, Nothing, Nothing, False, False)

		If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
			Return True
		End If
		Return False
	End Function

	Private Sub CIMntoNotasAsientos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		LoadDatos()
		Execute()
	End Sub

	''' <summary>
	''' Restricts the account search to the selected fiscal year when one is set.
	''' </summary>
	Private Sub AdvCContable_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvCContable.SetPredefinedFilter
		If Length(AdvEjercicio.Value) > 0 Then
			e.Filter.Add("IDEjercicio", FilterOperator.Equal, AdvEjercicio.Value)
		End If
	End Sub

	Private Sub CIMntoNotasAsientos_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
		AplicarFiltros(e)
	End Sub

    ''' <summary>
    ''' Clearing the filters restores the default year from MstrEjercicio.
    ''' </summary>
    Private Sub CIMntoNotasAsientos_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub
End Class
End Namespace
