' Lists, per worker, the latest "UltimoParte" entry when it is more than 15 days older than a
' chosen reference date. The query is filtered by company and section, then QueryExecuted rebuilds
' the grid's table, keeping at most one row per worker and filling "NumDias". The section lookup
' stays hidden until a company is selected and only offers that company's sections. Printing is
' refused on an empty grid. Option Compare Text makes the worker-ID comparisons case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIPartesPendientes

    Private Sub CIPartesPendientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clbFechaActual.Value = Date.Today
        lblTexto.ForeColor = Color.DarkBlue
        lblTexto2.ForeColor = Color.DarkBlue

        LoadGridActions()
    End Sub

    Private Sub LoadGridActions()
        With Grid.Actions
            .Add("Abrir Ficha Trabajador", New ActionProcedure(AddressOf AbrirFichaTrabajador), ExpertisApp.GetIcon("businessman.ico", Nothing))
        End With
    End Sub

    Private Sub AbrirFichaTrabajador()
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Grid.Value("IDOperario")))
    End Sub

    Private Sub CIPartesPendientes_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Both filters are added on every query, using the lookups' current text.
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, advIdEmpresa.Text, FilterType.String)
        e.Filter.Add("IDSeccion", FilterOperator.Equal, advIdSeccion.Text, FilterType.String)
    End Sub

    Private Sub CIPartesPendientes_QueryExecuted(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted

        ' Works on a copy because the grid's source is replaced below.
        Dim dtFuente As DataTable = CType(Grid.DataSource, DataTable).Copy
        Dim bDatos As Boolean = Not dtFuente Is Nothing AndAlso dtFuente.Rows.Count > 0

        If bDatos Then
            Dim dFechaAct As Date = Date.Today
            If Length(clbFechaActual.Value) > 0 Then dFechaAct = CType(clbFechaActual.Value, Date)

            Dim dtDestino As DataTable = dtFuente.Clone
            Dim idAnt As String = String.Empty
            ' Sorting by worker and then by descending Tipo puts each worker's highest-Tipo row
            ' first. idAnt is updated for every row, including rejected ones, so only that first
            ' row is ever considered.
            For Each row As DataRow In dtFuente.Select(String.Empty, "IDOperario, Tipo Desc")
                If idAnt <> row("IDOperario") Then
                    If Not row.IsNull("UltimoParte") Then
                        Dim dFechaUltParte As Date = Date.Parse(row("UltimoParte"))
                        ' Uses strict "greater than": a row 19 days old is kept with NumDias 19,
                        ' while a row exactly 15 days old is dropped.
                        If DateDiff(DateInterval.Day, dFechaUltParte, dFechaAct) > 15 Then
                            Dim newRow As DataRow = dtDestino.NewRow
                            newRow.ItemArray = row.ItemArray

                            ' A Tipo 0 row still counts toward NumDias, but its date is shown
                            ' blank.
                            If row("Tipo") = 0 Then
                                'Si el ultimo parte no es ni de baja ni de confirmación lo ponemos a vacio
                                newRow("UltimoParte") = DBNull.Value
                            End If
                            newRow("NumDias") = DateDiff(DateInterval.Day, dFechaUltParte, dFechaAct)

                            dtDestino.Rows.Add(newRow)
                        End If
                    End If
                End If
                idAnt = row("IDOperario")
            Next
            ' If no worker qualifies, the grid gets an empty table with the same columns. If the
            ' query returned no rows, the grid is left as it was.
            Grid.DataSource = dtDestino
        End If
        Me.RecordsState = RecordsState.Unknown
    End Sub

    Private Sub CIPartesPendientes_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' The section controls stay hidden until a company is picked again.
        advIdSeccion.Visible = False
        lblSeccion.Visible = False
        ulDescSeccion.Visible = False
        clbFechaActual.Value = Date.Today
    End Sub

    Private Sub advIdEmpresa_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIdEmpresa.SelectionChanged
        ' Clearing the company here does not hide the section controls; only FilterCleared does.
        If Len(advIdEmpresa.Value) > 0 Then
            advIdSeccion.Visible = True
            lblSeccion.Visible = True
            ulDescSeccion.Visible = True
        End If
    End Sub

    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSeccion.SetPredefinedFilter
        If Length(advIdEmpresa.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDEmpresa", advIdEmpresa.Value))
        Else
            ' NoRowsFilterItem leaves the section lookup empty when no company is chosen.
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub CIPartesPendientes_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Select Case e.Alias
            Case "RHPARTESPEND"
                If Me.Grid.DataRowCount < 1 Then
                    ExpertisApp.GenerateMessage("Imposible imprimir, no hay datos en pantalla.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    e.Cancel = True
                Else
                    ' Passes the reference date to the report formula.
                    e.Formulas("AñoSeleccion").Text = clbFechaActual.Value
                End If
        End Select
    End Sub
End Class
