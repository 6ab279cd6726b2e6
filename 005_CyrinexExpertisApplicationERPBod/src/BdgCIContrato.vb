' Implements a query form over wine entries (NEntrada) that filters by entry range, date range,
' supplier, article, the Facturado flag and whether a contract line is linked. After each query it
' shows the volume-weighted mean Grado of the loaded rows. Two toolbar actions set Facturado on
' the checked rows, then run the form's Ok command. A grid action opens the entry form for the
' current row. With Option Compare Text, string comparisons such as the column-key checks below
' ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.Global

Public Class BdgCIContrato
    Private Sub LoadToolbarActions()
        ' Both toolbar actions call ActualizarFacturado and differ only in the value they write.
        Me.FormActions.Add("Marcar como Facturado", New ActionProcedure(AddressOf ActionMarcarFacturado), ExpertisApp.GetIcon("import1.ico", Nothing))
        Me.FormActions.Add("Desmarcar como Facturado", New ActionProcedure(AddressOf ActionDesmarcarFacturado), ExpertisApp.GetIcon("export1.ico", Nothing))
    End Sub
    Private Sub ActionMarcarFacturado()
        ActualizarFacturado(True)
    End Sub
    Private Sub ActionDesmarcarFacturado()
        ActualizarFacturado(False)
    End Sub
    ''' <summary>
    ''' Does nothing when no rows are checked; otherwise it writes the flag to every checked row,
    ''' runs Ok and clears the checks, in that order.
    ''' </summary>
    Private Sub ActualizarFacturado(ByVal blnValor As Boolean)
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.Grid.CheckedRecords
            For Each datRow As DataRow In dt.Rows
                datRow("Facturado") = blnValor
            Next
            ' The grid is rebound to only the checked rows before Ok is invoked, so afterwards it
            ' shows just those rows until the query runs again.
            Me.Grid.DataSource = dt
            ' This must come after the rebinding so that the Ok command runs against the edited
            ' rows.
            Me.Toolbar.Commands("Ok").InvokeOnClick()
            Me.UnCheckAllRecords()
        End If
    End Sub

    Private Sub BdgCIContrato_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cmbFacturado.DataSource = New EnumData("enumBoolean")
            cmbConContrato.DataSource = New EnumData("enumBoolean")
            cmbFacturado.Value = enumBoolean.Todos
            cmbConContrato.Value = enumBoolean.Todos
            ' Fills the TipoPrecio column's value list from the TipoPrecioContrato enumeration.
            EnumData.PopulateValueList(GetType(TipoPrecioContrato), Grid.Columns("TipoPrecio"))
            Me.Grid.Actions.Add("Ver Entrada Vino", New ActionProcedure(AddressOf VerEntrada))
            Me.LoadToolbarActions()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each run of the query rebuilds the filter from the search controls. From and to bounds are
    ''' inclusive, and supplier and article must match exactly.
    ''' </summary>
    Private Sub BdgCIContrato_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("NEntrada", FilterOperator.GreaterThanOrEqual, advNEntradaDesde.Value, FilterType.Numeric)
        e.Filter.Add("NEntrada", FilterOperator.LessThanOrEqual, advNEntradaHasta.Value, FilterType.Numeric)
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, clbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, clbFechaHasta.Value, FilterType.Date)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, advIDProveedor.Value, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, advIDArticulo.Value, FilterType.String)

        If cmbFacturado.Value <> enumBoolean.Todos Then
            ' Yes keeps invoiced rows (Facturado True); No keeps rows with Facturado False.
            e.Filter.Add(New BooleanFilterItem("Facturado", cmbFacturado.Value = enumBoolean.Yes))
        End If


        If cmbConContrato.Value <> enumBoolean.Todos Then
            ' The flag is inverted here: No passes True and keeps rows with a null
            ' IDContratoLinea, while Yes passes False and keeps rows that have a contract line.
            e.Filter.Add(New Engine.IsNullFilterItem("IDContratoLinea", cmbConContrato.Value = enumBoolean.No))
        End If
    End Sub

    Private Sub EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            ' This case is left empty so the check column stays editable.
            Case "Expertis.Check"

            Case Else
                ' Besides the check column, only Facturado can be edited.
                e.Cancel = Not (e.Column.Key = "Facturado")
        End Select
    End Sub

    
    ''' <summary>
    ''' Running volume-weighted mean of Grado by Cantidad. For example, 100 at 12 then 50 at 13.5
    ''' gives (100*12 + 50*13.5) / 150 = 12.5. A null Cantidad adds no weight, but a null Grado
    ''' counts as 0 and lowers the mean.
    ''' </summary>
    Private Sub Sumar()
        ' Total Cantidad summed so far, which weights the previous mean in each step.
        Dim dblCaminad As Double
        Dim dblGradoMed As Double
        Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable)
        If Not dt Is Nothing Then
            Dim dblCantidad As Double
            Dim dblGrado As Double
            For Each dr As DataRow In dt.Rows
                If Not dr.IsNull("Cantidad") Then
                    dblCantidad = CDbl(dr("Cantidad"))
                Else
                    dblCantidad = 0
                End If
                If Not dr.IsNull("Grado") Then
                    dblGrado = CDbl(dr("Grado"))
                Else
                    dblGrado = 0
                End If
                ' Skips rows while the total volume is still 0, so there is no division by zero;
                ' with no positive volume the result stays 0.
                If dblCaminad + dblCantidad > 0 Then
                    dblGradoMed = (dblCaminad * dblGradoMed + dblCantidad * dblGrado) / (dblCaminad + dblCantidad)
                End If
                dblCaminad += dblCantidad

            Next
        End If
        ' The text is formatted with the current culture.
        Me.fwiGradoMedio.Text = CType(dblGradoMed, String)
    End Sub
    ''' <summary>
    ''' The mean is recomputed from the grid's data source after each query.
    ''' </summary>
    Private Sub BdgCIContrato_QueryExecuted(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        Sumar()
    End Sub
    Private Sub VerEntrada()
        Try
            ' Reads NEntrada from the grid's current row. If the value can't be converted, the
            ' exception is caught below and its message is shown.
            Dim intNEntrada As Integer = CType(Me.Grid.Value("NEntrada"), Integer)
            ' Opens the BDGENTVIN form filtered to that one entry number.
            ExpertisApp.OpenForm("BDGENTVIN", New NumberFilterItem("NEntrada", FilterOperator.Equal, intNEntrada), Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
