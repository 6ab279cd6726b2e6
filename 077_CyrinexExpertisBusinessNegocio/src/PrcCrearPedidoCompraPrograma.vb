Option Compare Text

''' <summary>A purchase programme line (IDLineaPrograma), the quantity of it to order, what it had confirmed and the confirmation date (Date.MinValue: none).</summary>
<Serializable()> Public Class DataProgramaCompra
    Public IDLineaPrograma As Integer
    Public Cantidad As Double
    Public QConfirmada As Double
    Public FechaConfirmacion As Date
    Public Sub New(ByVal IDLineaPrograma As Integer, ByVal Cantidad As Double, ByVal QConfirmada As Double, ByVal FechaConfirmacion As Date)
        Me.IDLineaPrograma = IDLineaPrograma
        Me.Cantidad = Cantidad
        Me.QConfirmada = QConfirmada
        Me.FechaConfirmacion = FechaConfirmacion
    End Sub
End Class

''' <summary>The programme lines to order and the counter of the new orders (empty: the entity's default).</summary>
<Serializable()> Public Class DataPrcCrearPedidoCompraPrograma
    Public Programas() As DataProgramaCompra
    Public IDContador As String
    Public Sub New(ByVal Programas() As DataProgramaCompra, ByVal IDContador As String)
        Me.Programas = Programas
        Me.IDContador = IDContador
    End Sub
End Class

''' <summary>
''' Purchase orders from confirmed purchase programme lines (194's confirmation query): the lines of
''' each programme go to its open order (IDPedido of the programme) or, when it has none, to a new
''' order of the programme's supplier, numbered by the counter given; each line is ordered in the
''' quantity marked, at the programme line's price and discounts, in its unit and warehouse, for
''' the confirmation date (else its delivery date). The programme line adds the quantity to
''' QConfirmada, takes the confirmation date and is confirmed (plConfirmada) once all it expected
''' (QPrevista) is confirmed. Only lines of active programmes are ordered. Each programme is saved
''' in its own transaction; one that fails is rolled back and its error logged, the others go on.
''' The log lists the orders (IDElement IDPedido, NElement NPedido).
''' </summary>
Public Class PrcCrearPedidoCompraPrograma
    Inherits Process(Of DataPrcCrearPedidoCompraPrograma, LogProcess)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcCrearPedidoCompraPrograma, LogProcess)(AddressOf CrearPedidos)
    End Sub

    <Task()> Public Shared Function CrearPedidos(ByVal data As DataPrcCrearPedidoCompraPrograma, ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        If data.Programas Is Nothing OrElse data.Programas.Length = 0 Then Return log
        Dim htDatos As New Hashtable
        Dim ids As New List(Of Object)
        For Each d As DataProgramaCompra In data.Programas
            If d.Cantidad <= 0 Then Continue For
            htDatos(d.IDLineaPrograma) = d
            ids.Add(d.IDLineaPrograma)
        Next
        If ids.Count = 0 Then Return log
        Dim dtLineas As DataTable = New ProgramaCompraLinea().Filter(New InListFilterItem("IDLineaPrograma", ids.ToArray(), FilterType.Numeric))
        Dim programas As New List(Of String)
        For Each dr As DataRow In dtLineas.Select(Nothing, "IDPrograma, IDLineaPrograma")
            If Not programas.Contains(CStr(dr("IDPrograma"))) Then programas.Add(CStr(dr("IDPrograma")))
        Next

        For Each IDPrograma As String In programas
            Dim drLineas() As DataRow = dtLineas.Select("IDPrograma = '" & IDPrograma.Replace("'", "''") & "'", "IDOrdenLinea, IDLineaPrograma")
            Try
                AdminData.BeginTx()
                Dim dtCab As DataTable = PedidoPrograma(IDPrograma, drLineas, htDatos, data.IDContador, services)
                AdminData.CommitTx(True)
                log.AddCreatedElement(dtCab.Rows(0)("IDPedido"), dtCab.Rows(0)("NPedido") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                log.AddError(" Programa: " & IDPrograma, ex.Message)
            End Try
        Next
        Return log
    End Function

    ''' <summary>The order of one programme with its new lines, the programme lines confirmed (inside the caller's transaction). Returns the order's header.</summary>
    Private Shared Function PedidoPrograma(ByVal IDPrograma As String, ByVal drLineas() As DataRow, ByVal htDatos As Hashtable, ByVal IDContador As String, ByVal services As ServiceProvider) As DataTable
        Dim dtPrg As DataTable = New ProgramaCompraCabecera().SelOnPrimaryKey(IDPrograma)
        If dtPrg.Rows.Count = 0 Then ApplicationService.GenerateError("El Programa | no existe.", Quoted(IDPrograma))
        Dim prg As DataRow = dtPrg.Rows(0)
        If Not Nz(prg("Activo"), False) Then ApplicationService.GenerateError("El Programa | no está activo.", Quoted(IDPrograma))

        Dim dtCab As DataTable = Nothing
        If Length(prg("IDPedido")) > 0 Then
            dtCab = New PedidoCompraCabecera().SelOnPrimaryKey(prg("IDPedido"))
            If dtCab.Rows.Count = 0 Then dtCab = Nothing
        End If
        Dim nuevo As Boolean = dtCab Is Nothing
        If nuevo Then dtCab = ProcesoPedidoCompra.CabeceraPedidoPrograma(prg, IDContador, services)
        Dim cab As DataRow = dtCab.Rows(0)

        Dim dtLin As DataTable = New PedidoCompraLinea().AddNew()
        For Each drPrg As DataRow In drLineas
            Dim d As DataProgramaCompra = htDatos(CInt(drPrg("IDLineaPrograma")))
            Dim lin As DataRow = dtLin.NewRow()
            lin("IDLineaPedido") = AdminData.GetAutoNumeric
            lin("IDPedido") = cab("IDPedido")
            lin("IDPrograma") = drPrg("IDPrograma")
            lin("IDLineaPrograma") = drPrg("IDLineaPrograma")
            For Each campo As String In New String() {"IDArticulo", "DescArticulo", "RefProveedor", "IDAlmacen", "IDUdMedida", "IDUdInterna", "IDTipoIva", "CContable", "Factor"}
                If dtLin.Columns.Contains(campo) Then lin(campo) = drPrg(campo)
            Next
            lin("QPedida") = d.Cantidad
            If dtLin.Columns.Contains("QInterna") Then lin("QInterna") = d.Cantidad * Nz(drPrg("Factor"), 1)
            lin("QServida") = 0
            lin("Precio") = Nz(drPrg("Precio"), 0)
            lin("Dto1") = Nz(drPrg("Dto1"), 0)
            lin("Dto2") = Nz(drPrg("Dto2"), 0)
            lin("Dto3") = Nz(drPrg("Dto3"), 0)
            lin("UdValoracion") = IIf(Nz(drPrg("UdValoracion"), 0) > 0, drPrg("UdValoracion"), 1)
            lin("FechaEntrega") = IIf(d.FechaConfirmacion <> Date.MinValue, d.FechaConfirmacion, drPrg("FechaEntrega"))
            Dim importe As Double = ProcesoPedidoCompra.ImporteLinea(d.Cantidad, lin("Precio"), lin("UdValoracion"), lin("Dto1"), lin("Dto2"), lin("Dto3"))
            lin("Importe") = importe
            lin("ImporteA") = importe * Nz(cab("CambioA"), 1)
            lin("ImporteB") = importe * Nz(cab("CambioB"), 1)
            lin("Estado") = 0
            dtLin.Rows.Add(lin)

            drPrg("QConfirmada") = Nz(drPrg("QConfirmada"), 0) + d.Cantidad
            If d.FechaConfirmacion <> Date.MinValue Then drPrg("FechaConfirmacion") = d.FechaConfirmacion Else drPrg("FechaConfirmacion") = Date.Today
            If drPrg("QConfirmada") >= Nz(drPrg("QPrevista"), 0) Then drPrg("Confirmada") = CInt(enumplEstadoLinea.plConfirmada)
        Next

        If nuevo Then
            BusinessHelper.UpdateTable(dtCab)
            prg("IDPedido") = cab("IDPedido")
            BusinessHelper.UpdateTable(dtPrg)
        End If
        BusinessHelper.UpdateTable(GetType(PedidoCompraLinea).Name, dtLin)
        Dim dtPrgLin As DataTable = drLineas(0).Table.Clone
        For Each drPrg As DataRow In drLineas
            dtPrgLin.ImportRow(drPrg)
        Next
        BusinessHelper.UpdateTable(GetType(ProgramaCompraLinea).Name, dtPrgLin)
        ProcessServer.ExecuteTask(Of Integer)(AddressOf PedidoCompraCabecera.CalcularTotales, CInt(cab("IDPedido")), services)
        Return dtCab
    End Function

End Class
