' Turns rows describing material control lines into stock exit movements and records the outcome
' back on those lines. ActualizarStocks opens a transaction, parses each row's lot and series XML,
' and hands one dataActualizarStock per row to TratarStocks. TratarStocks first saves control lot
' rows through AddObraMaterialControlLote, draws one movement number for the line, and then picks
' the lot, serial or plain path. Each path reads the line from ObraMaterialControl, calls
' Negocio.ProcesoStocks.Salida once per exit and sets the line's Actualizado state. The
' dtLoteControl and NumMovimiento fields are filled by TratarStocks and must be set before any of
' the three paths runs.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class ActualizacionStocks

    ''' <summary>
    ''' Carries one input row through TratarStocks and the exit paths; the constructor leaves
    ''' dtLoteControl and NumMovimiento unset, and TratarStocks fills them before dispatching.
    ''' </summary>
    <Serializable()> _
    Public Class dataActualizarStock
        Public IDLineaMaterialControl As Integer
        ''' <summary>
        ''' QStock is the quantity taken out now; QPendiente is compared with it to choose between a
        ''' partial and a full update of the line.
        ''' </summary>
        Public QStock As Double
        Public QPendiente As Double
        ''' <summary>
        ''' Lot rows with Cantidad, Lote and Ubicacion columns, as read by
        ''' AddObraMaterialControlLote; Nothing when the input row had no lot XML.
        ''' </summary>
        Public dtLote As DataTable
        ''' <summary>
        ''' Saved control lot rows returned by AddObraMaterialControlLote; the plain and lot paths
        ''' write IDMovimientoSalida into them.
        ''' </summary>
        Public dtLoteControl As DataTable
        ''' <summary>
        ''' Serial rows read by ActualizarStocksNSerie through their NSerie, IDEstadoActivo and
        ''' IDOperario columns; Nothing when the input row had no series XML.
        ''' </summary>
        Public dtSeries As DataTable
        Public NObra As String
        ''' <summary>
        ''' Single movement number drawn in TratarStocks and passed with every exit posted for this
        ''' line.
        ''' </summary>
        Public NumMovimiento As Integer
        Public Fecha As Date

        Public Sub New(ByVal IDLineaMaterialControl As Integer, ByVal QStock As Double, ByVal QPendiente As Double, ByVal dtLote As DataTable, dtSeries As DataTable, NObra As String, ByVal Fecha As Date)
            Me.IDLineaMaterialControl = IDLineaMaterialControl
            Me.QStock = QStock
            Me.QPendiente = QPendiente
            Me.dtLote = dtLote
            Me.dtSeries = dtSeries
            Me.NObra = NObra
            Me.Fecha = Fecha
        End Sub
    End Class

    ''' <summary>
    ''' Stock exit request passed to Negocio.ProcesoStocks.Salida, adding lot, location, serial,
    ''' serial state and operator to the base stock data.
    ''' </summary>
    <Serializable()> _
    Public Class dataSalidaStock
        Inherits Negocio.StockData

        Public Sub New(ByVal IDMaterial As String, _
                        ByVal IDAlmacen As String, _
                        ByVal Cantidad As Double, _
                        ByVal PrecioA As Double, _
                        ByVal PrecioB As Double, _
                        ByVal Fecha As Date, _
                        ByVal TipoMovimiento As BusinessEnum.enumTipoMovimiento, _
                        ByVal NDocumento As String, _
                        ByVal IDDocumento As Integer, _
                        Optional ByVal Lote As String = Nothing, _
                        Optional ByVal Ubicacion As String = Nothing, _
                        Optional ByVal NSerie As String = Nothing, _
                        Optional ByVal EstadoNSerie As String = Nothing, _
                        Optional ByVal IDOperario As String = Nothing)
            MyBase.New(IDMaterial, _
                        IDAlmacen, _
                        Cantidad, _
                        PrecioA, _
                        PrecioB, _
                        Fecha, _
                        TipoMovimiento, _
                        NDocumento, _
                        IDDocumento)
            Me.Lote = Lote
            Me.NSerie = NSerie
            Me.Ubicacion = Ubicacion
            Me.Operario = IDOperario
            Me.EstadoNSerie = EstadoNSerie
            ' The document id is kept both in the base data and in Obra; the callers here pass the
            ' line's IDObra as the id and NObra as NDocumento.
            Me.Obra = IDDocumento
        End Sub
    End Class

    ''' <summary>
    ''' Returns every StockUpdateData produced, in input row order; an input table that is Nothing
    ''' or empty gives an empty array and opens no transaction.
    ''' </summary>
    <Task()> Public Shared Function ActualizarStocks(ByVal dt As DataTable, ByVal services As ServiceProvider) As Negocio.StockUpdateData()
        Dim vResul(-1) As Negocio.StockUpdateData
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Opened once before the loop, so the exits and control rows of all input rows are
            ' written under the same transaction.
            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
            For Each dr As DataRow In dt.Rows
                Dim dtLote As DataTable = Nothing
                Dim dtSeries As DataTable = Nothing
                ' Lotes and Series hold XML text; an empty value leaves the table as Nothing,
                ' which TratarStocks treats as no lots or no series.
                If Length(dr("Lotes")) > 0 Then
                    dtLote = XmlToDataTable(dr("Lotes"))
                End If
                If Length(dr("Series")) > 0 Then
                    dtSeries = XmlToDataTable(dr("Series"))
                End If
                Dim objData As New dataActualizarStock(dr("IDLineaMaterialControl"), _
                                                        dr("QStock"), _
                                                        dr("QPendiente"), _
                                                        dtLote, _
                                                        dtSeries, _
                                                        dr("NObra"), _
                                                        dr("Fecha"))
                ' Results are appended by growing the array one slot at a time; with two rows
                ' giving 3 and 1 results, vResul ends with 4 entries.
                For Each upd As Negocio.StockUpdateData In ProcessServer.ExecuteTask(Of dataActualizarStock, Negocio.StockUpdateData())(AddressOf TratarStocks, objData, services)
                    ReDim Preserve vResul(UBound(vResul) + 1)
                    vResul(UBound(vResul)) = upd
                Next
            Next
        End If
        Return vResul
    End Function

    ''' <summary>
    ''' Runs the whole update for one line and returns the results of whichever path ran; a line id
    ''' of zero or less, or no saved control rows, returns an empty array with nothing posted.
    ''' </summary>
    <Task()> Public Shared Function TratarStocks(ByVal data As dataActualizarStock, ByVal services As ServiceProvider) As Negocio.StockUpdateData()
        Dim vResul(-1) As Negocio.StockUpdateData
        If data.IDLineaMaterialControl > 0 Then
            Dim dataAutoLote As New datosAddObraMaterialControlLote(data.IDLineaMaterialControl, data.QStock, data.dtLote)
            ' Control rows are created before any stock movement so each path can store the
            ' movement id on them: one row per lot with positive Cantidad, otherwise a single row
            ' holding QStock.
            data.dtLoteControl = ProcessServer.ExecuteTask(Of datosAddObraMaterialControlLote, Object)(AddressOf AddObraMaterialControlLote, dataAutoLote, services)
            If Not IsNothing(data.dtLoteControl) AndAlso data.dtLoteControl.Rows.Count > 0 Then
                ' Drawn once here, so every Salida for this line is passed the same NumMovimiento.
                data.NumMovimiento = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf Negocio.ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)
                ' Lots take precedence over series: a row carrying both goes through
                ' ActualizarStocksLotes only, and its series are not used.
                If Not data.dtLote Is Nothing AndAlso data.dtLote.Rows.Count > 0 Then
                    vResul = ProcessServer.ExecuteTask(Of dataActualizarStock, Negocio.StockUpdateData())(AddressOf ActualizarStocksLotes, data, services)
                ElseIf Not data.dtSeries Is Nothing AndAlso data.dtSeries.Rows.Count > 0 Then
                    vResul = ProcessServer.ExecuteTask(Of dataActualizarStock, Negocio.StockUpdateData())(AddressOf ActualizarStocksNSerie, data, services)
                Else
                    vResul = ProcessServer.ExecuteTask(Of dataActualizarStock, Negocio.StockUpdateData())(AddressOf ActualizarStocksNormal, data, services)
                End If
                ' Only the first result is checked before the control rows just created are
                ' deleted. An empty result, for example from a line already fully updated,
                ' also deletes them.
                If vResul.Length = 0 OrElse vResul(0).Estado = 0 Then
                    Dim p As New ObraMaterialControlLote
                    p.Delete(data.dtLoteControl)
                End If
            End If
        End If
        Return vResul
    End Function

    ''' <summary>
    ''' Posts a single exit of QStock for a line with neither lots nor series; the line must still
    ''' be NoActualizado or Parcial, otherwise nothing is posted and an empty array comes back.
    ''' </summary>
    <Task()> Public Shared Function ActualizarStocksNormal(ByVal data As dataActualizarStock, ByVal services As ServiceProvider) As Negocio.StockUpdateData()
        Dim vResul(-1) As Negocio.StockUpdateData
        Dim f As New Filter
        ' The two state values are joined with Or and this group is added beside the line id, so
        ' the query reads id = X and (state = NoActualizado or state = Parcial).
        Dim fActualizado As New Filter(FilterUnionOperator.Or)
        fActualizado.Add(New NumberFilterItem("Actualizado", enumomcActualizado.NoActualizado))
        fActualizado.Add(New NumberFilterItem("Actualizado", enumomcActualizado.Parcial))
        f.Add(New NumberFilterItem("IDLineaMaterialControl", data.IDLineaMaterialControl))
        f.Add(fActualizado)
        Dim dt As DataTable = New ObraMaterialControl().Filter(f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dataSalida As dataSalidaStock
            ' Material, warehouse and prices come from the first matching line, with missing
            ' prices taken as 0.
            dataSalida = New dataSalidaStock(dt.Rows(0)("IDMaterial"), _
                                            dt.Rows(0)("IDAlmacen") & String.Empty, _
                                            data.QStock, _
                                            Nz(dt.Rows(0)("PrecioRealMatA"), 0), _
                                            Nz(dt.Rows(0)("PrecioRealMatB"), 0), _
                                            Nz(data.Fecha, Nz(dt.Rows(0)("Fecha"), Today)), _
                                            BusinessEnum.enumTipoMovimiento.Salida, _
                                            data.NObra, _
                                            dt.Rows(0)("IDObra"))
            Dim upd As Negocio.StockUpdateData
            ' The True flag and NumMovimiento travel with the exit inside
            ' DataNumeroMovimientoSinc; their effect is decided by Salida.
            upd = ProcessServer.ExecuteTask(Of Negocio.DataNumeroMovimientoSinc, Negocio.StockUpdateData)( _
                                            AddressOf Negocio.ProcesoStocks.Salida, _
                                            New Negocio.DataNumeroMovimientoSinc(data.NumMovimiento, dataSalida, True), _
                                            services)
            If upd.Estado = Negocio.EstadoStock.Ok Then
                ' Partial only when a pending quantity exists and differs from what is taken now:
                ' QStock 3 with QPendiente 5 gives Parcial, while QStock 5 with QPendiente 5, or
                ' any QStock with QPendiente 0, gives Actualizado.
                If data.QPendiente <> 0 AndAlso data.QStock <> data.QPendiente Then
                    dt.Rows(0)("Actualizado") = enumomcActualizado.Parcial
                Else
                    dt.Rows(0)("Actualizado") = enumomcActualizado.Actualizado
                End If
                ' Rows(0) is the only control row on this path, because AddObraMaterialControlLote
                ' adds just one row when there are no lots.
                data.dtLoteControl.Rows(0)("IDMovimientoSalida") = upd.IDLineaMovimiento
            ElseIf upd.Estado = Negocio.EstadoStock.Info Then
                ' An Info result marks the line as not managing stock and leaves the control row
                ' without a movement id.
                data.dtLoteControl.Rows(0)("IDMovimientoSalida") = DBNull.Value
                dt.Rows(0)("Actualizado") = enumomcActualizado.NoGestionaStock
            End If
            ReDim Preserve vResul(UBound(vResul) + 1)
            vResul(UBound(vResul)) = upd
            ' On Error neither table is saved, so the line keeps its previous state; the result is
            ' still returned so TratarStocks can inspect it.
            If upd.Estado <> Negocio.EstadoStock.Error Then
                BusinessHelper.UpdateTable(dt)
                BusinessHelper.UpdateTable(data.dtLoteControl)
            End If
        End If
        Return vResul
    End Function

    ''' <summary>
    ''' Posts one exit per saved control lot row, each with that row's QInterna, Lote and Ubicacion,
    ''' against the same line and movement number.
    ''' </summary>
    <Task()> Public Shared Function ActualizarStocksLotes(ByVal data As dataActualizarStock, ByVal services As ServiceProvider) As Negocio.StockUpdateData()
        Dim vResul(-1) As Negocio.StockUpdateData
        Dim fActualizado As New Filter(FilterUnionOperator.Or)
        fActualizado.Add(New NumberFilterItem("Actualizado", enumomcActualizado.NoActualizado))
        fActualizado.Add(New NumberFilterItem("Actualizado", enumomcActualizado.Parcial))

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDLineaMaterialControl", data.IDLineaMaterialControl))
        f.Add(fActualizado)
        Dim dt As DataTable = New ObraMaterialControl().Filter(f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dataSalida As dataSalidaStock
            ' Iterates the saved control rows rather than dtLote, so lots with Cantidad of zero or
            ' less, which were never copied into them, get no exit.
            For Each dr As DataRow In data.dtLoteControl.Rows
                dataSalida = New dataSalidaStock(dt.Rows(0)("IDMaterial"), _
                                                dt.Rows(0)("IDAlmacen") & String.Empty, _
                                                dr("QInterna"), _
                                                Nz(dt.Rows(0)("PrecioRealMatA"), 0), _
                                                Nz(dt.Rows(0)("PrecioRealMatB"), 0), _
                                                Nz(data.Fecha, Nz(dt.Rows(0)("Fecha"), Today)), _
                                                BusinessEnum.enumTipoMovimiento.Salida, _
                                                data.NObra, _
                                                dt.Rows(0)("IDObra"), _
                                                dr("Lote") & String.Empty, _
                                                dr("Ubicacion") & String.Empty)
                Dim upd As Negocio.StockUpdateData
                upd = ProcessServer.ExecuteTask(Of Negocio.DataNumeroMovimientoSinc, Negocio.StockUpdateData)( _
                                            AddressOf Negocio.ProcesoStocks.Salida, _
                                            New Negocio.DataNumeroMovimientoSinc(data.NumMovimiento, dataSalida, True), _
                                            services)

                ReDim Preserve vResul(UBound(vResul) + 1)
                vResul(UBound(vResul)) = upd
                ' Any successful lot sets the line state, and a later failed lot does not undo it;
                ' a failed lot only has its movement id cleared.
                If upd.Estado = Negocio.EstadoStock.Ok Then
                    dr("IDMovimientoSalida") = upd.IDLineaMovimiento
                    If data.QPendiente <> 0 AndAlso data.QStock <> data.QPendiente Then
                        dt.Rows(0)("Actualizado") = enumomcActualizado.Parcial
                    Else
                        dt.Rows(0)("Actualizado") = enumomcActualizado.Actualizado
                    End If
                Else
                    dr("IDMovimientoSalida") = DBNull.Value
                End If
            Next
            ' Both tables are saved whatever the results, including when some or all exits
            ' returned Error.
            BusinessHelper.UpdateTable(dt)
            BusinessHelper.UpdateTable(data.dtLoteControl)
        End If
        Return vResul
    End Function

    ''' <summary>
    ''' Posts one exit of a single unit per serial row, carrying the serial number, its state from
    ''' IDEstadoActivo and the operator.
    ''' </summary>
    <Task()> Public Shared Function ActualizarStocksNSerie(ByVal data As dataActualizarStock, ByVal services As ServiceProvider) As Negocio.StockUpdateData()
        Dim vResul(-1) As Negocio.StockUpdateData
        Dim f As New Filter
        Dim fActualizado As New Filter(FilterUnionOperator.Or)
        fActualizado.Add(New NumberFilterItem("Actualizado", enumomcActualizado.NoActualizado))
        fActualizado.Add(New NumberFilterItem("Actualizado", enumomcActualizado.Parcial))
        f.Add(New NumberFilterItem("IDLineaMaterialControl", data.IDLineaMaterialControl))
        f.Add(fActualizado)
        Dim dt As DataTable = New ObraMaterialControl().Filter(f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dataSalida As dataSalidaStock
            ' Select with no arguments returns all rows, so three serials give three exits of 1
            ' and three results.
            For Each dr As DataRow In data.dtSeries.Select
                dataSalida = New dataSalidaStock(dt.Rows(0)("IDMaterial"), _
                                                dt.Rows(0)("IDAlmacen") & String.Empty, _
                                                1, _
                                                Nz(dt.Rows(0)("PrecioRealMatA"), 0), _
                                                Nz(dt.Rows(0)("PrecioRealMatB"), 0), _
                                                Nz(data.Fecha, Nz(dt.Rows(0)("Fecha"), Today)), _
                                                BusinessEnum.enumTipoMovimiento.Salida, _
                                                data.NObra, _
                                                dt.Rows(0)("IDObra"), _
                                                NSerie:=dr("NSerie"), _
                                                EstadoNSerie:=dr("IDEstadoActivo"), _
                                                IDOperario:=dr("IDOperario") & String.Empty)
                Dim upd As Negocio.StockUpdateData
                upd = ProcessServer.ExecuteTask(Of Negocio.DataNumeroMovimientoSinc, Negocio.StockUpdateData)( _
                                            AddressOf Negocio.ProcesoStocks.Salida, _
                                            New Negocio.DataNumeroMovimientoSinc(data.NumMovimiento, dataSalida, True), _
                                            services)
                ReDim Preserve vResul(UBound(vResul) + 1)
                vResul(UBound(vResul)) = upd
                ' Results other than Ok leave the line state untouched.
                If upd.Estado = Negocio.EstadoStock.Ok Then
                    If data.QPendiente <> 0 AndAlso data.QStock <> data.QPendiente Then
                        dt.Rows(0)("Actualizado") = enumomcActualizado.Parcial
                    Else
                        dt.Rows(0)("Actualizado") = enumomcActualizado.Actualizado
                    End If
                End If
            Next
            ' Only the line is saved on this path; the control rows get no movement id here.
            BusinessHelper.UpdateTable(dt)
        End If
        Return vResul
    End Function

    ''' <summary>
    ''' Input for AddObraMaterialControlLote: the line id, the quantity used when no lot applies,
    ''' and the optional lot table.
    ''' </summary>
    <Serializable()> _
    Public Class datosAddObraMaterialControlLote
        Public IDLineaMaterialControl As Integer
        Public Cantidad As Double
        Public dtLote As DataTable

        Public Sub New(ByVal IDLineaMaterialControl As Integer, ByVal Cantidad As Double, ByVal dtLote As DataTable)
            Me.IDLineaMaterialControl = IDLineaMaterialControl
            Me.Cantidad = Cantidad
            Me.dtLote = dtLote
        End Sub
    End Class
    ''' <summary>
    ''' Builds control lot rows for a line and saves them, returning the table from al.Update, which
    ''' TratarStocks keeps as dtLoteControl.
    ''' </summary>
    <Task()> Public Shared Function AddObraMaterialControlLote(ByVal data As datosAddObraMaterialControlLote, ByVal services As ServiceProvider) As DataTable
        Dim al As New ObraMaterialControlLote
        Dim dtlote As DataTable = al.AddNew
        ' Prepared before the lot check so the same row serves both as the no-lot row and as the
        ' first lot row.
        Dim drLote As DataRow = dtlote.NewRow
        drLote("IDLineaLote") = AdminData.GetAutoNumeric
        drLote("IDLineaMaterialControl") = data.IDLineaMaterialControl
        drLote("QInterna") = data.Cantidad
        If Not IsNothing(data.dtLote) AndAlso data.dtLote.Rows.Count > 0 Then
            Dim dv As DataView = data.dtLote.DefaultView
            ' The filter is set on the table's DefaultView, and the loop below reads that same
            ' view, so only lots with Cantidad above zero are copied.
            dv.RowFilter = "Cantidad>0"
            If dv.Count > 0 Then
                Dim i As Integer
                For Each drlot As DataRowView In data.dtLote.DefaultView
                    ' i works only as a first-pass flag: the first lot reuses the row prepared
                    ' above, and every later lot gets a fresh row and a new id.
                    If i > 0 Then
                        drLote = dtlote.NewRow
                        drLote("IDLineaLote") = AdminData.GetAutoNumeric
                        drLote("IDLineaMaterialControl") = data.IDLineaMaterialControl
                    Else
                        i += 1
                    End If
                    ' For lot rows the lot's own Cantidad replaces the QStock placed in QInterna
                    ' above; lots of 2 and 3 give rows holding 2 and 3.
                    drLote("QInterna") = drlot("Cantidad")
                    drLote("Lote") = drlot("Lote")
                    drLote("Ubicacion") = drlot("Ubicacion")
                    ' Values are added through ItemArray, so drLote itself stays detached and can
                    ' be refilled on the next pass without changing the row already added.
                    dtlote.Rows.Add(drLote.ItemArray)
                Next
            Else
                ' When lots exist but none has Cantidad above zero, a single row with QStock and
                ' no lot is saved, and TratarStocks still sends it through ActualizarStocksLotes
                ' because dtLote has rows.
                dtlote.Rows.Add(drLote.ItemArray)
            End If
        Else
            dtlote.Rows.Add(drLote.ItemArray)
        End If
        Return al.Update(dtlote)
    End Function
End Class
