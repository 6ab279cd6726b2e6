' Edits a risk valuation matrix where each consequence level from GridConsecuencia is a row, each
' probability level from GridProbabilidad is a column, and each cell holds an evaluation taken
' from GridEvaluacion's table. On load, the dropdown is built first, then the matrix columns, then
' the matrix rows, because the columns use the dropdown and the rows fill the table the columns
' create. Cell edits go into mdtRiesgoValoracion, one row per consequence and probability pair.
' UpdateData sends that table, together with the changes of the three side tables, in one task and
' then rebuilds the matrix. Option Compare Text makes string comparisons here case-insensitive, so
' a key such as "IdConsecuencia" matches the "IDConsecuencia" column.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business

Public Class MntoValoracionEvaluacionRiegos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Forms Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub


#End Region

	''' <summary>
	''' Display table behind Grid, recreated by ADDColumnsGrid with two fixed columns plus one text
	''' column per probability ID; it is only shown, never sent to UpdateValoracion.
	''' </summary>
	Private mdtGrid As DataTable
	''' <summary>
	''' Valuation rows holding IDConsecuencia, IDProbabilidad and IDEvaluacion, filled by
	''' CargarDatos and edited by Grid_UpdatingCell; it stays Nothing until a non-empty consequence
	''' table has been loaded.
	''' </summary>
	Private mdtRiesgoValoracion As DataTable
	''' <summary>
	''' Evaluation dropdown shared by every probability column, so it has to exist before
	''' ADDColumnsGrid runs.
	''' </summary>
	Private mdropEvaluaciones As GridEXDropDown

	Private Sub MntoValoracionEvaluacionRiegos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		If Not Me.DesignMode Then
			LoadFormatStyles()
			' Runs before LoadGrid and CargarDatos, which both read the DataSource tables of the
			' side grids.
			Me.GotoRecord(Nothing, Nothing, Nothing)
			LoadGrid()
			CargarDatos()
			LoadConfigToolbar()
		End If
	End Sub

	Private Sub LoadConfigToolbar()
		ToolBar.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
		ToolBar.Commands("Requery").Enabled = Janus.Windows.UI.InheritableBoolean.True
	End Sub

	Private Sub LoadFormatStyles()

		' Runs before the grids are filled, since both FormattingRow handlers look up styles in
		' GridEvaluacion.FormatStyles.
		GridFormatStyle.CrearFormatos(Me.GridEvaluacion, GridFormatStyle.TipoFormato.Color, True)
	End Sub

	Private Sub LoadGrid()
		' Order matters: LoadCombo builds the dropdown that ADDColumnsGrid attaches to each
		' probability column.
		ConfigGrid()
		LoadCombo()
		ADDColumnsGrid()
	End Sub

	Private Sub ConfigGrid()
		' Matrix rows come only from consequence levels, so rows can't be added or deleted here,
		' and with sorting off they keep the order of the consequence table.
		Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
		Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False

		Grid.AutomaticSort = False
	End Sub


	Private Sub LoadCombo()
		' Binds the same table instance that GridEvaluacion shows; a cell displays Nivel but
		' stores IdEvaluacion.
		Dim dtEvaluaciones As DataTable = Me.GridEvaluacion.DataSource
		mdropEvaluaciones = New GridEXDropDown()
		mdropEvaluaciones.SetDataBinding(dtEvaluaciones, "")
		mdropEvaluaciones.DisplayMember = "Nivel"
		mdropEvaluaciones.ValueMember = "IdEvaluacion"
		mdropEvaluaciones.RetrieveStructure()
		' RetrieveStructure makes one column per field; only the ID and the level stay visible.
		For Each oCol As GridEXColumn In mdropEvaluaciones.Columns
			If oCol.Key = "IdEvaluacion" Then
				oCol.Width = 70
				oCol.Caption = "Evaluación"
			ElseIf oCol.Key = "Nivel" Then
				oCol.Width = 130
				oCol.Caption = "Nivel Evaluación"
			Else
				oCol.Visible = False
			End If

		Next
	End Sub

	Private Sub ADDColumnsGrid()
		' Drops the old columns and the old table with its rows, so CargarDatos has to run
		' afterwards to refill it.
		Me.Grid.Columns.Clear()
		mdtGrid = New DataTable


		' Hidden key that Grid_UpdatingCell reads to know which consequence the edited row stands
		' for.
		mdtGrid.Columns.Add("IDConsecuencia", GetType(String))
		Me.Grid.Columns.Add("IDConsecuencia", ColumnType.Text)
		Me.Grid.Columns("IDConsecuencia").Visible = False

		mdtGrid.Columns.Add("NivelConsecuencia", GetType(String))
		Me.Grid.Columns.Add("NivelConsecuencia", ColumnType.Text)
		Me.Grid.Columns("NivelConsecuencia").Caption = "Consecuencias / Probabilidades"
		Me.Grid.Columns("NivelConsecuencia").Width = 200
		Me.Grid.Columns("NivelConsecuencia").EditType = EditType.NoEdit

		' Each column key is an IDProbabilidad, which Grid_UpdatingCell reads back as the
		' probability of an edited cell; probabilities P1 and P2 give columns IDConsecuencia,
		' NivelConsecuencia, P1 and P2.
		Dim dtProbabilidad As DataTable = Me.GridProbabilidad.DataSource

		Dim IdProbabilidad As String
		For Each dr As DataRow In dtProbabilidad.Rows
			IdProbabilidad = CStr(dr("IDProbabilidad"))
			mdtGrid.Columns.Add(IdProbabilidad, GetType(String))
			Grid.Columns.Add(IdProbabilidad, ColumnType.Text)
			Grid.Columns(IdProbabilidad).Caption = dr("Nivel")
			Grid.Columns(IdProbabilidad).DropDown = mdropEvaluaciones
			Grid.Columns(IdProbabilidad).EditType = EditType.DropDownList
			Grid.Columns(IdProbabilidad).HeaderAlignment = TextAlignment.Near
			Grid.Columns(IdProbabilidad).TextAlignment = TextAlignment.Near
		Next
	End Sub


	Private Sub CargarDatos()

		Dim dtConsecuencia As DataTable = Me.GridConsecuencia.DataSource


		' With no consequence rows, mdtRiesgoValoracion is not reloaded and mdtGrid is bound with
		' whatever rows it already holds.
		If Not IsNothing(dtConsecuencia) AndAlso dtConsecuencia.Rows.Count > 0 Then

			Dim dtProbabilidad As DataTable = Me.GridProbabilidad.DataSource

			mdtRiesgoValoracion = New RHRiesgoValoracion().Filter(CType(Nothing, IFilter), Nothing, Nothing)

			mdtGrid.Rows.Clear()

			' One view serves every pair, with its RowFilter recomposed per cell; a default
			' DataView leaves out deleted rows.
			Dim dvDatosEvaluacion As New DataView(mdtRiesgoValoracion)
			Dim drNewGrid As DataRow
			Dim f As Filter

			For Each drConsecuencia As DataRow In dtConsecuencia.Rows
				drNewGrid = mdtGrid.NewRow
				drNewGrid("IDConsecuencia") = drConsecuencia("IDConsecuencia")
				drNewGrid("NivelConsecuencia") = CStr(drConsecuencia("Nivel")).ToUpper
				For Each drProbabilidad As DataRow In dtProbabilidad.Rows
					f = New Filter
					f.Add(New StringFilterItem("IDConsecuencia", drConsecuencia("IDConsecuencia")))
					f.Add(New StringFilterItem("IDProbabilidad", drProbabilidad("IDProbabilidad")))

					dvDatosEvaluacion.RowFilter = f.Compose(New AdoFilterComposer)

					' Only the first match fills a cell, and pairs with no row stay empty;
					' consequence C1 "alto", probabilities P1 and P2, and one row (C1, P2, E3)
					' give C1, "ALTO", empty P1, E3 under P2.
					If dvDatosEvaluacion.Count > 0 Then
						drNewGrid(drProbabilidad("IDProbabilidad")) = dvDatosEvaluacion(0).Row("IDEvaluacion")
					End If
				Next

				mdtGrid.Rows.Add(drNewGrid)
			Next
		End If
		Grid.DataSource = mdtGrid
		Grid.Refresh()
	End Sub


	Private Sub MntoValoracionEvaluacionRiegos_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
		ConfigResize()
	End Sub

	Private Sub ConfigResize()
		' The integer width divided by 2 becomes a Double that is converted back with banker's
		' rounding, so width 801 gives 400.5 and then 400.
		Me.GridConsecuencia.Width = Me.Width / 2
	End Sub

	Private Sub MntoEvalCategoriaEmpresa_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating
		' Only first-record and requery actions reload the cells; the columns are not rebuilt here
		' and stay as ADDColumnsGrid last made them.
		Select Case e.Action
			Case DataProviderActions.dpRecordFirst, DataProviderActions.dpRequery
				CargarDatos()
			Case Else
				Exit Sub
		End Select
	End Sub


#Region "GridConsecuencia"

	Private Sub GridConsecuencia_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridConsecuencia.EditingCell
		'No dejamos editar la clave principal si es un registro existente
		Select Case e.Column.Key
			Case "IdConsecuencia"
				' The key can't be edited on a row at a position other than -1 once it holds a
				' value, so it is typed only while empty or on row -1.
				e.Cancel = (Me.GridConsecuencia.Row <> -1) And Length(Me.GridConsecuencia.Value(e.Column.Key)) > 0
		End Select
	End Sub

	Private Sub GridConsecuencia_UpdatingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridConsecuencia.UpdatingCell
		' Marks the form as changed; the row changes themselves stay in the side table and are
		' collected by UpdateData with GetChanges.
		RecordsState = RecordsState.MasterChanged
	End Sub

	Private Sub GridConsecuencia_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridConsecuencia.DeletingRecords
		RecordsState = RecordsState.MasterChanged
	End Sub

#End Region

#Region "GridProbabilidad"

	Private Sub GridProbabilidad_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridProbabilidad.EditingCell
		'No dejamos editar la clave principal si es un registro existente
		Select Case e.Column.Key
			Case "IdProbabilidad"
				' Same key rule as in GridConsecuencia, applied to the probability key.
				e.Cancel = (Me.GridProbabilidad.Row <> -1) And Length(Me.GridProbabilidad.Value(e.Column.Key)) > 0
		End Select
	End Sub

	Private Sub GridProbabilidad_UpdatingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridProbabilidad.UpdatingCell
		RecordsState = RecordsState.MasterChanged
	End Sub

	Private Sub GridProbabilidad_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridProbabilidad.DeletingRecords
		RecordsState = RecordsState.MasterChanged
	End Sub

#End Region

#Region "Grid Principal"

	Private Sub Grid_UpdatingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell

		' Finds the valuation row for the edited cell, taking the consequence from the row's
		' hidden column and the probability from the column key.
		Dim f As New Filter
		f.Add(New StringFilterItem("IDConsecuencia", Me.Grid.Value("IDConsecuencia")))
		f.Add(New StringFilterItem("IDProbabilidad", e.Column.Key))

		Dim dv As New DataView(mdtRiesgoValoracion)
		dv.RowFilter = f.Compose(New AdoFilterComposer)
		' For an existing pair, a value replaces IDEvaluacion and an empty value deletes the row:
		' marked Deleted if it was loaded, removed if it was added since loading, and hidden from
		' later views either way.
		If dv.Count > 0 Then
			If Length(e.Value) > 0 Then
				dv(0).Row("IDEvaluacion") = e.Value
			Else
				dv(0).Row.Delete()
			End If
		Else
			' With no pair yet, only a non-empty value creates a row, so clearing an already empty
			' cell writes nothing.
			If Length(e.Value) > 0 Then
				Dim drConsecuencia As DataRow
				drConsecuencia = mdtRiesgoValoracion.NewRow
				drConsecuencia("IDConsecuencia") = Me.Grid.Value("IDConsecuencia")
				drConsecuencia("IDProbabilidad") = e.Column.Key
				drConsecuencia("IDEvaluacion") = e.Value

				mdtRiesgoValoracion.Rows.Add(drConsecuencia)
			End If
		End If

		' Set even when nothing was written to mdtRiesgoValoracion.
		Me.RecordsState = RecordsState.MasterChanged

	End Sub

	Private Sub Grid_FormattinRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
		' Each probability cell gets the style named "FMT" plus its evaluation ID, so a value E3
		' looks up "FMTE3"; empty cells and the two fixed columns keep their default style.
		If e.Row.RowType = RowType.Record Then
			For Each dc As DataColumn In Me.mdtGrid.Columns
				If dc.ColumnName <> "IDConsecuencia" And dc.ColumnName <> "NivelConsecuencia" Then
					If Length(e.Row.Cells(dc.ColumnName).Value) > 0 Then
						e.Row.Cells(dc.ColumnName).FormatStyle = Me.GridEvaluacion.FormatStyles("FMT" & e.Row.Cells(dc.ColumnName).Value)
					End If
				End If
			Next
		End If
	End Sub

	Private Sub GridEvaluacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridEvaluacion.Click
		' The colour dialog opens only for a click on a cell of the ColorSelector column while a
		' row is current.
		Dim ga As GridArea = Me.GridEvaluacion.HitTest
		Dim gc As GridEXColumn

		If ga = GridArea.Cell Then
			gc = Me.GridEvaluacion.ColumnFromPoint
			If Not IsNothing(gc) Then
				Select Case gc.Key
					Case "ColorSelector"

						If Me.GridEvaluacion.Row <> -1 Then
							Dim ocolor As New System.Windows.Forms.ColorDialog
							If ocolor.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
								'Grabamos el nuevo color
								'----------------------------------------------------------------
								Me.GridEvaluacion.GetRow.BeginEdit()
								' ToWin32 stores the colour as an integer; the BeginEdit and
								' EndEdit around it commit the value to the row.
								Me.GridEvaluacion.Value("Color") = System.Drawing.ColorTranslator.ToWin32(ocolor.Color)
								Me.GridEvaluacion.GetRow.EndEdit()
								'----------------------------------------------------------------
								'Cambiamos el formato y lo mostramos actualizado y refrescamos el color que tiene configurado el grid
								GridFormatStyle.ActualizarFormato(Me.GridEvaluacion, CStr(Me.GridEvaluacion.Value("IdEvaluacion")), ocolor.Color, True)
								'----------------------------------------------------------------
							End If
						End If

				End Select
			End If
		End If
	End Sub


	Private Sub GridEvaluacion_FormattinRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEvaluacion.FormattingRow
		If e.Row.RowType = RowType.Record Then
			' ColorCell takes the style keyed by the row's own evaluation ID, the same key the
			' matrix cells use.
			e.Row.Cells("ColorCell").FormatStyle = Me.GridEvaluacion.FormatStyles("FMT" & e.Row.Cells("IdEvaluacion").Value)
		End If
	End Sub


	Private Sub GridEvaluacion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEvaluacion.EditingCell
		'No dejamos editar la clave principal si es un registro existente
		Select Case e.Column.Key
			Case "IdEvaluacion"
				e.Cancel = (Me.GridEvaluacion.Row <> -1) And Length(Me.GridEvaluacion.Value(e.Column.Key)) > 0
		End Select
	End Sub

	Private Sub GridEvaluacion_UpdatingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridEvaluacion.UpdatingCell
		RecordsState = RecordsState.MasterChanged
	End Sub

	Private Sub GridEvaluacion_DeletingRecord(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowActionCancelEventArgs) Handles GridEvaluacion.DeletingRecord
		If e.Row.RowType = RowType.Record Then
			' Removes the deleted evaluation's style through GridFormatStyle, keyed by its
			' IdEvaluacion.
			GridFormatStyle.EliminarFormato(Me.GridEvaluacion, CStr(e.Row.Cells("IdEvaluacion").Value))
		End If
	End Sub


	Private Sub GridEvaluacion_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridEvaluacion.DeletingRecords
		RecordsState = RecordsState.MasterChanged
	End Sub

#End Region

	Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
		' GetChanges gives Nothing for an unchanged table; each change set is named after its
		' grid's EntityName before being copied.
		Dim dtConsecuencia As DataTable = Me.GridConsecuencia.DataSource.GetChanges
		If Not (dtConsecuencia Is Nothing) Then
			dtConsecuencia.TableName = Me.GridConsecuencia.EntityName
			dtConsecuencia = dtConsecuencia.Copy()
		End If
		Dim dtProbabilidad As DataTable = Me.GridProbabilidad.DataSource.GetChanges
		If Not (dtProbabilidad Is Nothing) Then
			dtProbabilidad.TableName = Me.GridProbabilidad.EntityName
			dtProbabilidad = dtProbabilidad.Copy()
		End If
		Dim dtEvaluacion As DataTable = Me.GridEvaluacion.DataSource.GetChanges
		If Not (dtEvaluacion Is Nothing) Then
			dtEvaluacion.TableName = Me.GridEvaluacion.EntityName
			dtEvaluacion = dtEvaluacion.Copy()
		End If


		' Copy keeps each row's state, so the valuation table goes whole, with its added, modified
		' and deleted rows, or Nothing while no consequence level has been loaded. The other three
		' tables go only as their changes, or Nothing when unchanged.
		Dim oData As RHRiesgoValoracion.datainfoUpdateValoracion = New RHRiesgoValoracion.datainfoUpdateValoracion(dtConsecuencia, dtProbabilidad, dtEvaluacion, If(Me.mdtRiesgoValoracion Is Nothing, Nothing, Me.mdtRiesgoValoracion.Copy))
		' Sends all four tables in one UpdateValoracion task.
		ExpertisApp.ExecuteTask(Of RHRiesgoValoracion.datainfoUpdateValoracion)(AddressOf RHRiesgoValoracion.UpdateValoracion, oData)
		' After saving, the form requeries, rebuilds the columns from the possibly changed
		' probability levels, reloads the cells and then marks itself saved; ADDColumnsGrid must
		' run before CargarDatos because it recreates mdtGrid.
		Requery.InvokeOnClick()
		ADDColumnsGrid()
		CargarDatos()
		Me.RecordsState = RecordsState.Saved
	End Sub
End Class
