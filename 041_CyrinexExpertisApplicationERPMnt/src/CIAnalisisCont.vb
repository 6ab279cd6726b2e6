' Lists counter analysis records that are filtered by asset, preventive, counter and a range of
' the Diferencia value, and highlights rows that have an open work order. Outside design mode,
' loading the form adds a footer action and a grid action. The footer action copies the checked
' rows into a table, passes it to the MGOTSDPRE form, and clears the checks and reruns the query
' when that form closes. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Mnto.Gestion
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIAnalisisCont
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private Sub LoadToolbarActions()
        'Inicialización de acciones propias del pie.
        'Apertura de Formularios de ordenes de trabajo a partir de preventivo,
        'pasándole los elementos que se hayan marcado en el LineasActivo en el grid
        FormActions.Add("Generar Ordenes de Trabajo", New ActionProcedure(AddressOf AbrirOTACrear), ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
    End Sub

    Private Sub AbrirOTACrear()
        ' Nothing happens unless the grid has at least one checked line.
        If General.ExistenLineasSeleccionadas(Grid) Then
            Dim Marcados As DataTable = Grid.CheckedRecords()
            Dim Par As New Parametro
            Dim hsh As New Hashtable
            hsh.Add("Marcados", Marcados)
            ' Only IDOTPreventivo is tested; if it is present, the other five columns are assumed
            ' to exist too, so adding them again cannot fail.
            If Not Marcados.Columns.Contains("IDOTPreventivo") Then
                Marcados.Columns.Add("IDOTPreventivo")
                Marcados.Columns.Add("FechaSolicitud")
                Marcados.Columns.Add("FechaRealizacion")
                Marcados.Columns.Add("Marca")
                Marcados.Columns.Add("IDPrioridad")
                Marcados.Columns.Add("MedidaContador")
            End If
            Dim rows() As DataRow = Marcados.Select
            Dim ID As Integer
            ' ID starts at 0 and is incremented before it is used, so three checked rows get
            ' IDOTPreventivo 1, 2 and 3. Every row is given today's date, Marca 1 and the default
            ' priority.
            For i As Integer = 0 To rows.Length - 1
                Dim row As DataRow = rows(i)
                ID += 1
                row("IDOTPreventivo") = ID
                row("FechaSolicitud") = Date.Today.Date
                row("FechaRealizacion") = Date.Today.Date
                row("Marca") = 1
                row("IDPrioridad") = Par.PrioridadOT
                row("MedidaContador") = DBNull.Value
            Next
            ' Closing an open instance first makes the form open fresh with this selection rather
            ' than keep an earlier one.
            If ExpertisApp.IsFormOpen("MGOTSDPRE") Then ExpertisApp.CloseForm("MGOTSDPRE")

            ' The hashtable holds the same Marcados table that was filled above, so the new form
            ' receives the filled columns.
            Dim Frm As Form = ExpertisApp.OpenForm("MGOTSDPRE", Nothing, hsh, Me)

            AddHandler Frm.Closed, AddressOf FrmActionClosed
        End If
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Medida", New ActionProcedure(AddressOf AbrirMedida), ExpertisApp.GetIcon("xEstadistica.ico", Nothing))
    End Sub

    Private Sub AbrirMedida()
        Dim HashFiltro As New Hashtable
        ' The filter uses the counter of the grid's current row, not the checked rows.
        HashFiltro.Add("IdContadorPrev", Me.Grid.Value("IdContadorPrev"))
        General.AccionAbrirHistoricoContadores(HashFiltro)
    End Sub

    Private Sub QuitarMarcas()
        ' Checks are cleared before the query is run again, so the refreshed grid shows no
        ' selection.
        Me.UnCheckAllRecords()
        Me.Execute()
    End Sub

    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The handler detaches itself so the subscription made when the form opened does not
        ' outlive that form.
        RemoveHandler CType(sender, Form).Closed, AddressOf FrmActionClosed
        QuitarMarcas()
    End Sub

    Private Sub CIAnalisisCont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Actions are registered only at run time, which keeps the designer from adding them.
        If Not DesignMode Then
            LoadToolbarActions()
            LoadGridActions()
        End If

    End Sub

    Private Sub CIAnalisisCont_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' These three equality filters come from the advanced search controls.
        e.Filter.Add("IDActivo", FilterOperator.Equal, AdvActivo.Value, FilterType.Numeric)
        e.Filter.Add("IDPreventivo", FilterOperator.Equal, AdvPreventivo.Value, FilterType.Numeric)
        e.Filter.Add("IDContadorPrev", FilterOperator.Equal, AdvContador.Value, FilterType.Numeric)
        ' Each bound is added only when its text is non-empty and numeric. For example, 10 and 50
        ' together keep rows where Diferencia is between 10 and 50.
        If [Global].Length(TxtDiferenciaDesde.Text) <> 0 AndAlso IsNumeric(TxtDiferenciaDesde.Text) Then e.Filter.Add("Diferencia", FilterOperator.GreaterThanOrEqual, TxtDiferenciaDesde.Text, FilterType.String)
        If [Global].Length(TxtDiferenciaHasta.Text) <> 0 AndAlso IsNumeric(TxtDiferenciaHasta.Text) Then e.Filter.Add("Diferencia", FilterOperator.LessThanOrEqual, TxtDiferenciaHasta.Text, FilterType.String)

    End Sub


    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles Grid.FormattingRow
        ' A row takes the OTFormatStyle only when TieneOTAbierta converts to True.
        If CType(e.Row.Cells("TieneOTAbierta").Value, Boolean) = True Then
            e.Row.RowStyle = Me.Grid.FormatStyles("OTFormatStyle")
        End If
    End Sub
End Class
