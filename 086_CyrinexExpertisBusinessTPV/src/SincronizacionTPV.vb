' Copies master data from the server's business objects into one POS machine's local SQL Server
' database, and moves delivery-note tickets recorded on that machine up to the server. On the
' download path, PrepararSincronizacion resolves the local connection and calls Sincronizar once
' per entity with one shared configSincronizacion. It then hands every resulting table to
' UpdateData and stamps the machine's last synchronization day. On the upload path,
' CopiaAlbaranesLocales reads the local header and child tables, gives headers and lines new
' server IDs and a server counter number, writes them to the server through UpdateData and then
' removes the local rows through DeleteData. Both paths build SQL as SELECT * over a table name
' and let SqlCommandBuilder derive the write commands from row states.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.Extensibility
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.Services
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Data.SqlClient
Imports System.Nullable
Imports System.Math

<Transactional()> _
Public Class SincronizacionTPV
    Inherits System.ContextBoundObject

#Region "Declaraciones"
    ''' <summary>
    ''' Selects which business object and which extra filter Sincronizar uses; the order of its
    ''' members does not set the order of synchronization, which is fixed in PrepararSincronizacion.
    ''' </summary>
    <Serializable()> Public Enum SincronizarEntidad As Integer
        Articulo
        ArticuloEstado
        CentroGestion
        TipoArticulo
        Familia
        Subfamilia
        UDMedida
        Operario
        Tarifa
        TarifaArticulo
        TarifaArticuloLinea
        Cliente
        ClienteDireccion
        ClienteTarifa
        ClienteDescuentoFamilia
        Almacen
        CentroGestionFormaPago
        FormaPago
        BancoPropio
        UsuarioCentroGestion
        CondicionEnvio
        FormaEnvio
        ModoTrasporte
        TipoIVA
    End Enum

    ''' <summary>
    ''' Input of a download run; the same instance stays inside configSincronizacion across every
    ''' Sincronizar call, so the payment-form and bank lists filled by one entity are seen by later
    ''' calls and remain in the caller's object afterwards.
    ''' </summary>
    <Serializable()> Public Class infoSincronizacion
        Public DataMaq As ParametrosConexionLocalTPV.DataFilMaquinaSinc
        Public FechaUltimaSincronizacion As Nullable(Of Date)
        Public IDCliente As String
        ''' <summary>
        ''' Both lists start as empty arrays so that UBound returns -1 and the first ReDim Preserve
        ''' grows them to a single slot at index 0; while empty, Sincronizar adds no list filter for
        ''' FormaPago or BancoPropio.
        ''' </summary>
        Public IDFormaPago() As String = New String() {}
        Public IDBancoPropio() As String = New String() {}
        Public dtCentroGestionFormaPago As DataTable
        Public Sub New(ByVal IDCentroGestion As String, ByVal IDMaquina As Guid)
            DataMaq = New ParametrosConexionLocalTPV.DataFilMaquinaSinc(IDCentroGestion, IDMaquina)
        End Sub
    End Class

    ''' <summary>
    ''' Carries the shared info plus the local connection string; entidad is overwritten before each
    ''' Sincronizar call, so one instance serves the whole sequence.
    ''' </summary>
    <Serializable()> Public Class configSincronizacion
        Public info As infoSincronizacion
        Public Connection As String
        Public entidad As SincronizarEntidad
        Public Sub New()
        End Sub
        Public Sub New(ByVal info As infoSincronizacion, ByVal Connection As String)
            Me.info = info
            Me.Connection = Connection
        End Sub
    End Class

    ''' <summary>
    ''' Lookup key for RecuperarIDMaquina: a management centre and a TPV identifier.
    ''' </summary>
    <Serializable()> Public Class DataMaquina
        Public IDCentroGestion As String
        Public IDTPV As String
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDCentroGestion As String, ByVal IDTPV As String)
            Me.IDCentroGestion = IDCentroGestion
            Me.IDTPV = IDTPV
        End Sub
    End Class
#End Region

#Region "Sincronización"
    ''' <summary>
    ''' Runs PrepararSincronizacion as an engine task with a new ServiceProvider.
    ''' </summary>
    Public Sub SincronizarServidorConBBDDLocal(ByVal info As infoSincronizacion)
        ProcessServer.ExecuteTask(Of infoSincronizacion)(AddressOf PrepararSincronizacion, info, New ServiceProvider())
    End Sub

    ''' <summary>
    ''' Reads every entity in a fixed sequence and only then writes to the local database, so
    ''' nothing is written locally until all reads from the server have finished; with an empty
    ''' local connection string nothing is read and an error is raised through ApplicationService.
    ''' </summary>
    <Task()> Public Shared Sub PrepararSincronizacion(ByVal data As infoSincronizacion, ByVal services As ServiceProvider)
        Dim cfg As New configSincronizacion(data, ConnectionLocal(data.DataMaq.IDCentroGestion, data.DataMaq.IDMaquina))
        If Length(cfg.Connection) > 0 Then
            Dim dtArticulo, dtAlmacen, dtArticuloEstado, dtBancoPropio, dtCentroGestion, dtSubfamilia, dtTipoIVA As DataTable
            cfg.entidad = SincronizarEntidad.Cliente
            Dim dtCliente As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.ClienteDireccion
            Dim dtClienteDireccion As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.ClienteTarifa
            Dim dtClienteTarifa As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.ClienteDescuentoFamilia
            Dim dtClienteDescuento As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.CentroGestion
            dtCentroGestion = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            ' CentroGestionFormaPago must be fetched before BancoPropio and FormaPago: while
            ' Sincronizar walks its rows it appends each non-empty IDFormaPago and IDBancoPropio
            ' to data's arrays, and those arrays become the InList filters of those two calls.
            ' Fetching it after them would bring down every bank and payment form that passes the
            ' date filter.
            cfg.entidad = SincronizarEntidad.CentroGestionFormaPago
            Dim dtCentroGestionFormaPago As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.BancoPropio
            dtBancoPropio = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.FormaPago
            Dim dtFormaPago As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.Almacen
            dtAlmacen = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.UsuarioCentroGestion
            Dim dtUsuarioCentroGestion As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.ArticuloEstado
            dtArticuloEstado = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.TipoArticulo
            Dim dtTipoArticulo As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.Familia
            Dim dtFamilia As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.Subfamilia
            dtSubfamilia = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.UDMedida
            Dim dtUDMedida As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.Operario
            Dim dtOperario As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.Tarifa
            Dim dtTarifa As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.TarifaArticulo
            Dim dtTarifaArticulo As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.TarifaArticuloLinea
            Dim dtTarifaArticuloLinea As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.Articulo
            dtArticulo = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            cfg.entidad = SincronizarEntidad.CondicionEnvio
            Dim dtCondicionEnvio As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)
            cfg.entidad = SincronizarEntidad.FormaEnvio
            Dim dtFormaEnvio As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)
            cfg.entidad = SincronizarEntidad.ModoTrasporte
            Dim dtModoTrasporte As DataTable = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)
            cfg.entidad = SincronizarEntidad.TipoIVA
            dtTipoIVA = ProcessServer.ExecuteTask(Of configSincronizacion, DataTable)(AddressOf Sincronizar, cfg, services)

            ' The write order is set by this argument list, not by the fetch order above;
            ' UpdateData processes the tables left to right and skips any entity that came back as
            ' Nothing because the server had no matching rows.
            UpdateData(cfg.Connection, dtCondicionEnvio, dtFormaEnvio, dtModoTrasporte, dtTipoIVA, _
                dtTipoArticulo, dtFamilia, dtSubfamilia, dtBancoPropio, dtFormaPago, dtArticuloEstado, dtUDMedida, _
                dtOperario, dtCliente, dtClienteDireccion, dtTarifa, dtAlmacen, _
                dtClienteTarifa, dtClienteDescuento, dtCentroGestion, dtCentroGestionFormaPago, _
                dtUsuarioCentroGestion, dtArticulo, dtTarifaArticulo, dtTarifaArticuloLinea)
            ' Reached only after UpdateData returns, and UpdateData rethrows SQL errors, so a
            ' failed write leaves the previous date in place and the next run fetches the same
            ' changes again.
            UpdateCentroGestionMaquina(data.DataMaq.IDMaquina)
        Else
            ApplicationService.GenerateError("No se ha configurado una conexión local. Proceso cancelado.")
        End If
    End Sub

    ''' <summary>
    ''' Returns, for one entity, a table with the server data's columns whose rows are either new
    ''' (Added) or merged copies of existing local rows (Modified), ready for UpdateData against the
    ''' local connection; returns Nothing when the server yields no rows.
    ''' </summary>
    <Task()> Public Shared Function Sincronizar(ByVal data As configSincronizacion, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable
        Dim f As New Filter
        ' filtro por fecha de modificacion.
        If Length(data.info.FechaUltimaSincronizacion) > 0 Then
            ' Añadimos fecha vacía al filtro.
            Dim FIltro As New Filter(FilterUnionOperator.Or)
            ' With a last run on day D, stored as D at 00:00, a record changed at 10:00 on day D
            ' is later than that value and is sent again; records whose audit date is null are
            ' always included because the two items are joined by Or.
            FIltro.Add(New DateFilterItem("FechaModificacionAudi", FilterOperator.MoreThan, data.info.FechaUltimaSincronizacion))
            FIltro.Add(New IsNullFilterItem("FechaModificacionAudi"))
            f.Add(FIltro)
        End If

        ' obj is late-bound under Option Strict Off, so Table, Filter and PrimaryKeyTable are
        ' resolved at run time on whichever business object the chosen case creates.
        Dim obj As Object
        Select Case data.entidad
            Case SincronizarEntidad.Almacen
                obj = New Negocio.Almacen
                ' Only entities tied to a centre or to a client get a key filter; the other cases
                ' are sent in full, apart from the date filter.
                f.Add(New StringFilterItem("IDCentroGestion", FilterOperator.Equal, data.info.DataMaq.IDCentroGestion))
            Case SincronizarEntidad.Articulo
                obj = New Negocio.Articulo
            Case SincronizarEntidad.ArticuloEstado
                obj = New Negocio.ArticuloEstado
            Case SincronizarEntidad.BancoPropio
                obj = New Negocio.BancoPropio
                ' When the array is empty (no CentroGestionFormaPago rows, or that entity not yet
                ' processed), no list filter is added and every bank passing the date filter is
                ' returned; FormaPago below behaves the same way.
                If data.info.IDBancoPropio.Length > 0 Then f.Add(New InListFilterItem("IDBancoPropio", data.info.IDBancoPropio))
            Case SincronizarEntidad.CentroGestion
                obj = New Negocio.CentroGestion
                f.Add(New StringFilterItem("IDCentroGestion", FilterOperator.Equal, data.info.DataMaq.IDCentroGestion))
            Case SincronizarEntidad.CentroGestionFormaPago
                obj = New CentroGestionFormaPago
                f.Add(New StringFilterItem("IDCentroGestion", FilterOperator.Equal, data.info.DataMaq.IDCentroGestion))
            Case SincronizarEntidad.Cliente
                obj = New Negocio.Cliente
                f.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, data.info.IDCliente))
            Case SincronizarEntidad.ClienteDireccion
                obj = New Negocio.ClienteDireccion
                f.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, data.info.IDCliente))
            Case SincronizarEntidad.ClienteTarifa
                obj = New Negocio.ClienteTarifa
                f.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, data.info.IDCliente))
            Case SincronizarEntidad.ClienteDescuentoFamilia
                obj = New Negocio.ClienteDescuentoFamilia
                f.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, data.info.IDCliente))
            Case SincronizarEntidad.Familia
                obj = New Negocio.Familia
            Case SincronizarEntidad.FormaPago
                obj = New Negocio.FormaPago
                If data.info.IDFormaPago.Length > 0 Then f.Add(New InListFilterItem("IDFormaPago", data.info.IDFormaPago))
            Case SincronizarEntidad.CondicionEnvio
                obj = New Negocio.CondicionEnvio
            Case SincronizarEntidad.FormaEnvio
                obj = New Negocio.FormaEnvio
            Case SincronizarEntidad.ModoTrasporte
                obj = New Negocio.ModoTrasporte
            Case SincronizarEntidad.Subfamilia
                obj = New Negocio.Subfamilia
            Case SincronizarEntidad.Tarifa
                obj = New Negocio.Tarifa
            Case SincronizarEntidad.TarifaArticulo
                obj = New Negocio.TarifaArticulo
            Case SincronizarEntidad.TarifaArticuloLinea
                obj = New Negocio.TarifaArticuloLinea
            Case SincronizarEntidad.TipoArticulo
                obj = New Negocio.TipoArticulo
            Case SincronizarEntidad.UDMedida
                obj = New Negocio.UdMedida
            Case SincronizarEntidad.UsuarioCentroGestion
                obj = New Negocio.UsuarioCentroGestion
                f.Add(New StringFilterItem("IDCentroGestion", FilterOperator.Equal, data.info.DataMaq.IDCentroGestion))
            Case SincronizarEntidad.Operario
                obj = New Business.General.Operario
            Case SincronizarEntidad.TipoIVA
                obj = New Negocio.TipoIva
        End Select

        Dim Entidad As String = obj.Table
        dt = obj.Filter(f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Clone copies only the schema, so dtUpdate starts empty with the server table's
            ' columns.
            Dim dtUpdate As DataTable = dt.Clone
            Dim dr As DataRow
            For Each dr In dt.Rows
                Dim fFiltro As New Filter
                Dim dc As DataColumn
                ' Establecemos el filtro de la clave primaria.
                Dim dtPK As DataTable = obj.PrimaryKeyTable()
                For Each dc In dtPK.Columns
                    fFiltro.Add(dc.ColumnName, dr(dc.ColumnName))
                Next

                If data.entidad = SincronizarEntidad.CentroGestionFormaPago Then
                    If Length(dr("IDFormaPago")) > 0 Then
                        ' The array grows by one slot for each row; two rows with the same payment
                        ' form store it twice, which only repeats an item in the later InList
                        ' filter.
                        ReDim Preserve data.info.IDFormaPago(UBound(data.info.IDFormaPago) + 1)
                        data.info.IDFormaPago(UBound(data.info.IDFormaPago)) = dr("IDFormaPago")
                    End If
                    If Length(dr("IDBancoPropio")) > 0 Then
                        ReDim Preserve data.info.IDBancoPropio(UBound(data.info.IDBancoPropio) + 1)
                        data.info.IDBancoPropio(UBound(data.info.IDBancoPropio)) = dr("IDBancoPropio")
                    End If
                End If

                ' One local SELECT per server row, built from the entity's table name and the key
                ' filter.
                Dim dtAdmitido As DataTable = GetDatos(Entidad, fFiltro, data.Connection)
                ' Si se encuentra el dato, se actualizan los datos que hayan cambiado.
                If Not dtAdmitido Is Nothing AndAlso dtAdmitido.Rows.Count > 0 Then
                    ' Iterates the local table's columns; values that are empty on the server are
                    ' not copied, so the local row keeps its own value in those columns.
                    For Each dc In dtAdmitido.Columns
                        If Length(dr(dc.ColumnName)) > 0 AndAlso dtAdmitido.Columns.Contains(dc.ColumnName) Then
                            dtAdmitido.Rows(0)(dc.ColumnName) = dr(dc.ColumnName)
                        End If
                    Next
                    ' If no column was assigned, the row would stay Unchanged and the adapter
                    ' would skip it; SetModified forces an UPDATE. ImportRow then keeps the
                    ' Modified state and the original values in dtUpdate.
                    If dtAdmitido.Rows(0).RowState = DataRowState.Unchanged Then dtAdmitido.Rows(0).SetModified()
                    dtUpdate.ImportRow(dtAdmitido.Rows(0))
                Else
                    ' Si no se encuentra el dato, se inserta el registro.
                    dtUpdate.Rows.Add(dr.ItemArray)
                End If
            Next
            ' UpdateData builds its SELECT from TableName, so the returned table must carry the
            ' entity's table name.
            dtUpdate.TableName = Entidad
            Return dtUpdate
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills a DataTable with every column of TableName, adding a WHERE from
    ''' AdminData.ComposeFilter when the filter has items; returns Nothing when the table name or
    ''' the connection string is empty. The adapter opens and closes the connection itself.
    ''' </summary>
    Private Shared Function GetDatos(ByVal TableName As String, ByVal f As Filter, ByVal ConnectionString As String) As DataTable
        If Length(TableName) > 0 Then
            If Length(ConnectionString) > 0 Then
                Dim Sentencia As String = "SELECT * FROM " & TableName
                If Not f Is Nothing AndAlso f.Count() <> 0 Then Sentencia &= " WHERE " & AdminData.ComposeFilter(f)
                Dim da As New SqlClient.SqlDataAdapter(Sentencia, ConnectionString)
                Dim dt As New DataTable
                da.Fill(dt)
                dt.TableName = TableName
                Return dt
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Stores only the date part, which is what the MoreThan filter in Sincronizar compares against
    ''' on the next run.
    ''' </summary>
    Private Shared Sub UpdateCentroGestionMaquina(ByVal IDMaquina As Guid)
        Dim dataPc As New PCCentroGestion
        Dim dr As DataRow = dataPc.GetItemRow(IDMaquina)
        dr("FechaUltimaSincronizacion") = Date.Today
        BusinessHelper.UpdateTable(dr.Table)
    End Sub
#End Region

    '***************************************'
    '* COPIAR ALBARANES DEL TPV AL SERVIDOR*'
    '* E INSERTAR EN LA FACTURACIÓN        *'
    '***************************************'
    <Task()> Public Shared Function CopiarAlbaranesLocales(ByVal Data As ParametrosConexionLocalTPV.DataFilMaquinaSinc, ByVal Services As ServiceProvider) As Integer
        ' Ignores the Services argument and runs CopiaAlbaranesLocales with a new ServiceProvider.
        Return ProcessServer.ExecuteTask(Of ParametrosConexionLocalTPV.DataFilMaquinaSinc, Integer)(AddressOf CopiaAlbaranesLocales, Data, New ServiceProvider())
    End Function

    ''' <summary>
    ''' Returns the number of tickets copied; when the local header table is empty or Nothing the
    ''' body is skipped and, as for any VB Function that reaches its end without Return, the result
    ''' is 0.
    ''' </summary>
    <Task()> Public Shared Function CopiaAlbaranesLocales(ByVal data As ParametrosConexionLocalTPV.DataFilMaquinaSinc, ByVal services As ServiceProvider) As Integer
        Dim ConexionLocal As String = ConnectionLocal(data.IDCentroGestion, data.IDMaquina)
        Dim dtTicketsLocal As DataTable = GetDatos("tbAlbaranVentaCabecera", Nothing, ConexionLocal)

        If Not dtTicketsLocal Is Nothing AndAlso dtTicketsLocal.Rows.Count > 0 Then
            ' Matriz de destino será la misma que la de origen porque insertamos en la misma tabla donde se lee.
            Dim dtTicketsServidor As DataTable = dtTicketsLocal.Clone

            ' Leemos las tablas hijas.
            Dim dtLineasLocal As DataTable = GetDatos("tbAlbaranVentaLinea", Nothing, ConexionLocal)
            ' Each child table is read whole and later matched to its header or line with
            ' DataTable.Select on the old local IDs.
            Dim dtAnaliticaLocal As DataTable = GetDatos("tbAlbaranVentaAnalitica", Nothing, ConexionLocal)
            Dim dtRepresentanteLocal As DataTable = GetDatos("tbAlbaranVentaRepresentante", Nothing, ConexionLocal)
            Dim dtLoteLocal As DataTable = GetDatos("tbAlbaranVentaLote", Nothing, ConexionLocal)
            Dim dtFormaPagoLocal As DataTable = GetDatos("tbAlbaranVentaFormaPago", Nothing, ConexionLocal)

            ' Creamos las matrices donde se insertaran las líneas para el envio al servidor.
            Dim dtLineasServidor As DataTable = dtLineasLocal.Clone
            Dim dtAnaliticaServidor As DataTable = dtAnaliticaLocal.Clone
            Dim dtRepresentanteServidor As DataTable = dtRepresentanteLocal.Clone
            Dim dtLoteServidor As DataTable = dtLoteLocal.Clone
            Dim dtFormaPagoServidor As DataTable = dtFormaPagoLocal.Clone

            'Inicializamos las variables para el filtro para la search de tablas hijas
            Dim iIDAlbaran As Integer
            Dim iIDLineaAlbaran As Integer

            Dim strFiltro As String
            Dim strFiltroLinea As String

            Dim iIDLote As Integer
            Dim iIDAnalitica As Integer
            Dim iIDRepresentante As Integer

            Dim drAlbaranLocal, drAlbaranServidor As DataRow
            ' Select() returns an array, so rows can be edited in place while the loop runs.
            For Each drAlbaranLocal In dtTicketsLocal.Select

                'Pedimos el número para el albaran que insertaremos en el servidor.
                iIDAlbaran = AdminData.GetAutoNumeric()

                ' Composed from the local IDAlbaran before the header row receives its new ID
                ' further down; composed afterwards, it would match none of the local lines or
                ' payment rows.
                strFiltro = New NumberFilterItem("IDAlbaran", drAlbaranLocal("IDAlbaran")).Compose(New AdoFilterComposer)

                'Para cada albarán sacamos las líneas de lo obtenido.
                If Not dtLineasLocal Is Nothing AndAlso dtLineasLocal.Rows.Count > 0 Then
                    Dim drLineaLocal, drLineaServidor As DataRow
                    For Each drLineaLocal In dtLineasLocal.Select(strFiltro)

                        iIDLineaAlbaran = AdminData.GetAutoNumeric()
                        ' Likewise taken from the old line ID before the line is renumbered, so
                        ' analytic, representative and lot rows are found by the key they had
                        ' locally.
                        strFiltroLinea = New NumberFilterItem("IDLineaAlbaran", drLineaLocal("IDLineaAlbaran")).Compose(New AdoFilterComposer)

                        If Not dtAnaliticaLocal Is Nothing AndAlso dtAnaliticaLocal.Rows.Count > 0 Then
                            Dim drAnalitica As DataRow
                            For Each drAnalitica In dtAnaliticaLocal.Select(strFiltroLinea)
                                ' Local rows are edited in place and their ItemArray is copied as
                                ' a new Added row into the server table; analytic and
                                ' representative rows keep their own IDs and only take the new
                                ' line ID, whereas lots also get a new IDLineaLote.
                                drAnalitica("IDLineaAlbaran") = iIDLineaAlbaran
                                dtAnaliticaServidor.Rows.Add(drAnalitica.ItemArray)
                            Next
                        End If
                        If Not dtRepresentanteLocal Is Nothing AndAlso dtRepresentanteLocal.Rows.Count > 0 Then
                            Dim drRepresentante As DataRow
                            For Each drRepresentante In dtRepresentanteLocal.Select(strFiltroLinea)
                                drRepresentante("IDLineaAlbaran") = iIDLineaAlbaran
                                dtRepresentanteServidor.Rows.Add(drRepresentante.ItemArray)
                            Next
                        End If
                        If Not dtLoteLocal Is Nothing AndAlso dtLoteLocal.Rows.Count > 0 Then
                            Dim drLote As DataRow
                            For Each drLote In dtLoteLocal.Select(strFiltroLinea)
                                drLote("IDLineaLote") = AdminData.GetAutoNumeric
                                drLote("IDLineaAlbaran") = iIDLineaAlbaran
                                dtLoteServidor.Rows.Add(drLote.ItemArray)
                            Next
                        End If
                        drLineaLocal("IDAlbaran") = iIDAlbaran
                        drLineaLocal("IDLineaAlbaran") = iIDLineaAlbaran
                        dtLineasServidor.Rows.Add(drLineaLocal.ItemArray)
                    Next
                End If
                ' Payment rows hang from the header, not from a line, so they are matched with the
                ' header filter and each gets its own new IDAlbVentaFormaPago.
                If Not dtFormaPagoLocal Is Nothing AndAlso dtFormaPagoLocal.Rows.Count > 0 Then
                    Dim drFormaPago As DataRow
                    For Each drFormaPago In dtFormaPagoLocal.Select(strFiltro)
                        drFormaPago("IDAlbVentaFormaPago") = AdminData.GetAutoNumeric
                        drFormaPago("IDAlbaran") = iIDAlbaran
                        dtFormaPagoServidor.Rows.Add(drFormaPago.ItemArray)
                    Next
                End If

                drAlbaranLocal("IDAlbaran") = iIDAlbaran
                ' The local ticket number is kept in NTicketDesconectado before NAlbaran is
                ' replaced by the server counter value.
                drAlbaranLocal("NTicketDesconectado") = drAlbaranLocal("NAlbaran")

                Dim ContadorObjeto As IPropertyAccessor = New DataRowPropertyAccessor(drAlbaranLocal)
                ' Obtenemos el número de albarán local
                Dim brd As New BusinessRuleData
                brd.Current = ContadorObjeto
                ' AsignarContadorTPV works on the row through the property accessor, so the
                ' IDContador it sets is read back from brd.Current just below.
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AlbaranVentaCabecera.AsignarContadorTPV, brd, New ServiceProvider)

                If Length(brd.Current("IDContador")) > 0 Then
                    ' Obtenemos el contador asignado en la serie.
                    Dim ValorContador As New Contador.DatosCounterValue(CType(brd.Current("IDContador"), String), New Negocio.AlbaranVentaCabecera, "NAlbaran", "FechaAlbaran", CDate(drAlbaranLocal("FechaAlbaran")))
                    drAlbaranLocal("NAlbaran") = ProcessServer.ExecuteTask(Of Contador.DatosCounterValue, String)(AddressOf Contador.CounterValue, ValorContador, New ServiceProvider)
                Else
                    ApplicationService.GenerateError("No hay un contador asignado para los Tickets. Proceso cancelado.")
                End If

                dtTicketsServidor.Rows.Add(drAlbaranLocal.ItemArray)
            Next

            Dim ConexionServidor As String = ConnectionServidor()
            ' Server writes run only after every ticket has been renumbered, in header, line,
            ' analytic, representative, lot and payment order.
            UpdateData(ConexionServidor, dtTicketsServidor, dtLineasServidor, dtAnaliticaServidor, dtRepresentanteServidor, dtLoteServidor, dtFormaPagoServidor)

            ' Deletes run children first and header last. The local DataTables still hold the rows
            ' edited above, but the DELETE commands built by SqlCommandBuilder match on original
            ' values, so the rows removed are the ones with their local keys.
            If Not dtFormaPagoLocal Is Nothing Then DeleteData(ConexionLocal, dtFormaPagoLocal)
            If Not dtLoteLocal Is Nothing Then DeleteData(ConexionLocal, dtLoteLocal)
            If Not dtRepresentanteLocal Is Nothing Then DeleteData(ConexionLocal, dtRepresentanteLocal)
            If Not dtAnaliticaLocal Is Nothing Then DeleteData(ConexionLocal, dtAnaliticaLocal)
            If Not dtLineasLocal Is Nothing Then DeleteData(ConexionLocal, dtLineasLocal)
            DeleteData(ConexionLocal, dtTicketsLocal)

            Return dtTicketsServidor.Rows.Count()
        End If
    End Function

    ''' <summary>
    ''' Builds a SQL Server connection string from the machine's stored local parameters; user and
    ''' password are set only when integrated security is off.
    ''' </summary>
    Private Shared Function ConnectionLocal(ByVal IDCentroGestion As String, ByVal IDMaquina As Guid) As String
        Dim Data As New ParametrosConexionLocalTPV.DataFilMaquinaSinc(IDCentroGestion, IDMaquina)
        Dim dc As dataConexionLocalTPV = ProcessServer.ExecuteTask(Of Object, dataConexionLocalTPV)(AddressOf ParametrosConexionLocalTPV.LoadParametrosMaquinaSincTPV, Data, New ServiceProvider)

        Dim ConnectionBuilder As New SqlClient.SqlConnectionStringBuilder
        ConnectionBuilder.DataSource = dc.ServerName
        ConnectionBuilder.InitialCatalog = dc.DataBase
        ConnectionBuilder.IntegratedSecurity = dc.IntegratedSecurity
        If dc.IntegratedSecurity = False Then
            ConnectionBuilder.UserID = dc.User
            ConnectionBuilder.Password = dc.Password
        End If

        Return ConnectionBuilder.ConnectionString
    End Function

    ''' <summary>
    ''' The server connection comes from AdminData, not from the machine parameters.
    ''' </summary>
    Private Shared Function ConnectionServidor() As String
        Return AdminData.GetConnectionString()
    End Function

    ''' <summary>
    ''' Writes each table with a SqlDataAdapter over SELECT * FROM its TableName and a
    ''' SqlCommandBuilder that derives INSERT, UPDATE and DELETE from row states, which needs a
    ''' primary key in that table for updates and deletes. Nothing entries are skipped; concurrency
    ''' and SQL errors are rethrown as SystemException with the original as inner exception. An
    ''' empty connection string raises the local-connection message even when the call targets the
    ''' server.
    ''' </summary>
    Private Shared Sub UpdateData(ByVal ConnectionString As String, ByVal ParamArray dtData() As Object)
        If Length(ConnectionString) > 0 Then
            If Not dtData Is Nothing Then
                ' Option Strict Off lets each Object argument be converted to DataTable here.
                For Each dt As DataTable In dtData
                    If Not dt Is Nothing Then
                        Try
                            Dim sSQL As String = "SELECT * FROM " & dt.TableName
                            Dim da As New System.Data.SqlClient.SqlDataAdapter(sSQL, ConnectionString)
                            Dim cmdb As New System.Data.SqlClient.SqlCommandBuilder(da)
                            da.Update(dt)
                        Catch cc As System.Data.DBConcurrencyException
                            ' The adapter raises DBConcurrencyException when an UPDATE or DELETE
                            ' affects zero rows.
                            Throw New SystemException(AdminData.GetMessageText("Error de concurrencia. Los datos han sido modificados por otro usuario"), cc)
                        Catch sqlex As SqlException
                            Throw New SystemException(AdminData.GetMessageText("Error en Base de Datos.") & vbCrLf & sqlex.Message, sqlex)
                        End Try
                    End If
                Next
            End If
        Else
            ApplicationService.GenerateError("No se ha configurado una conexión local. Modificaciones canceladas.")
        End If
    End Sub

    ''' <summary>
    ''' Marks every row Deleted and lets UpdateData send the DELETE commands; Select() snapshots the
    ''' rows into an array, so deleting during the loop does not disturb the enumeration.
    ''' </summary>
    Private Shared Sub DeleteData(ByVal ConnectionString As String, ByVal dtData As DataTable)
        Dim row As DataRow
        For Each row In dtData.Select()
            row.Delete()
        Next
        UpdateData(ConnectionString, dtData)
    End Sub

    ''' <summary>
    ''' Returns the IDMaquina of the first PCCentroGestion row matching centre and TPV; with no
    ''' match the function reaches its end and returns the default Guid, as Return Nothing also
    ''' does.
    ''' </summary>
    <Task()> Public Shared Function RecuperarIDMaquina(ByVal data As DataMaquina, ByVal services As ServiceProvider) As Guid
        Dim filtro As New Filter
        filtro.Add("IDCentroGestion", FilterOperator.Equal, data.IDCentroGestion)
        filtro.Add("IDTPV", FilterOperator.Equal, data.IDTPV)

        Dim PCCG As New PCCentroGestion()
        Dim dt As DataTable = PCCG.Filter(filtro)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim o As Object = dt.Rows(0)("IDMaquina")
            If o Is Nothing Then
                Return Nothing
            Else
                Return CType(o, Guid)
            End If
        End If

    End Function

    ''' <summary>
    ''' Reports whether the local header table holds any row, that is, whether tickets are waiting
    ''' to be uploaded; any exception, such as a missing table or an unreachable database, yields
    ''' False.
    ''' </summary>
    <Task()> Public Shared Function ComprobarTicketsPendientes(ByVal data As ParametrosConexionLocalTPV.DataFilMaquinaSinc, ByVal services As ServiceProvider) As Boolean
        Dim cnxLocal As SqlConnection = New SqlConnection(ConnectionLocal(data.IDCentroGestion, data.IDMaquina))
        Dim strSQL As String = "SELECT * FROM tbAlbaranVentaCabecera"
        Dim commandCabacera As System.Data.Common.DbCommand = cnxLocal.CreateCommand
        commandCabacera.CommandText = strSQL
        commandCabacera.Connection = cnxLocal

        Try
            cnxLocal.Open()
            Dim dataReader As SqlDataReader = commandCabacera.ExecuteReader()
            ' The connection is closed on every path before returning, including the exception
            ' path.
            If dataReader.HasRows Then
                cnxLocal.Close()
                Return True
            Else
                cnxLocal.Close()
                Return False
            End If
        Catch ex As Exception
            ' No existe tabla o no se puede conectar a la bbdd y se devuelve false.
            cnxLocal.Close()
            Return False
        End Try
    End Function

End Class
