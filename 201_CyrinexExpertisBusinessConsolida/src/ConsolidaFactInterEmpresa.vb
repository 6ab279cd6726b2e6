' Cross-checks intercompany invoices across the company databases taking part in a consolidation.
' For each company it gathers the sales invoices whose customer is mapped to a database and the
' purchase invoices whose supplier is mapped to a database. It then pairs each sale with its
' counterpart purchase and marks every mismatch in an Error column. CreateTableConsolida supplies
' the result layout. DataConsolidaFact is a serializable holder for a table and an exercise ID.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.[Global]

Public Class ConsolidaFactInterEmpresa

    ''' <summary>
    ''' Returns Nothing when the exercise has no consolidation rows; an empty exercise ID raises an
    ''' error instead.
    ''' </summary>
    <Task()> Public Shared Function GetFactConsolidacion(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As DataTable

        If Length(IDEjercicio) > 0 Then

            ' Each row found names one company database (IDEmpresaConsolidacion) and the exercise
            ' to read there (IDEjercicioConsolidacion).
            Dim dt As DataTable = New Lornezo.Business.Financiero.Consolidacion().Filter(New FilterItem("IDEjercicio", FilterOperator.Equal, IDEjercicio))

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                Dim dtResultado As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CreateTableConsolida, Nothing, services)

                ' The current connection is remembered so it can be restored after the loop
                ' switches databases.
                Dim DbConnection As ConnectionInfo = Engine.DAL.AdminData.GetConnectionInfo
                Dim BBDDConnection As Guid = DbConnection.IDDataBase
                Dim dtFactVentas As DataTable = New DataTable
                Dim dtFactCompra As DataTable = New DataTable

                Dim be As New DataEngine

                ' Companies are visited in IDEjercicio order through Select with an empty filter.
                For Each row As DataRow In dt.Select(String.Empty, "IDEjercicio")
                    Try
                        ' Switches the shared current connection, so the be.Filter queries below
                        ' read this company's database, and calls CommitTx(True) on it before
                        ' querying.
                        DAL.AdminData.SetCurrentConnection(row("IDEmpresaConsolidacion"))
                        Engine.DAL.AdminData.CommitTx(True)

                        Dim sql As String = String.Empty
                        ' FACTURAS DE VENTA
                        sql = "SELECT " & Quoted(row("IDEmpresaConsolidacion").ToString) & " AS IDEmpresaConsolidacion, tbFacturaVentaCabecera.IDEjercicio, tbFacturaVentaCabecera.IDFactura, tbFacturaVentaCabecera.NFactura, tbFacturaVentaCabecera.FechaFactura, tbFacturaVentaCabecera.CifCliente, tbFacturaVentaCabecera.ImpTotalA, " & _
                                "tbMaestroCliente.BaseDatos AS IDEmpresaFV, tbFacturaVentaCabecera.IDCliente, tbFacturaVentaCabecera.RazonSocial " & _
                                "FROM tbFacturaVentaCabecera INNER JOIN tbMaestroCliente ON tbFacturaVentaCabecera.IDCliente = tbMaestroCliente.IDCliente " & _
                                "WHERE(Not (tbMaestroCliente.BaseDatos Is NULL))"
                        ' The company ID is written into the SQL as a quoted literal, so every row
                        ' carries the database it came from. The exercise filter is applied on top
                        ' of the inner join, which keeps only customers that have a BaseDatos.
                        Dim dtFV As DataTable = be.Filter(sql, New FilterItem("IDEjercicio", FilterOperator.Equal, row("IDEjercicioConsolidacion")))

                        If Not dtFV Is Nothing AndAlso dtFV.Rows.Count > 0 Then
                            ' The accumulator starts with no columns, so the first non-empty
                            ' result gives it its schema; ImportRow then copies the rows from
                            ' every company into it.
                            If dtFactVentas.Columns.Count = 0 Then
                                dtFactVentas = dtFV.Clone
                            End If

                            For Each rowFV As DataRow In dtFV.Select
                                dtFactVentas.ImportRow(rowFV)
                            Next
                        End If

                        ' FACTURAS DE COMPRA
                        sql = "SELECT " & Quoted(row("IDEmpresaConsolidacion").ToString) & " AS IDEmpresaConsolidacion, tbFacturaCompraCabecera.IDEjercicio, tbFacturaCompraCabecera.IDFactura, tbFacturaCompraCabecera.SuFactura AS NFactura, tbFacturaCompraCabecera.SuFechaFactura AS FechaFactura, tbFacturaCompraCabecera.CifProveedor, tbFacturaCompraCabecera.ImpTotalA, " & _
                                "tbMaestroProveedor.BaseDatos AS IDEmpresaFC, tbFacturaCompraCabecera.RazonSocial " & _
                                "FROM tbFacturaCompraCabecera INNER JOIN tbMaestroProveedor ON tbFacturaCompraCabecera.IDProveedor = tbMaestroProveedor.IDProveedor " & _
                                "WHERE(Not (tbMaestroProveedor.BaseDatos Is NULL))"
                        ' Same gathering for purchases. SuFactura and SuFechaFactura are aliased
                        ' to NFactura and FechaFactura, so the supplier's own invoice number can
                        ' be matched with the sale's number.
                        Dim dtFC As DataTable = be.Filter(sql, New FilterItem("IDEjercicio", FilterOperator.Equal, row("IDEjercicioConsolidacion")))

                        If Not dtFC Is Nothing AndAlso dtFC.Rows.Count > 0 Then
                            If dtFactCompra.Columns.Count = 0 Then
                                dtFactCompra = dtFC.Clone
                            End If

                            For Each rowFC As DataRow In dtFC.Select
                                dtFactCompra.ImportRow(rowFC)
                            Next
                        End If

                    Catch ex As Exception
                        ' A failure in any company rolls back, restores the original connection,
                        ' commits there and rethrows, so one failing database stops the whole
                        ' check.
                        Engine.DAL.AdminData.RollBackTx()
                        Engine.DAL.AdminData.SetCurrentConnection(BBDDConnection)
                        Engine.DAL.AdminData.CommitTx(True)
                        Throw
                    End Try
                Next

                ' After every company has been read, control comes back to the original connection
                ' before the results are built.
                Engine.DAL.AdminData.SetCurrentConnection(BBDDConnection)
                Engine.DAL.AdminData.CommitTx(True)

                If Not dtFactVentas Is Nothing AndAlso dtFactVentas.Rows.Count > 0 Then

                    ' Sales are processed in customer CIF order, and each one gives exactly one
                    ' result row, matched or not.
                    For Each rowFV As DataRow In dtFactVentas.Select("", "CifCliente")
                        Dim newrow As DataRow = dtResultado.NewRow

                        newrow("ID") = DAL.AdminData.GetAutoNumeric()
                        newrow("NFacturaVenta") = rowFV("NFactura")
                        newrow("IDFacturaVenta") = rowFV("IDFactura")
                        newrow("ImporteFV") = rowFV("ImpTotalA")
                        newrow("FechaFV") = rowFV("FechaFactura")
                        newrow("IDClienteFV") = rowFV("IDCliente")
                        newrow("DescClienteFV") = rowFV("RazonSocial")
                        newrow("CifClienteFV") = rowFV("CifCliente")
                        newrow("IDEmpresaFV") = rowFV("IDEmpresaFV")

                        If Not dtFactCompra Is Nothing AndAlso dtFactCompra.Rows.Count > 0 Then
                            Dim f As New Filter
                            ' The purchase matches when its invoice number equals the sale's, its
                            ' CifProveedor equals the sale's CifCliente, and it was read from the
                            ' database the sale's customer points to (IDEmpresaFV).
                            f.Add("NFactura", FilterOperator.Equal, rowFV("NFactura"))
                            f.Add("CifProveedor", FilterOperator.Equal, rowFV("CifCliente"))
                            f.Add("IDEmpresaConsolidacion", FilterOperator.Equal, rowFV("IDEmpresaFV"))

                            ' The filter is turned into a DataTable.Select expression; if several
                            ' purchases match, only the first is used.
                            Dim aRowFC() As DataRow = dtFactCompra.Select(f.Compose(New AdoFilterComposer))

                            If aRowFC.Length > 0 Then
                                newrow("IDFacturaCompra") = aRowFC(0)("IDFactura")
                                newrow("NFacturaCompra") = aRowFC(0)("NFactura")
                                newrow("ImporteFC") = aRowFC(0)("ImpTotalA")
                                newrow("FechaFC") = aRowFC(0)("FechaFactura")
                                newrow("DescProveedorFC") = aRowFC(0)("RazonSocial")
                                newrow("CifProveedorFC") = aRowFC(0)("CifProveedor")
                                newrow("IDEmpresaFC") = aRowFC(0)("IDEmpresaFC")

                                ' Amounts are compared exactly, so 100.00 against 100.01 is
                                ' reported as a difference.
                                If newrow("ImporteFV") <> newrow("ImporteFC") Then
                                    newrow("Error") = "Existen diferencias en los importes"
                                End If
                            Else
                                ' A sale with no matching purchase still appears in the result,
                                ' with this error.
                                newrow("Error") = "No existe la factura de compra relacionada"
                            End If
                        Else
                            ' The same error applies when no company gave any purchase invoices.
                            newrow("Error") = "No existe la factura de compra relacionada"
                        End If

                        dtResultado.Rows.Add(newrow)
                    Next
                End If

                Return dtResultado

            End If

        Else
            ApplicationService.GenerateError("No se ha especificado ejercicio principal.")
        End If

    End Function

    ''' <summary>
    ''' Builds the empty result layout: sales columns (FV), purchase columns (FC), and a free-text
    ''' Error column that is set only on mismatches. The data argument is ignored.
    ''' </summary>
    <Task()> Public Shared Function CreateTableConsolida(ByVal data As Object, ByVal services As ServiceProvider) As DataTable

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("IDEmpresaConsolidacion", GetType(Guid))
        dt.Columns.Add("IDFacturaVenta", GetType(Integer))
        dt.Columns.Add("NFacturaVenta", GetType(String))
        dt.Columns.Add("ImporteFV", GetType(Double))
        dt.Columns.Add("FechaFV", GetType(Date))
        dt.Columns.Add("IDClienteFV", GetType(String))
        dt.Columns.Add("DescClienteFV", GetType(String))
        dt.Columns.Add("CifClienteFV", GetType(String))
        dt.Columns.Add("IDEmpresaFV", GetType(Guid))
        dt.Columns.Add("IDFacturaCompra", GetType(Integer))
        dt.Columns.Add("NFacturaCompra", GetType(String))
        dt.Columns.Add("ImporteFC", GetType(Double))
        dt.Columns.Add("FechaFC", GetType(Date))
        dt.Columns.Add("IDProveedorFC", GetType(String))
        dt.Columns.Add("DescProveedorFC", GetType(String))
        dt.Columns.Add("CifProveedorFC", GetType(String))
        dt.Columns.Add("IDEmpresaFC", GetType(Guid))
        dt.Columns.Add("Error", GetType(String))

        Return dt

    End Function

End Class

''' <summary>
''' Carries a data table and an exercise ID together; the parameterless constructor leaves both
''' Nothing.
''' </summary>
<Serializable()> _
Public Class DataConsolidaFact
    Public DtData As DataTable
    Public IDEjercicio As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal DtData As DataTable, ByVal IDEjercicio As String)
        Me.DtData = DtData
        Me.IDEjercicio = IDEjercicio
    End Sub

End Class
