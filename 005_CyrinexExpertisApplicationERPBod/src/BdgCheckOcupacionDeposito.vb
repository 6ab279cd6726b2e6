' Screen for checking wine deposits, where the grid flags rows whose wine quantity differs from
' stock or from the recorded occupancy, and the user acts on the checked rows. Both toolbar
' actions work on `CheckedRecords`: one copies each deposit's current wine quantity into its
' `Ocupacion`, and the other does that first and then zeroes that deposit's stock through a bulk
' adjustment task. After each action the checks are cleared and the data is refreshed. String
' comparisons here, including late-bound ones on `Object` values, use text comparison because of
' `Option Compare Text`.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.BusinessEnum

#End Region

Public Class BdgCheckOcupacionDeposito

#Region "Atributos"

    ''' <summary>
    ''' Form key used both to find an already open deposit maintenance form and to open a new one.
    ''' </summary>
    Private Const CN_MntoDept As String = "MNTODEPT"

#End Region

#Region " Deep Navigation & Deep Menu methods "

    Private Sub LoadToolbarActions()
        With Me.FormActions
            .Add("Actualizar Ocupación Depósito", AddressOf AccionActualizarOcupacionDeposito, ExpertisApp.GetIcon("xMovimStock.ico"))
            .Add("Ajustar Stock a Cero", AddressOf AccionAjustarStockCero, ExpertisApp.GetIcon("xMovimStock.ico"))
        End With
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Depósito", AddressOf AccionAbrirDeposito)
    End Sub

    Private Sub LoadEnums()
        Me.cmbOcuVino.DataSource = New EnumData("enumBoolean")
        Me.cmbVinoStock.DataSource = New EnumData("enumBoolean")
    End Sub

#End Region

#Region "Eventos"

    Private Sub BdgCheckOcupacionDeposito_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        ResetValues()
    End Sub

    Private Sub BdgCheckOcupacionDeposito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ResetValues()
        LoadToolbarActions()
        LoadGridActions()
        LoadEnums()
    End Sub

    Private Sub BdgCheckOcupacionDeposito_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Checks are cleared before each query, so the checked set never refers to rows from an
        ' earlier result.
        Me.Grid.UnCheckAllRecords()
        Dim filtroFuncional As New Cyrinex.Expertis.Engine.Filter(FilterUnionOperator.And)
        If cmbOcuVino.Value <> enumBoolean.Todos Then filtroFuncional.Add(New BooleanFilterItem("ExisteDiferenciaOcupVino", cmbOcuVino.Value = enumBoolean.Si))
        If cmbVinoStock.Value <> enumBoolean.Todos Then filtroFuncional.Add(New BooleanFilterItem("ExisteDiferenciaVinoStock", cmbVinoStock.Value = enumBoolean.Si))
        e.Filter.Add(filtroFuncional)
        e.Filter.Add("IDDeposito", FilterOperator.Equal, fwiIDDeposito.Text)
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' A stock difference takes precedence: a row with both differences nonzero gets the stock
        ' style, and a row with both at zero keeps the default style.
        If e.Row.Cells("DiferenciaVinoStock").Value <> 0 Then
            e.Row.RowStyle = Grid.FormatStyles("FormatDiferenciaStock")
        ElseIf e.Row.Cells("DiferenciaOcupVino").Value <> 0 Then
            e.Row.RowStyle = Grid.FormatStyles("FormatDiferenciaOcupacion")
        End If
    End Sub

    Private Sub AccionAbrirDeposito()
        ' Any open instance is closed first, so the form opens again with the filter for the
        ' current row.
        If ExpertisApp.IsFormOpen(CN_MntoDept) Then ExpertisApp.CloseForm(CN_MntoDept)
        Dim frmFilter As New Cyrinex.Expertis.Engine.Filter
        frmFilter.Add("IDDeposito", Grid.GetValue("IDDeposito"))
        ExpertisApp.OpenForm(CN_MntoDept, frmFilter)
    End Sub

    Private Sub AccionActualizarOcupacionDeposito()
        Dim ArraysDepositosActualizados() As String = ActualizarOcupacionDeposito()
        ' The function returns an empty array rather than `Nothing`, so this test is enough when
        ' nothing was checked or no deposit was found.
        If ArraysDepositosActualizados.Length > 0 Then
            ExpertisApp.GenerateMessage("Los siguientes depósitos han sido actualizados: " & String.Join(", ", ArraysDepositosActualizados))
        End If
        Me.Grid.UnCheckAllRecords()
        Me.RetrieveData(DataProviderActions.Refresh)
    End Sub

    Private Sub AccionAjustarStockCero()
        Dim dtChecked As DataTable = Me.CheckedRecords
        If dtChecked Is Nothing OrElse dtChecked.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Occupancy is written first for all checked deposits, and its list of updated deposits is
        ' discarded, so no message is shown for that step.
        ActualizarOcupacionDeposito()

        Dim dtCheckedDeposits As DataTable = CheckDescuadres(dtChecked)

        For Each dr As DataRow In dtCheckedDeposits.Rows
            Dim stocksToCheck(-1) As StockData
            ' `CheckDescuadres` supplies `IDArticulo` and `IDAlmacen` from the deposit's single
            ' wine.
            Dim LoteToCheck As New Lote(CStr(dr("IDArticulo")), CStr(dr("IDAlmacen")))
            LoteToCheck.ProponerCantidades()
            For Each StockElem As StockData In LoteToCheck.StockData
                ' Only stock entries located in this deposit are set to zero. For example, two
                ' matching entries grow the array from `UBound` -1 to 0 and then to 1. If nothing
                ' matches, an empty array is passed on.
                If StockElem.Ubicacion = dr("IDDeposito") Then
                    StockElem.Cantidad = 0
                    ReDim Preserve stocksToCheck(UBound(stocksToCheck) + 1)
                    stocksToCheck(UBound(stocksToCheck)) = StockElem
                End If
            Next

            Dim oTratarStocks As New Cyrinex.Expertis.Business.Negocio.DataTratarStocks(stocksToCheck, True)
            Dim StockUpdatedDatas As StockUpdateData() = ExpertisApp.ExecuteTask(Of DataTratarStocks, StockUpdateData())(AddressOf ProcesoStocks.AjusteMasivo, oTratarStocks)

            ' A modal dialog is shown for each deposit, so the user closes one result before the
            ' next deposit is adjusted.
            Dim frm As New DetalleActualizacionStock
            With frm
                .DataSource = StockUpdatedDatas
                .ShowDialog()
            End With
        Next dr

        Me.Grid.UnCheckAllRecords()
        Me.RetrieveData(DataProviderActions.Refresh)
    End Sub

#End Region

#Region "Métodos"

    Private Function ActualizarOcupacionDeposito() As String()
        Dim arrStr(-1) As String
        Dim dtChecked As DataTable = Me.CheckedRecords
        If dtChecked Is Nothing OrElse dtChecked.Rows.Count = 0 Then
            ' Returns the empty array when there are no checked rows.
            Return arrStr
        End If

        Dim tblDeposito As New Cyrinex.Expertis.Business.Bodega.BdgDeposito
        Dim dt As DataTable
        For Each dr As DataRow In dtChecked.Rows
            ' Deposits missing by primary key are skipped and left out of the returned list. For
            ' example, with D1 and D2 checked and D2 missing, the result is {"D1"}.
            dt = tblDeposito.SelOnPrimaryKey(dr("IDDeposito"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                dt.Rows(0)("Ocupacion") = dr("CantidadVinoActualUdDep")
                ' Each deposit is saved on its own as it is processed, so deposits saved before a
                ' failure stay updated.
                tblDeposito.Update(dt)
                ReDim Preserve arrStr(UBound(arrStr) + 1)
                arrStr(UBound(arrStr)) = CStr(dr("IDDeposito"))
            End If
        Next
        Return arrStr
    End Function

    Private Function CheckDescuadres(ByVal dttSource As DataTable) As DataTable
        Dim tbBdgDepositoVino As New Cyrinex.Expertis.Business.Bodega.BdgDepositoVino
        Dim tbBdgVino As New Cyrinex.Expertis.Business.Bodega.BdgVino
        Dim filtro As Filter
        Dim dttDatosDeposito As DataTable
        Dim dttDatosVino As DataTable

        ' The clone keeps the source schema, and the two columns are added only when the grid data
        ' lacks them.
        Dim result As DataTable = dttSource.Clone
        If Not result.Columns.Contains("IDArticulo") Then result.Columns.Add("IDArticulo", GetType(String))
        If Not result.Columns.Contains("IDAlmacen") Then result.Columns.Add("IDAlmacen", GetType(String))

        Dim arrStr(-1) As String
        For Each dr As DataRow In dttSource.Rows
            filtro = New Cyrinex.Expertis.Engine.Filter
            filtro.Add("IDDeposito", dr("IDDeposito"))
            dttDatosDeposito = tbBdgDepositoVino.Filter(filtro)
            ' Any lookup other than exactly one deposit-wine row, including none, sends the
            ' deposit to the message list. A single row whose wine is not found is dropped without
            ' any message.
            If Not dttDatosDeposito Is Nothing AndAlso dttDatosDeposito.Rows.Count = 1 Then
                ' The row is imported only when its wine is found, with its article and warehouse
                ' columns taken from that wine.
                filtro.Clear()
                filtro.Add("IDVino", dttDatosDeposito.Rows(0)("IDVino"))
                dttDatosVino = tbBdgVino.Filter(filtro)
                If Not dttDatosVino Is Nothing AndAlso dttDatosVino.Rows.Count > 0 Then
                    result.ImportRow(dr)
                    result.Rows(result.Rows.Count - 1)("IDArticulo") = dttDatosVino.Rows(0)("IDArticulo")
                    result.Rows(result.Rows.Count - 1)("IDAlmacen") = dttDatosVino.Rows(0)("IDAlmacen")
                End If
            Else
                ReDim Preserve arrStr(UBound(arrStr) + 1)
                arrStr(UBound(arrStr)) = CStr(dr("IDDeposito"))
            End If
        Next
        'Si se encuentran depósitos con múltiples vinos, no serán tratados
        If arrStr.Length > 0 Then ExpertisApp.GenerateMessage("Los siguientes depósitos contienen múltiples vinos, y no pueden ser tratados aquí: " & String.Join(", ", arrStr))

        Return result
    End Function

    ''' <summary>
    ''' For each result with state `Confirmado` or `PosibleConfirmado`, unchecks the grid rows whose
    ''' `IDDeposito` equals that result's `StockData.Almacen`.
    ''' </summary>
    Private Sub DesmarcarLineasActualizadas(ByVal updatedData As StockUpdateData())

        For Each oData As StockUpdateData In updatedData
            If oData.Estado = EstadoStock.Confirmado Or oData.Estado = EstadoStock.PosibleConfirmado Then
                'desmarcar
                Dim lineasMarcadas As Janus.Windows.GridEX.GridEXRow() = Me.Grid.GetCheckedRows()

                For Each filaGrid As Janus.Windows.GridEX.GridEXRow In lineasMarcadas
                    If filaGrid.Cells("IDDeposito").Value = oData.StockData.Almacen Then
                        Grid.UnCheckRecord(filaGrid)
                    End If
                Next
            End If
        Next

    End Sub

    Private Sub ResetValues()
        fwiIDDeposito.Text = String.Empty
        cmbOcuVino.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos
        cmbVinoStock.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos
    End Sub

#End Region

End Class
