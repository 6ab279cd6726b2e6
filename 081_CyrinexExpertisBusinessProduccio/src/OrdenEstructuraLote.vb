' Keeps lot records for manufacturing-order structure lines and moves stock between warehouses
' when lots are assigned or released. AsignarLotesOF opens a transaction and runs two tasks on the
' same rows. GenerarTransferencia first posts paired outgoing and incoming stock lines under one
' new movement number. AddOrdenEstructuraLote then stores the lot records not yet present.
' DesasignarLotes moves stock back to the default warehouse and deletes the records. GetLotes
' spreads a quantity across lot records, oldest first, into QDescontar, and
' ActualizarQConsumidaLotes later adds QDescontar into CantidadConsumida and clears it.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio

Public Class OrdenEstructuraLote
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbOrdenEstructuraLote"

#Region "Constructor"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Métodos Públicos"

#Region "Asignar Lotes"

    ''' <summary>
    ''' Bundles the lot rows and a flag into the single argument that ProcessServer.ExecuteTask
    ''' passes to GenerarTransferencia.
    ''' </summary>
    <Serializable()> _
    Public Class dataGenerarTransferencia
        Public dt As DataTable
        Public AsignacionDeLotes As Boolean
        Public Sub New(ByVal dt As DataTable, ByVal AsignacionDeLotes As Boolean)
            Me.dt = dt
            Me.AsignacionDeLotes = AsignacionDeLotes
        End Sub
    End Class
    ''' <summary>
    ''' The transaction is opened before both tasks run, and the stock transfer is posted before the
    ''' lot records are written from the same rows.
    ''' </summary>
    <Task()> Public Shared Sub AsignarLotesOF(ByVal data As DataTable, ByVal services As ServiceProvider)
        AdminData.BeginTx()
        Dim dtGenerarTransferencia As New OrdenEstructuraLote.dataGenerarTransferencia(data, True)
        ProcessServer.ExecuteTask(Of dataGenerarTransferencia)(AddressOf GenerarTransferencia, dtGenerarTransferencia, services)
        ProcessServer.ExecuteTask(Of DataTable)(AddressOf AddOrdenEstructuraLote, data, services)
    End Sub

    <Task()> Public Shared Sub GenerarTransferencia(ByVal data As dataGenerarTransferencia, ByVal services As ServiceProvider)
        ' A null or empty table posts nothing.
        If Not data.dt Is Nothing AndAlso data.dt.Rows.Count > 0 Then
            Dim DtDesgloseLote As List(Of StockData)
            Dim DtDesgloseLote2 As List(Of StockData)
            Dim dtMator As DataTable
            Dim dr As DataRow
            Dim bStockProduccionTerminada As StockData
            Dim bStockConsumoMaterial As StockData
            Dim dtDesgloseLoteResult As ProcesoStocks.DataTransferenciaDesgloseLote
            Dim intIDMovimiento As Integer
            DtDesgloseLote = New List(Of StockData)
            DtDesgloseLote2 = New List(Of StockData)
            ' Clone copies only the columns of data.dt, not its rows.
            dtMator = data.dt.Clone

            For Each dr In data.dt.Rows
                ' Rows with a blank lot warehouse or a blank order warehouse are skipped.
                If Length(dr("IDAlmacen")) > 0 AndAlso Length(dr("IDAlmacenOF")) > 0 Then
                    ' Option Strict is off and Option Compare Text is set, so this late-bound
                    ' comparison ignores case. Each qualifying row adds one entry to each list, so
                    ' both lists stay index-aligned. For example, with IDAlmacen A1 and
                    ' IDAlmacenOF B2, QAsignada leaves A1 from Ubicacion/Lote and enters B2 at
                    ' UbicacionOperacion/LoteInicial.
                    If dr("IDAlmacen") <> dr("IDAlmacenOF") Then
                        bStockProduccionTerminada = New StockData(CStr(dr("IDArticulo")), CStr(dr("IDAlmacen")), CDbl(Nz(dr("QAsignada"), 0)), 0, 0, Date.Today, BusinessEnum.enumTipoMovimiento.TransferenciaSalida)
                        ' Concatenating with String.Empty turns a DBNull column into an empty
                        ' string instead of raising an error.
                        bStockProduccionTerminada.Ubicacion = dr("Ubicacion") & String.Empty
                        bStockProduccionTerminada.Lote = dr("Lote") & String.Empty
                        bStockProduccionTerminada.Documento = dr("NOrden") & String.Empty
                        DtDesgloseLote.Add(bStockProduccionTerminada)

                        bStockConsumoMaterial = New StockData(CStr(dr("IDArticulo")), CStr(dr("IDAlmacenOF")), CDbl(Nz(dr("QAsignada"), 0)), 0, 0, Date.Today, BusinessEnum.enumTipoMovimiento.TransferenciaEntrada)
                        bStockConsumoMaterial.Ubicacion = dr("UbicacionOperacion") & String.Empty
                        bStockConsumoMaterial.Lote = dr("LoteInicial") & String.Empty
                        bStockConsumoMaterial.Documento = dr("NOrden") & String.Empty

                        DtDesgloseLote2.Add(bStockConsumoMaterial)
                    End If
                End If
            Next

            ProcessServer.ExecuteTask(Of DataTable)(AddressOf Negocio.AlbaranCompraLote.AjustarStockLote, dtMator, services)

            ' A movement number is drawn only when at least one pair was built, and both arrays
            ' are posted together under that number.
            If DtDesgloseLote.Count > 0 Then
                intIDMovimiento = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)

                dtDesgloseLoteResult = New ProcesoStocks.DataTransferenciaDesgloseLote(intIDMovimiento, DtDesgloseLote.ToArray, DtDesgloseLote2.ToArray)
                ProcessServer.ExecuteTask(Of ProcesoStocks.DataTransferenciaDesgloseLote, StockUpdateData())(AddressOf ProcesoStocks.TransferenciaDesgloseLote, dtDesgloseLoteResult, services)
            End If
        End If
    End Sub


#End Region

#Region "Asignación Automática"

    ''' <summary>
    ''' Adds one record per input row unless a stored record already has the same IDOrdenEstructura,
    ''' LoteInicial and UbicacionInicial. New rows are saved only at the end, so two matching input
    ''' rows in one call both get added.
    ''' </summary>
    <Task()> Public Shared Sub AddOrdenEstructuraLote(ByVal data As DataTable, ByVal services As ServiceProvider)
        If Not data Is Nothing Then
            Dim cls As New OrdenEstructuraLote()
            Dim dt As DataTable = cls.AddNew()
            For Each dr As DataRow In data.Rows
                Dim curFilter As New Engine.Filter
                curFilter.Add(New NumberFilterItem("IDOrdenEstructura", dr("IDOrdenEstructura")))
                curFilter.Add("LoteInicial", dr("LoteInicial"))
                curFilter.Add("UbicacionInicial", dr("Ubicacion"))
                Dim dtOrdenEstructuraLote As DataTable = cls.Filter(curFilter)
                If dtOrdenEstructuraLote.Rows.Count = 0 Then
                    Dim newRow As DataRow = dt.NewRow
                    ' Each new record takes its key from AdminData.GetAutoNumeric.
                    newRow("IDOrdenEstructuraLote") = AdminData.GetAutoNumeric
                    newRow("IDOrdenEstructura") = dr("IDOrdenEstructura")
                    newRow("IDOrden") = dr("IDOrden")
                    newRow("Secuencia") = dr("Secuencia")
                    newRow("Lote") = dr("Lote")

                    ' This mirrors GenerarTransferencia. When the warehouses differ, the lot now
                    ' sits at the operation's location; otherwise it stays at its original
                    ' location.
                    If dr("IDAlmacen") <> dr("IDAlmacenOF") Then
                        newRow("Ubicacion") = dr("UbicacionOperacion")
                    Else
                        newRow("Ubicacion") = dr("Ubicacion")
                    End If


                    newRow("Cantidad") = dr("QAsignada")
                    ' LoteInicial and UbicacionInicial keep the lot's origin, which
                    ' DesasignarLotes uses as the destination when it returns the stock.
                    newRow("LoteInicial") = dr("LoteInicial")
                    newRow("UbicacionInicial") = dr("Ubicacion")

                    ' Adds a new row built from newRow's values rather than newRow itself.
                    dt.Rows.Add(newRow.ItemArray)
                End If
            Next

            If dt.Rows.Count > 0 Then UpdateTable(dt)
        End If
    End Sub

#End Region

#Region "Desasignación del lote"

    ''' <summary>
    ''' Carries the lot record IDs to release together with route IDs. Both lists must be non-empty
    ''' or DesasignarLotes does nothing.
    ''' </summary>
    <Serializable()> _
    Public Class dataDesasignarLotes
        Public IDOrdenEstructuraLote As List(Of Object)
        Public IDOrdenRuta As List(Of Object)

        Public Sub New(ByVal IDOrdenEstructuraLote As List(Of Object), ByVal IDOrdenRuta As List(Of Object))
            Me.IDOrdenEstructuraLote = IDOrdenEstructuraLote
            Me.IDOrdenRuta = IDOrdenRuta
        End Sub
    End Class

    <Task()> Public Shared Sub DesasignarLotes(ByVal data As dataDesasignarLotes, ByVal services As ServiceProvider)
        If data.IDOrdenEstructuraLote.Count > 0 AndAlso data.IDOrdenRuta.Count > 0 Then
            ' Loads the rows of view vNegDevolucionLotesOF whose IDOrdenEstructuraLote is in the
            ' given list.
            Dim dtOrdenEstructuraLote As DataTable = New DataEngine().Filter("vNegDevolucionLotesOF", New InListFilterItem("IDOrdenEstructuraLote", data.IDOrdenEstructuraLote.ToArray))
            If dtOrdenEstructuraLote.Rows.Count > 0 Then
                Dim DtDesgloseLote As List(Of StockData)
                Dim DtDesgloseLote2 As List(Of StockData)
                Dim bStockProduccionTerminada As StockData
                Dim bStockConsumoMaterial As StockData
                Dim strAlmParam As String
                Dim dtDesgloseLoteResult As ProcesoStocks.DataTransferenciaDesgloseLote
                Dim intIDMovimiento As Integer
                DtDesgloseLote = New List(Of StockData)
                DtDesgloseLote2 = New List(Of StockData)
                Dim cls As New OrdenEstructuraLote()
                ' The default warehouse parameter is the destination for every returned lot.
                strAlmParam = New General.Parametro().AlmacenPredeterminado()

                For Each dr As DataRow In dtOrdenEstructuraLote.Rows
                    ' For example, with a record in B2 and default warehouse A1, Cantidad leaves
                    ' B2 from Ubicacion/Lote and enters A1 at UbicacionInicial/LoteInicial.
                    ' Records already in the default warehouse get no transfer. CStr raises an
                    ' error if any of these columns is null.
                    If dr("IDAlmacen") <> strAlmParam Then
                        bStockProduccionTerminada = New StockData(CStr(dr("IDComponente")), CStr(dr("IDAlmacen")), CDbl(dr("Cantidad")), 0, 0, Date.Today, BusinessEnum.enumTipoMovimiento.TransferenciaSalida)
                        bStockProduccionTerminada.Ubicacion = CStr(dr("Ubicacion"))
                        bStockProduccionTerminada.Lote = CStr(dr("Lote"))
                        DtDesgloseLote.Add(bStockProduccionTerminada)

                        bStockConsumoMaterial = New StockData(CStr(dr("IDComponente")), strAlmParam, CDbl(dr("Cantidad")), 0, 0, Date.Today, BusinessEnum.enumTipoMovimiento.TransferenciaEntrada)
                        bStockConsumoMaterial.Ubicacion = CStr(dr("UbicacionInicial"))
                        bStockConsumoMaterial.Lote = CStr(dr("LoteInicial"))

                        DtDesgloseLote2.Add(bStockConsumoMaterial)
                    End If
                Next

                If DtDesgloseLote.Count > 0 AndAlso DtDesgloseLote2.Count > 0 Then
                    intIDMovimiento = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)

                    dtDesgloseLoteResult = New ProcesoStocks.DataTransferenciaDesgloseLote(intIDMovimiento, DtDesgloseLote.ToArray, DtDesgloseLote2.ToArray)
                    ProcessServer.ExecuteTask(Of ProcesoStocks.DataTransferenciaDesgloseLote, StockUpdateData())(AddressOf ProcesoStocks.TransferenciaDesgloseLote, dtDesgloseLoteResult, services)
                End If

                ' All fetched records are deleted, including those that needed no transfer.
                cls.Delete(dtOrdenEstructuraLote)
            End If
        End If
    End Sub

#End Region

#End Region

#Region "Obtener lotes al desconsumir"

    ''' <summary>
    ''' GetLotes decrements QDescontar in place, so after the call this object holds the quantity
    ''' left unassigned.
    ''' </summary>
    <Serializable()> _
    Public Class dataGetLotes
        Public IDOrdenEstructura As Integer
        Public QDescontar As Double

        Public Sub New(ByVal IDOrdenEstructura As Integer, ByVal QDescontar As Double)
            Me.IDOrdenEstructura = IDOrdenEstructura
            Me.QDescontar = QDescontar
        End Sub
    End Class

    <Task()> Public Shared Function GetLotes(ByVal data As dataGetLotes, ByVal services As ServiceProvider) As DataTable
        ' Lot records are read oldest first by FechaCreacionAudi, so older lots are drawn down
        ' first.
        Dim dtOrdenEstructuraLote As DataTable = New Engine.BE.DataEngine().Filter("vNegOrdenEstructuraLote", New NumberFilterItem("IDOrdenEstructura", data.IDOrdenEstructura), , "FechaCreacionAudi ASC")
        Dim dtResult As DataTable = dtOrdenEstructuraLote.Clone
        dtResult.TableName = "OrdenEstructuraLote"

        If dtOrdenEstructuraLote.Rows.Count > 0 Then
            For Each dr As DataRow In dtOrdenEstructuraLote.Rows
                ' Each record takes the smaller of the remaining quantity and its
                ' CantidadDisponible. For example, 10 against lots with 4 and 8 available gives 4,
                ' then 6, and the loop stops.
                If data.QDescontar <= dr("CantidadDisponible") Then
                    dr("QDescontar") = data.QDescontar
                Else
                    dr("QDescontar") = dr("CantidadDisponible")
                End If
                data.QDescontar -= dr("QDescontar")
                dtResult.ImportRow(dr)
                ' This is an exact Double comparison, so a tiny remainder keeps the loop going
                ' over the next record.
                If data.QDescontar = 0 Then Exit For
            Next
            ' Saves the QDescontar values only for the records that were reached.
            UpdateTable(dtResult)

            ' A remainder left after rounding to 4 decimals becomes an extra row without a lot,
            ' using the first record's article and warehouse. For example, 10 against 4 and 3 adds
            ' a row of 3. This row is added after the save and is returned only. With no lot
            ' records, an empty table comes back.
            If Cyrinex.Expertis.Engine.Global.xRound(data.QDescontar, 4) > 0 Then
                Dim row As DataRow = dtResult.NewRow
                row("IDOrdenEstructura") = data.IDOrdenEstructura
                row("IDArticulo") = dtOrdenEstructuraLote.Rows(0)("IDArticulo")
                row("IDAlmacen") = dtOrdenEstructuraLote.Rows(0)("IDAlmacen")
                row("QDescontar") = data.QDescontar
                dtResult.Rows.Add(row.ItemArray)
            End If
        End If

        Return dtResult
    End Function

#End Region

#Region "Actualizar Cantidades al desconsumir"

    ''' <summary>
    ''' Input rows without IDOrden are skipped. Both the IDOrden and IDOrdenEstructura columns must
    ''' exist or nothing happens. For example, CantidadConsumida 5 with QDescontar 2 becomes 7 and
    ''' 0. Because QDescontar is cleared and saved, a repeated IDOrdenEstructura finds nothing on
    ''' its second pass.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarQConsumidaLotes(ByVal data As DataTable, ByVal services As ServiceProvider)
        If Not data Is Nothing AndAlso data.Columns.Contains("IDOrden") AndAlso data.Columns.Contains("IDOrdenEstructura") Then
            For Each dr As DataRow In data.Rows
                If Length(dr("IDOrden")) > 0 Then
                    Dim curFilter As New Engine.Filter
                    curFilter.Add(New NumberFilterItem("IDOrdenEstructura", dr("IDOrdenEstructura")))
                    curFilter.Add(New NumberFilterItem("QDescontar", FilterOperator.GreaterThan, 0))
                    Dim dtOrdenEstructuraLote As DataTable = New OrdenEstructuraLote().Filter(curFilter)
                    If dtOrdenEstructuraLote.Rows.Count > 0 Then
                        For Each drOEL As DataRow In dtOrdenEstructuraLote.Rows
                            drOEL("CantidadConsumida") += drOEL("QDescontar")
                            drOEL("QDescontar") = 0
                        Next
                        UpdateTable(dtOrdenEstructuraLote)
                    End If
                End If
            Next
        End If
    End Sub

    <Serializable()> _
    Public Class dataActualizarQConsumidaLotesBorrado
        Public IDLineaMovimiento As Integer
        Public IDOrdenEstructura As Integer

        Public Sub New(ByVal IDLineaMovimiento As Integer, ByVal IDOrdenEstructura As Integer)
            Me.IDLineaMovimiento = IDLineaMovimiento
            Me.IDOrdenEstructura = IDOrdenEstructura
        End Sub
    End Class
    ''' <summary>
    ''' Adds the full Cantidad of each record that view vNegOrdenEstructuraLoteBorrados links to the
    ''' given structure line and movement line.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarQConsumidaLotesBorrado(ByVal data As dataActualizarQConsumidaLotesBorrado, ByVal services As ServiceProvider)
        Dim curFilter As New Engine.Filter
        curFilter.Add(New NumberFilterItem("IDOrdenEstructura", data.IDOrdenEstructura))
        curFilter.Add(New NumberFilterItem("IDLineaMovimiento", data.IDLineaMovimiento))
        Dim dtOrdenEstructuraLote As DataTable = New Engine.BE.DataEngine().Filter("vNegOrdenEstructuraLoteBorrados", curFilter)
        ' Gives the view result the same table name that GetLotes gives its result before saving
        ' it with UpdateTable.
        dtOrdenEstructuraLote.TableName = "OrdenEstructuraLote"

        If dtOrdenEstructuraLote.Rows.Count > 0 Then
            For Each drOEL As DataRow In dtOrdenEstructuraLote.Rows
                drOEL("CantidadConsumida") += drOEL("Cantidad")
            Next
            UpdateTable(dtOrdenEstructuraLote)
        End If
    End Sub
#End Region

End Class
