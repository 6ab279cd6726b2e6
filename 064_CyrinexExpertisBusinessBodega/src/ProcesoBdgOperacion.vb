''' <summary>
''' What saving a winery operation does (BdgOperacion's update): the operation takes its number, the
''' origin wines leave their deposits, each destination line gets a wine made of the origin wines (and
''' of the wine its deposit already held), the deposits' content and occupation follow, the wines' lots
''' move in stock, and the lines charged to each destination line (materials, labour, machines,
''' sundries) are charged to its wine. Also the checks the operation control asks for.
''' </summary>
Public Class ProcesoBdgOperacion

#Region " Fecha "

    ''' <summary>The date of an origin line (its wine's) and the operation's date.</summary>
    <Serializable()> Public Class StValidarFechaOperacion
        Public FechaLinea As Date
        Public FechaOperacion As Date

        Public Sub New(ByVal FechaLinea As Date, ByVal FechaOperacion As Date)
            Me.FechaLinea = FechaLinea
            Me.FechaOperacion = FechaOperacion
        End Sub
    End Class

    ''' <summary>A wine can leave in an operation only from its own date on: the line's date may not be later than the operation's.</summary>
    <Task()> Public Shared Function ValidarFechaOperacion(ByVal data As StValidarFechaOperacion, ByVal services As ServiceProvider) As Boolean
        Return data.FechaLinea <= data.FechaOperacion
    End Function

#End Region

#Region " Grabación "

    ''' <summary>The entity names of the operation's wine lines and of the lines charged to each wine, for the package.</summary>
    Private Shared Function EntidadesImputacion() As String()
        Return New String() {OPERACION_REAL.OperacionVinoMaterial, OPERACION_REAL.OperacionVinoMOD, OPERACION_REAL.OperacionVinoCentro, OPERACION_REAL.OperacionVinoVarios}
    End Function

    ''' <summary>
    ''' BdgOperacion's update: the header of the package (the form's entity) with the operation's wine
    ''' lines and the lines charged to them, as the screen sends them.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarOperacion(ByVal data As UpdatePackage, ByVal services As ServiceProvider)
        Dim cabecera As DataRow = Nothing
        For Each dt As DataTable In data(GetType(BdgOperacion).Name)
            For Each dr As DataRow In dt.Rows
                If dr.RowState <> DataRowState.Deleted Then cabecera = dr : Exit For
            Next
        Next
        If cabecera Is Nothing Then Exit Sub

        Dim datos As New DataActualizarVinos(cabecera)
        For Each dt As DataTable In data(OPERACION_REAL.OperacionVino)
            datos.Lineas.Add(dt)
        Next
        For Each entidad As String In EntidadesImputacion()
            For Each dt As DataTable In data(entidad)
                datos.Imputaciones.Add(dt)
            Next
        Next
        For Each g As String() In ImputacionesGlobales()
            For Each dt As DataTable In data(g(0))
                datos.Globales.Add(New DataImputacionGlobal(dt, g(1), g(2), g(3), g(4).Split(","c)))
            Next
        Next
        ProcessServer.ExecuteTask(Of DataActualizarVinos)(AddressOf ActualizarVinos, datos, services)
    End Sub

    ''' <summary>
    ''' The lines of the whole operation and where they go: the global entity, the entity of the lines
    ''' charged to each wine, the header's flag that shares them among the wines, the wine line's key
    ''' and the quantities shared.
    ''' </summary>
    Private Shared Function ImputacionesGlobales() As String()()
        Return New String()() { _
            New String() {OPERACION_REAL.OperacionMaterial, OPERACION_REAL.OperacionVinoMaterial, "ImputacionRealMaterial", "IDVinoMaterial", "Cantidad,CantidadBruto,Merma"}, _
            New String() {OPERACION_REAL.OperacionMOD, OPERACION_REAL.OperacionVinoMOD, "ImputacionRealMOD", "IDVinoMOD", "Tiempo"}, _
            New String() {OPERACION_REAL.OperacionCentro, OPERACION_REAL.OperacionVinoCentro, "ImputacionRealCentro", "IDVinoCentro", "Tiempo,Cantidad"}, _
            New String() {OPERACION_REAL.OperacionVarios, OPERACION_REAL.OperacionVinoVarios, "ImputacionRealVarios", "IDVinoVarios", "Cantidad"}}
    End Function

    ''' <summary>A table of lines of the whole operation, with the entity its wines' lines go to, the header's flag that shares them, that entity's key and the quantities shared.</summary>
    <Serializable()> Public Class DataImputacionGlobal
        Public Lineas As DataTable
        Public EntidadVino As String
        Public Marca As String
        Public Clave As String
        Public Cantidades As String()

        Public Sub New(ByVal Lineas As DataTable, ByVal EntidadVino As String, ByVal Marca As String, ByVal Clave As String, ByVal Cantidades As String())
            Me.Lineas = Lineas
            Me.EntidadVino = EntidadVino
            Me.Marca = Marca
            Me.Clave = Clave
            Me.Cantidades = Cantidades
        End Sub
    End Class

    ''' <summary>An operation to save: its header row, its wine lines' tables, the tables of the lines charged to them and the lines of the whole operation.</summary>
    <Serializable()> Public Class DataActualizarVinos
        Public Cabecera As DataRow
        Public Lineas As New List(Of DataTable)
        Public Imputaciones As New List(Of DataTable)
        Public Globales As New List(Of DataImputacionGlobal)

        Public Sub New(ByVal Cabecera As DataRow)
            Me.Cabecera = Cabecera
        End Sub
    End Class

    ''' <summary>
    ''' Saves the wine side of an operation's new lines (those already saved stay as they are; their
    ''' deposit, article or lot change through BdgOperacionVino.ModificarOperacionVinoDestino). A new
    ''' operation without a number takes the next one of the operations' default counter (one is
    ''' needed). Each new origin line (Destino off) takes its quantity of its wine out of its deposit
    ''' and the wine's lot out of stock there; each new destination line gets a new wine, under the
    ''' IDVino the line gives when it gives one (a line naming an existing wine keeps it as it is:
    ''' no wine is made for it) (its article, lot, barrel, the warehouse of its line or of its deposit's building, the
    ''' operation's number and date, the operation type's wine state) made of the origin wines, each
    ''' by its share (what it gave, its quantity less its loss (Merma), spread over the destination
    ''' lines by their quantity), and of the wines its deposit held, which leave it into the new wine;
    ''' the wine enters its deposit and its lot enters stock there. The deposits touched get their
    ''' occupation (the sum of what they hold). The lines charged to a destination line
    ''' (IDLineaOperacionVino) take its wine, the operation's number and date; the lines of the whole
    ''' operation whose flag the header ticks are shared among the destination wines (RepartirGlobales).
    ''' </summary>
    <Task()> Public Shared Sub ActualizarVinos(ByVal data As DataActualizarVinos, ByVal services As ServiceProvider)
        Dim cab As DataRow = data.Cabecera
        If Length(cab("NOperacion")) = 0 Then
            Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(BdgOperacion).Name, services)
            If Length(dc.CounterID) = 0 Then ApplicationService.GenerateError("El Nº de Operación es un dato obligatorio.")
            cab("NOperacion") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, dc.CounterID, services)
        End If
        Dim NOperacion As String = CStr(cab("NOperacion"))
        Dim Fecha As Date = Nz(cab("Fecha"), Today)

        Dim origenes As New List(Of DataRow)
        Dim destinos As New List(Of DataRow)
        For Each dt As DataTable In data.Lineas
            For Each dr As DataRow In dt.Rows
                If dr.RowState = DataRowState.Added Then
                    If Nz(dr("Destino"), False) Then destinos.Add(dr) Else origenes.Add(dr)
                End If
            Next
        Next
        If origenes.Count = 0 AndAlso destinos.Count = 0 Then
            RepartirGlobales(data, destinos, NOperacion, Fecha)
            Exit Sub
        End If

        Dim IDEstadoVino As Object = DBNull.Value
        If Length(cab("IDTipoOperacion")) > 0 Then
            Dim dtTipo As DataTable = New BdgTipoOperacion().SelOnPrimaryKey(cab("IDTipoOperacion"))
            If dtTipo.Rows.Count > 0 Then IDEstadoVino = dtTipo.Rows(0)("IDEstadoVino")
        End If

        Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)
        Dim depositos As New List(Of String)

        ' Lo que cada vino de origen aporta a los destinos
        Dim aportes As New Dictionary(Of Guid, Double)
        Dim almacenOrigen As String = String.Empty
        For Each dr As DataRow In origenes
            Dim IDVino As Guid = CType(dr("IDVino"), Guid)
            Dim vino As DataRow = New BdgVino().GetItemRow(IDVino)
            Dim cantidad As Double = Nz(dr("Cantidad"), 0)
            SacarDeDeposito(CStr(dr("IDDeposito")), IDVino, cantidad)
            MoverStockVino(vino, CStr(dr("IDDeposito")), -cantidad, Fecha, NOperacion, numero, services)
            If Not depositos.Contains(CStr(dr("IDDeposito"))) Then depositos.Add(CStr(dr("IDDeposito")))
            If Length(almacenOrigen) = 0 Then almacenOrigen = vino("IDAlmacen") & String.Empty
            Dim aporte As Double = cantidad - Nz(dr("Merma"), 0)
            If aportes.ContainsKey(IDVino) Then aportes(IDVino) += aporte Else aportes.Add(IDVino, aporte)
        Next

        Dim totalDestino As Double = 0
        For Each dr As DataRow In destinos
            totalDestino += Nz(dr("Cantidad"), 0)
        Next

        For Each dr As DataRow In destinos
            ' The screen gives a new destination line the IDVino of the wine it makes (the lines charged
            ' to it name it); a line naming a wine that exists keeps that wine where it is.
            Dim IDVinoNuevo As Guid = Guid.NewGuid
            If Length(dr("IDVino")) > 0 AndAlso Not dr("IDVino").Equals(Guid.Empty) Then
                If New BdgVino().SelOnPrimaryKey(dr("IDVino")).Rows.Count > 0 Then Continue For
                IDVinoNuevo = CType(dr("IDVino"), Guid)
            End If
            Dim IDDeposito As String = CStr(dr("IDDeposito"))
            Dim cantidad As Double = Nz(dr("Cantidad"), 0)

            Dim dtVino As DataTable = New BdgVino().AddNew
            Dim vino As DataRow = dtVino.NewRow
            vino("IDVino") = IDVinoNuevo
            vino("IDArticulo") = dr("IDArticulo")
            vino("Lote") = dr("Lote")
            vino("IDAlmacen") = AlmacenDestino(dr, IDDeposito, almacenOrigen)
            vino("IDDeposito") = IDDeposito
            vino("Fecha") = Fecha
            vino("NOperacion") = NOperacion
            vino("IDEstadoVino") = IDEstadoVino
            If dr.Table.Columns.Contains("IDBarrica") Then vino("IDBarrica") = dr("IDBarrica")
            dtVino.Rows.Add(vino)

            ' Los vinos que ya había en el depósito pasan al nuevo vino
            Dim componentes As New Dictionary(Of Guid, Double)
            For Each o As KeyValuePair(Of Guid, Double) In aportes
                If totalDestino <> 0 Then componentes.Add(o.Key, o.Value * cantidad / totalDestino)
            Next
            Dim cantidadTotal As Double = cantidad
            Dim dtDV As DataTable = AdminData.GetData("tbBdgDepositoVino", New StringFilterItem("IDDeposito", IDDeposito))
            For Each dv As DataRow In dtDV.Rows
                Dim previo As Guid = CType(dv("IDVino"), Guid)
                Dim q As Double = Nz(dv("Cantidad"), 0)
                If q <= 0 Then Continue For
                SacarDeDeposito(IDDeposito, previo, q)
                MoverStockVino(New BdgVino().GetItemRow(previo), IDDeposito, -q, Fecha, NOperacion, numero, services)
                If componentes.ContainsKey(previo) Then componentes(previo) += q Else componentes.Add(previo, q)
                cantidadTotal += q
            Next
            BusinessHelper.UpdateTable(dtVino)

            Dim dtEstructura As DataTable = New BdgVinoEstructura().AddNew
            For Each c As KeyValuePair(Of Guid, Double) In componentes
                Dim e As DataRow = dtEstructura.NewRow
                e("IDVino") = vino("IDVino")
                e("IDVinoComponente") = c.Key
                e("Cantidad") = c.Value
                dtEstructura.Rows.Add(e)
            Next
            BusinessHelper.UpdateTable(dtEstructura)

            MeterEnDeposito(IDDeposito, CType(vino("IDVino"), Guid), cantidadTotal)
            MoverStockVino(vino, IDDeposito, cantidadTotal, Fecha, NOperacion, numero, services)
            If Not depositos.Contains(IDDeposito) Then depositos.Add(IDDeposito)
            dr("IDVino") = vino("IDVino")
        Next

        ' Lo imputado a cada línea de destino pasa a su vino
        For Each dt As DataTable In data.Imputaciones
            For Each imp As DataRow In dt.Rows
                If imp.RowState <> DataRowState.Added Then Continue For
                If dt.Columns.Contains("IDLineaOperacionVino") AndAlso Length(imp("IDLineaOperacionVino")) > 0 Then
                    Dim linea As DataRow = destinos.Find(Function(d) imp("IDLineaOperacionVino").Equals(d("IDLineaOperacionVino")))
                    If linea IsNot Nothing AndAlso dt.Columns.Contains("IDVino") AndAlso Length(imp("IDVino")) = 0 Then imp("IDVino") = linea("IDVino")
                End If
                If dt.Columns.Contains("NOperacion") AndAlso Length(imp("NOperacion")) = 0 Then imp("NOperacion") = NOperacion
                If dt.Columns.Contains("Fecha") AndAlso Length(imp("Fecha")) = 0 Then imp("Fecha") = Fecha
            Next
        Next

        RepartirGlobales(data, destinos, NOperacion, Fecha)

        For Each IDDeposito As String In depositos
            ActualizarOcupacion(IDDeposito)
        Next
    End Sub

    ''' <summary>
    ''' Where the header's flag is ticked, each new line of the whole operation is shared among the
    ''' operation's destination wines (those of this save and those saved before) by their quantity:
    ''' each wine gets a line of its own (the same values, its share of the quantities, the wine, the
    ''' operation's number and date).
    ''' </summary>
    Private Shared Sub RepartirGlobales(ByVal data As DataActualizarVinos, ByVal destinos As List(Of DataRow), ByVal NOperacion As String, ByVal Fecha As Date)
        Dim hayGlobales As Boolean = False
        For Each g As DataImputacionGlobal In data.Globales
            If data.Cabecera.Table.Columns.Contains(g.Marca) AndAlso Nz(data.Cabecera(g.Marca), False) Then hayGlobales = True
        Next
        If Not hayGlobales Then Exit Sub

        Dim vinos As New Dictionary(Of Guid, Double)
        For Each dr As DataRow In destinos
            If Length(dr("IDVino")) > 0 AndAlso Not vinos.ContainsKey(CType(dr("IDVino"), Guid)) Then vinos.Add(CType(dr("IDVino"), Guid), Nz(dr("Cantidad"), 0))
        Next
        Dim f As New Filter
        f.Add(New StringFilterItem("NOperacion", NOperacion))
        f.Add(New BooleanFilterItem("Destino", True))
        For Each dr As DataRow In New BdgOperacionVino().Filter(f).Rows
            If Length(dr("IDVino")) > 0 AndAlso Not vinos.ContainsKey(CType(dr("IDVino"), Guid)) Then vinos.Add(CType(dr("IDVino"), Guid), Nz(dr("Cantidad"), 0))
        Next
        Dim total As Double = 0
        For Each q As Double In vinos.Values
            total += q
        Next
        If total = 0 Then Exit Sub

        For Each g As DataImputacionGlobal In data.Globales
            If Not data.Cabecera.Table.Columns.Contains(g.Marca) OrElse Not Nz(data.Cabecera(g.Marca), False) Then Continue For
            Dim be As BusinessHelper = BusinessHelper.CreateBusinessObject(g.EntidadVino)
            Dim dtVino As DataTable = be.AddNew
            For Each linea As DataRow In g.Lineas.Rows
                If linea.RowState <> DataRowState.Added Then Continue For
                For Each v As KeyValuePair(Of Guid, Double) In vinos
                    Dim nueva As DataRow = dtVino.NewRow
                    For Each col As DataColumn In dtVino.Columns
                        If g.Lineas.Columns.Contains(col.ColumnName) Then nueva(col) = linea(col.ColumnName)
                    Next
                    For Each campo As String In g.Cantidades
                        If dtVino.Columns.Contains(campo) Then nueva(campo) = Nz(linea(campo), 0) * v.Value / total
                    Next
                    nueva(g.Clave) = Guid.NewGuid
                    nueva("IDVino") = v.Key
                    nueva("NOperacion") = NOperacion
                    If Length(nueva("Fecha")) = 0 Then nueva("Fecha") = Fecha
                    dtVino.Rows.Add(nueva)
                Next
            Next
            BusinessHelper.UpdateTable(g.EntidadVino, dtVino)
        Next
    End Sub

    ''' <summary>The warehouse of a destination wine: its line's, else its deposit's building's, else the origin wines'.</summary>
    Private Shared Function AlmacenDestino(ByVal linea As DataRow, ByVal IDDeposito As String, ByVal almacenOrigen As String) As String
        If linea.Table.Columns.Contains("IDAlmacen") AndAlso Length(linea("IDAlmacen")) > 0 Then Return CStr(linea("IDAlmacen"))
        Dim dtDep As DataTable = New BdgDeposito().SelOnPrimaryKey(IDDeposito)
        If dtDep.Rows.Count > 0 AndAlso Length(dtDep.Rows(0)("IDNave")) > 0 Then
            Dim dtNave As DataTable = New BdgNave().SelOnPrimaryKey(dtDep.Rows(0)("IDNave"))
            If dtNave.Rows.Count > 0 AndAlso Length(dtNave.Rows(0)("IDAlmacen")) > 0 Then Return CStr(dtNave.Rows(0)("IDAlmacen"))
        End If
        Return almacenOrigen
    End Function

#End Region

#Region " Depósitos y stock "

    ''' <summary>Takes a quantity of a wine out of a deposit; a wine left with nothing leaves it.</summary>
    Friend Shared Sub SacarDeDeposito(ByVal IDDeposito As String, ByVal IDVino As Guid, ByVal Cantidad As Double)
        Dim dt As DataTable = New BdgDepositoVino().SelOnPrimaryKey(IDDeposito, IDVino)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim resto As Double = Nz(dt.Rows(0)("Cantidad"), 0) - Cantidad
        If resto <= 0 Then
            dt.Rows(0).Delete()
        Else
            dt.Rows(0)("Cantidad") = resto
        End If
        BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>Puts a quantity of a wine into a deposit (its row made when the wine was not there).</summary>
    Friend Shared Sub MeterEnDeposito(ByVal IDDeposito As String, ByVal IDVino As Guid, ByVal Cantidad As Double)
        Dim dt As DataTable = New BdgDepositoVino().SelOnPrimaryKey(IDDeposito, IDVino)
        If dt.Rows.Count = 0 Then
            Dim dr As DataRow = dt.NewRow
            dr("IDDeposito") = IDDeposito
            dr("IDVino") = IDVino
            dr("Cantidad") = 0
            dt.Rows.Add(dr)
        End If
        dt.Rows(0)("Cantidad") = Nz(dt.Rows(0)("Cantidad"), 0) + Cantidad
        BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>A deposit's occupation: the sum of what its wines hold.</summary>
    Friend Shared Sub ActualizarOcupacion(ByVal IDDeposito As String)
        Dim dtDep As DataTable = New BdgDeposito().SelOnPrimaryKey(IDDeposito)
        If dtDep.Rows.Count = 0 Then Exit Sub
        Dim total As Double = 0
        For Each dv As DataRow In AdminData.GetData("tbBdgDepositoVino", New StringFilterItem("IDDeposito", IDDeposito)).Rows
            total += Nz(dv("Cantidad"), 0)
        Next
        dtDep.Rows(0)("Ocupacion") = total
        BusinessHelper.UpdateTable(dtDep)
    End Sub

    ''' <summary>
    ''' Moves a wine's lot in stock at a deposit (its location): in for a quantity above 0, out for one
    ''' below; a movement that fails stops the save with its reason.
    ''' </summary>
    Friend Shared Sub MoverStockVino(ByVal vino As DataRow, ByVal IDDeposito As String, ByVal Cantidad As Double, ByVal Fecha As Date, ByVal Documento As String, ByVal numero As Integer, ByVal services As ServiceProvider)
        If vino Is Nothing OrElse Cantidad = 0 Then Exit Sub
        Dim tipo As BusinessEnum.enumTipoMovimiento = IIf(Cantidad > 0, BusinessEnum.enumTipoMovimiento.Entrada, BusinessEnum.enumTipoMovimiento.Salida)
        Dim s As New StockData(vino("IDArticulo") & String.Empty, vino("IDAlmacen") & String.Empty, Math.Abs(Cantidad), 0, 0, Fecha, tipo, Documento)
        s.Lote = vino("Lote") & String.Empty
        s.Ubicacion = IDDeposito
        Dim r As StockUpdateData
        If Cantidad > 0 Then
            r = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Entrada, New DataNumeroMovimientoSinc(numero, s, True), services)
        Else
            r = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Salida, New DataNumeroMovimientoSinc(numero, s, True), services)
        End If
        If r.Estado = EstadoStock.Erroneo Then ApplicationService.GenerateError(r.Detalle)
    End Sub

#End Region

End Class
