Partial Public Class BdgOperacionVino

    ''' <summary>
    ''' A change to the wine a saved operation made (IDVino, of operation NOperacion): either the
    ''' deposit it goes to (NuevoDeposito) or its article, lot and barrel.
    ''' </summary>
    <Serializable()> Public Class DataModificarOperacionVinoDestino
        Public IDVino As Guid
        Public NOperacion As String
        Public NuevoDeposito As String
        Public IDArticulo As String
        Public Lote As String
        Public IDBarrica As String

        Public Sub New(ByVal IDVino As Guid, ByVal NOperacion As String, ByVal NuevoDeposito As String)
            Me.IDVino = IDVino
            Me.NOperacion = NOperacion
            Me.NuevoDeposito = NuevoDeposito
        End Sub

        Public Sub New(ByVal IDVino As Guid, ByVal NOperacion As String, ByVal IDArticulo As String, ByVal Lote As String, ByVal IDBarrica As String)
            Me.IDVino = IDVino
            Me.NOperacion = NOperacion
            Me.IDArticulo = IDArticulo
            Me.Lote = Lote
            Me.IDBarrica = IDBarrica
        End Sub
    End Class

    ''' <summary>
    ''' Changes a destination wine of a saved operation, in one transaction. With a new deposit the
    ''' wine's quantity leaves its deposit for the new one (the deposits' content and occupation, its
    ''' lot's stock location, the wine's deposit and the operation's destination line follow); with an
    ''' article and lot the wine's stock leaves as the old article and lot and comes back as the new
    ''' ones, and the wine and the destination line take them with the barrel.
    ''' </summary>
    <Task()> Public Shared Sub ModificarOperacionVinoDestino(ByVal data As DataModificarOperacionVinoDestino, ByVal services As ServiceProvider)
        Dim dtVino As DataTable = New BdgVino().SelOnPrimaryKey(data.IDVino)
        If dtVino.Rows.Count = 0 Then ApplicationService.GenerateError("El vino no existe.")
        Dim vino As DataRow = dtVino.Rows(0)

        Dim f As New Filter
        f.Add(New StringFilterItem("NOperacion", data.NOperacion))
        f.Add(New GuidFilterItem("IDVino", data.IDVino))
        f.Add(New BooleanFilterItem("Destino", True))
        Dim dtLinea As DataTable = New BdgOperacionVino().Filter(f)

        Dim IDDeposito As String = vino("IDDeposito") & String.Empty
        If Length(IDDeposito) = 0 AndAlso dtLinea.Rows.Count > 0 Then IDDeposito = dtLinea.Rows(0)("IDDeposito") & String.Empty
        Dim dtDV As DataTable = New BdgDepositoVino().SelOnPrimaryKey(IDDeposito, data.IDVino)
        Dim cantidad As Double = 0
        If dtDV.Rows.Count > 0 Then cantidad = Nz(dtDV.Rows(0)("Cantidad"), 0)

        Dim fecha As Date = Today
        Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)
        AdminData.BeginTx()
        Try
            If Length(data.NuevoDeposito) > 0 Then
                ProcesoBdgOperacion.SacarDeDeposito(IDDeposito, data.IDVino, cantidad)
                ProcesoBdgOperacion.MeterEnDeposito(data.NuevoDeposito, data.IDVino, cantidad)
                ProcesoBdgOperacion.MoverStockVino(vino, IDDeposito, -cantidad, fecha, data.NOperacion, numero, services)
                ProcesoBdgOperacion.MoverStockVino(vino, data.NuevoDeposito, cantidad, fecha, data.NOperacion, numero, services)
                vino("IDDeposito") = data.NuevoDeposito
                For Each dr As DataRow In dtLinea.Rows
                    dr("IDDeposito") = data.NuevoDeposito
                Next
                ProcesoBdgOperacion.ActualizarOcupacion(IDDeposito)
                ProcesoBdgOperacion.ActualizarOcupacion(data.NuevoDeposito)
            Else
                ProcesoBdgOperacion.MoverStockVino(vino, IDDeposito, -cantidad, fecha, data.NOperacion, numero, services)
                vino("IDArticulo") = data.IDArticulo
                vino("Lote") = data.Lote
                If Length(data.IDBarrica) > 0 Then vino("IDBarrica") = data.IDBarrica Else vino("IDBarrica") = DBNull.Value
                ProcesoBdgOperacion.MoverStockVino(vino, IDDeposito, cantidad, fecha, data.NOperacion, numero, services)
                For Each dr As DataRow In dtLinea.Rows
                    dr("IDArticulo") = data.IDArticulo
                    dr("Lote") = data.Lote
                    If dtLinea.Columns.Contains("IDBarrica") Then dr("IDBarrica") = vino("IDBarrica")
                Next
            End If
            BusinessHelper.UpdateTable(dtVino)
            BusinessHelper.UpdateTable(dtLinea)
            AdminData.CommitTx(True)
        Catch
            AdminData.RollBackTx()
            Throw
        End Try
    End Sub

End Class
