' Drives a grid of purchase request lines. Users filter the lines, check some of them and run one
' of four batch processes on them: assign suppliers, deny the requests, request offers or create
' purchase orders. Each toolbar action calls a small wrapper, which calls EjecutarProceso with its
' enumAccion value. EjecutarProceso prunes the checked rows, hands them to a business process and
' then unchecks the rows and re-runs the query so the grid shows the new states. QueryExecuting
' turns the filter controls into query criteria, and InitFilterCriteria restores their defaults on
' load and after a clear. Option Compare Text makes the string comparisons in this class,
' including Select Case on column keys, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIGestionDeSolicitud
    Inherits CIMnto

#Region " Atributos "

    ''' <summary>
    ''' Form key of the request maintenance screen that AccionVerSolicitud opens.
    ''' </summary>
    Private Const cnMNTO_SOLICITUD As String = "MntoSolici"

#End Region

#Region " Form handlers "

    Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The context is cleared on every call, so values from an earlier call never carry over. Only
    ''' the grid's own entity gets the current row's supplier, and it gets a Fecha only when the row
    ''' has a delivery date. Any other entity receives an empty context.
    ''' </summary>
    Private Sub CIGestionDeSolicitud_BusinessCalling(ByVal sender As Object, ByVal e As Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        e.Data.Context.Clear()

        Select Case e.EntityName
            Case MyBase.Grid.EntityName
                e.Data.Context.Item("IDProveedor") = Me.Grid.GetValue("IDProveedor")

                If Length(Me.Grid.GetValue("FechaEntrega")) > 0 Then
                    e.Data.Context.Item("Fecha") = Me.Grid.GetValue("FechaEntrega")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The DesignMode guard keeps application calls out of the designer. LoadEnums runs before
    ''' InitFilterCriteria, so the combos already hold their enum lists when their values are set.
    ''' </summary>
    Private Sub CIGestionDeSolicitud_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadToolbarActions()
            LoadGridActions()
            LoadEnums()
            InitFilterCriteria()
        End If
    End Sub

    Private Sub LoadToolbarActions()
        ' Each entry binds a parameterless wrapper, because ActionProcedure takes no arguments.
        ' The wrapper then passes its own enumAccion value to EjecutarProceso.
        FormActions.Add("Asignación de Proveedores", New Engine.UI.ActionProcedure(AddressOf AsignarProveedores), Engine.UI.ExpertisApp.GetIcon("xProveedores.ico", Nothing))
        AddSeparator()
        FormActions.Add("Denegar Solicitudes", New Engine.UI.ActionProcedure(AddressOf DenegarSolicitudes))
        FormActions.Add("Petición de Ofertas", New Engine.UI.ActionProcedure(AddressOf PeticionOfertas), Engine.UI.ExpertisApp.GetIcon("xConceptos.ico", Nothing))
        FormActions.Add("Generar Pedidos de Compras", New Engine.UI.ActionProcedure(AddressOf GenerarPedidosCompra), Engine.UI.ExpertisApp.GetIcon("xPedidoCompra.ico", Nothing))
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Solicitud", New Engine.UI.ActionProcedure(AddressOf AccionVerSolicitud), Engine.UI.ExpertisApp.GetIcon("xSolicitudes.ico", Nothing))
        Grid.Actions.Add("Ver Artículo", New Engine.UI.ActionProcedure(AddressOf AccionVerArticulo), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    Private Sub LoadEnums()
        cboEstado.DataSource = Engine.UI.EnumData.EnumView("enumscEstado")
        cboEstadoDif.DataSource = Engine.UI.EnumData.EnumView("enumscEstado")
        ' Maps the numeric Estado values in the grid column to the same enum texts the state
        ' combos show.
        Engine.UI.EnumData.PopulateValueList("enumscEstado", Grid.Columns("Estado"))
        cboObservaciones.DataSource = Engine.UI.EnumData.EnumView("enumBoolean")
    End Sub

    Private Sub InitFilterCriteria()
        cboEstado.Value = CInt(Business.BusinessEnum.enumscEstado.TODOS)
        ' QueryExecuting turns this default into a NotEqual filter on Estado, so rows in state 4
        ' stay hidden until the user changes the combo.
        cboEstadoDif.Value = 4
        cboObservaciones.Value = CInt(Business.BusinessEnum.enumBoolean.TODOS)
        ' QueryExecuting filters with QPendiente > this value, so by default only lines with a
        ' pending quantity are listed.
        nbxQPendiente.Value = 0
    End Sub
#End Region

#Region " Constantes "

    ''' <summary>
    ''' The members take 1001, 1002, 1003 and 1004. The values are used only to pick a branch in
    ''' EjecutarProceso and CargarMensajeResultadoProceso.
    ''' </summary>
    Private Enum enumAccion As Integer
        PedidoCompra = 1001
        Oferta
        DenegarSolicitud
        ReasignaProveedores
    End Enum

#End Region

#Region " Procesos "

    ''' <summary>
    ''' Works on a copy of the checked rows (dt) and removes rows from it, never from the grid. The
    ''' Else branch returns when no rows are checked. Every branch except the missing-supplier exit
    ''' unchecks the rows and re-runs the query at the end.
    ''' </summary>
    Private Sub EjecutarProceso(ByVal Opcion As enumAccion)
        Dim ds As DataEngine, dt As DataTable, oLog As Business.General.LogProcess

        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dRows() As DataRow

            ' Si es asignación de proveedores o denegada los criterios de filtro son diferentes a pedidos de compra y ofertas 
            If Opcion <> enumAccion.ReasignaProveedores AndAlso Opcion <> enumAccion.DenegarSolicitud Then
                ' Only offers and purchase orders drop rows by state and quantity, so only they
                ' get this warning. It is shown before the pruning, even when no rows survive it.
                ExpertisApp.GenerateMessage("Se procesarán las lineas con cantidades y no se tendrán en cuenta las solicitudes rechazadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Cursor = Cursors.WaitCursor

            Dim oFiltro As Filter = New Filter
            dt = Grid.CheckedRecords

            ds = New DataEngine
            Select Case Opcion
                Case enumAccion.PedidoCompra
                    '############################################################################

                    oFiltro.Add(New IsNullFilterItem("IDProveedor"))

                    ' A single checked row with no supplier aborts the whole purchase order run.
                    ' The cursor is reset here, and the rows stay checked because the refresh at
                    ' the end is skipped.
                    dRows = dt.Select(oFiltro.Compose(New AdoFilterComposer))
                    If Not IsNothing(dRows) AndAlso dRows.Length > 0 Then
                        Cursor = Cursors.Default
                        ExpertisApp.GenerateMessage("El Proveedor es un dato Obligatorio. Por favor revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If


                    ' The OR union removes any row whose Estado is 3 or more, or whose quantity is
                    ' 0. For example, Estado 1 with quantity 5 is kept, Estado 3 with quantity 5
                    ' is removed, and Estado 1 with quantity 0 is removed.
                    oFiltro.Clear()
                    oFiltro.UnionOperator = FilterUnionOperator.Or
                    oFiltro.Add(New NumberFilterItem("Estado", FilterOperator.GreaterThanOrEqual, 3))
                    oFiltro.Add(New NumberFilterItem("CantidadMarca1", 0))
                    Dim drCheckedUpd() As DataRow = dt.Select(oFiltro.Compose(New AdoFilterComposer))

                    Dim drEliminar As DataRow
                    For Each drEliminar In drCheckedUpd
                        drEliminar.Delete()
                    Next
                    ' AcceptChanges takes the deleted rows out of Rows. Without it, Rows.Count
                    ' would still count them, and reading fields of a Deleted row in the loop
                    ' below would throw.
                    dt.AcceptChanges()
                    If dt.Rows.Count > 0 Then
                        Dim dr As DataRow
                        'Crea una matriz para almacenar únicamente los campos necesarios.
                        Dim pincExCompra As Negocio.DataSolicitudCompra()
                        pincExCompra = New Negocio.DataSolicitudCompra() {}
                        Dim pExCompra As Negocio.DataSolicitudCompra
                        For Each dr In dt.Rows
                            pExCompra = New Negocio.DataSolicitudCompra(CInt(dr("IDLineaSolicitud")), CDbl(dr("CantidadMarca1")))

                            ' Grows the array by one slot per row. An empty array (Length 0)
                            ' becomes one element, and the row is stored at index 0.
                            ReDim Preserve pincExCompra(pincExCompra.Length)
                            pincExCompra(pincExCompra.Length - 1) = pExCompra
                        Next

                        ' The process receives the line id and quantity pairs plus the counter the
                        ' user picked in advContador. advContador_SetPredefinedFilter limits that
                        ' counter to purchase order or offer counters.
                        Dim pCompra As New Negocio.DataPrcCrearPedidoCompraSolicitudCompra(pincExCompra, Me.advContador.Text)
                        Dim oLogPedido As Business.General.LogProcess = DirectCast(ds.RunProcess(GetType(Negocio.PrcCrearPedidoCompraSolicitudCompra), pCompra), Business.General.LogProcess)
                        Cursor = Cursors.Default
                        ' The returned log is shown to the user as purchase-order results.
                        CommonMembers.TratarLog(oLogPedido, Business.BusinessEnum.enumTipoDocumentoCreado.PedidoCompra, True, True, Nothing)
                    Else
                        ExpertisApp.GenerateMessage("No hay líneas para generar ningún proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                ' Uses the same state and quantity pruning as purchase orders but has no supplier
                ' check. SolicitudesOfertar builds the offer input from the rows that survive.
                Case enumAccion.Oferta
                    oFiltro.Clear()
                    oFiltro.UnionOperator = FilterUnionOperator.Or
                    oFiltro.Add(New NumberFilterItem("Estado", FilterOperator.GreaterThanOrEqual, 3))
                    oFiltro.Add(New NumberFilterItem("CantidadMarca1", 0))


                    Dim drCheckedUpd() As DataRow = dt.Select(oFiltro.Compose(New AdoFilterComposer))
                    Dim drEliminar As DataRow
                    For Each drEliminar In drCheckedUpd
                        drEliminar.Delete()
                    Next
                    dt.AcceptChanges()
                    If dt.Rows.Count > 0 Then

                        ' SolicitudesOfertar is called only when rows remain, so it returns an
                        ' array here and never Nothing.
                        Dim arrSolicitudes As Compra.DataSolicitud() = Me.SolicitudesOfertar(dt)
                        Dim pCrear As New Compra.DataPrcCreacionOfertaCompraSolicitud(arrSolicitudes, Me.advContador.Text)
                        oLog = DirectCast(ds.RunProcess(GetType(Compra.PrcCrearOfertaSolicitud), pCrear), Business.General.LogProcess)

                        CommonMembers.TratarLog(oLog, Business.BusinessEnum.enumTipoDocumentoCreado.OfertaCompra, True, True, Nothing)
                    Else
                        ExpertisApp.GenerateMessage("No hay líneas para generar ningún proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                Case enumAccion.DenegarSolicitud
                    ' Denial sends every checked row, whatever its state or quantity, with the
                    ' target state scDenegada. The returned table is not read, and the success
                    ' message is shown as soon as the task call returns.
                    Dim ep As New Compra.SolicitudCompraLinea.DataSolicitud()
                    ep.dt = dt
                    ep.Estado = Business.BusinessEnum.enumscEstado.scDenegada
                    ExpertisApp.ExecuteTask(Of Compra.SolicitudCompraLinea.DataSolicitud, DataTable)(AddressOf Compra.SolicitudCompraLinea.ActualizarSolicitudCompraLinea, ep)
                    Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Case enumAccion.ReasignaProveedores
                    Dim numLineasSinProveedor As Integer

                    ' The form treats a return of -2 as some lines being left without a supplier,
                    ' and it then asks the user to type the supplier into the grid. Any other
                    ' value is reported as success.
                    numLineasSinProveedor = ExpertisApp.ExecuteTask(Of DataTable, Integer)(AddressOf Compra.SolicitudCompraLinea.AsignacionDeProveedor, dt)
                    Cursor = Cursors.Default
                    If numLineasSinProveedor <> -2 Then
                        ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ExpertisApp.GenerateMessage("Las líneas a las que no se les ha asignado un Proveedor es por que no existe un Proveedor asignado para el artículo. Rellene el Proveedor en la consulta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

            End Select

            ' Unchecking before Execute means the re-queried grid starts with nothing checked and
            ' shows the states the process just changed.
            Me.UnCheckAllRecords()
            Execute()

            Cursor = Cursors.Default
        Else
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas para generar ningún proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
    End Sub

    ''' <summary>
    ''' Builds the offer input from the rows with a non-zero quantity, adding the article and
    ''' purchase unit to each. When the table is Nothing or empty, the function falls through and
    ''' returns Nothing.
    ''' </summary>
    Private Function SolicitudesOfertar(ByVal dtMarcados As DataTable) As Compra.DataSolicitud()
        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            Dim oFiltro As Filter
            Dim arrSolicitudes() As Compra.DataSolicitud

            arrSolicitudes = New Compra.DataSolicitud() {}

            oFiltro = New Filter
            oFiltro.Add(New NumberFilterItem("CantidadMarca1", FilterOperator.NotEqual, 0))
            Dim aDrChequeados() As DataRow = dtMarcados.Select(oFiltro.Compose(New AdoFilterComposer))
            Dim drCheckedCant As DataRow
            Dim exCompra As Compra.DataSolicitud
            For Each drCheckedCant In aDrChequeados
                exCompra = New Compra.DataSolicitud(CInt(drCheckedCant("IDLineaSolicitud")), CDbl(drCheckedCant("CantidadMarca1")), CStr(drCheckedCant("IDArticulo")), CStr(drCheckedCant("IDUDCompra")))
                ' UBound of the empty starting array is -1, so the first ReDim creates index 0 and
                ' the row is stored there.
                ReDim Preserve arrSolicitudes(UBound(arrSolicitudes) + 1)
                arrSolicitudes(UBound(arrSolicitudes)) = exCompra
            Next

            Return arrSolicitudes
        End If
    End Function

    ''' <summary>
    ''' strResultado is a comma-separated list of document numbers. A comma selects the plural
    ''' wording, and the | in each message is filled with the full list.
    ''' </summary>
    Private Sub CargarMensajeResultadoProceso(ByVal Opcion As enumAccion, ByVal strResultado As String)
        Cursor = Cursors.Default
        Dim flag As System.Windows.Forms.DialogResult

        ' An empty result means no document was created, so no form is offered.
        If strResultado.Length = 0 Then
            ExpertisApp.GenerateMessage("No se han generado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Only the Oferta case asks the question. For any other option, flag keeps its default
            ' value, which is not Yes, so no form opens.
            Select Case Opcion
                Case enumAccion.Oferta
                    If InStr(1, strResultado, ",", CompareMethod.Text) <> 0 Then
                        ExpertisApp.GenerateMessage("Se han generado las Ofertas Nº |.", MessageBoxButtons.OK, MessageBoxIcon.Information, strResultado)
                        flag = ExpertisApp.GenerateMessage("¿Desea cargar el mantenimiento de Ofertas de Compra Nº |?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, strResultado)
                    Else
                        ExpertisApp.GenerateMessage("Se ha generado la Oferta Nº |.", MessageBoxButtons.OK, MessageBoxIcon.Information, strResultado)
                        flag = ExpertisApp.GenerateMessage("¿Desea cargar el mantenimiento de la Oferta de Compra Nº |?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, strResultado)
                    End If
            End Select
            If flag = DialogResult.Yes Then
                Dim i As Integer
                ' Only the first number of the list is opened. For example, with "OF001,OF002" the
                ' comma is at position 6, and Left with 5 characters gives "OF001".
                i = InStr(1, strResultado, ",", CompareMethod.Text)
                If i <> 0 Then strResultado = Strings.Left(strResultado, i - 1)
                If Opcion = enumAccion.PedidoCompra Then
                    ExpertisApp.OpenForm("MPEDC", New StringFilterItem("NPedido", FilterOperator.Equal, strResultado), Nothing, Nothing)
                Else
                    ExpertisApp.OpenForm("MNTOOFCOMP", New StringFilterItem("IDOferta", FilterOperator.Equal, strResultado), Nothing, Nothing)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' These wrappers give the toolbar parameterless targets for the four EjecutarProceso options.
    ''' </summary>
    Private Sub AsignarProveedores()
        EjecutarProceso(enumAccion.ReasignaProveedores)
    End Sub
    Private Sub GenerarPedidosCompra()
        EjecutarProceso(enumAccion.PedidoCompra)
    End Sub
    Private Sub PeticionOfertas()
        EjecutarProceso(enumAccion.Oferta)
    End Sub
    Private Sub DenegarSolicitudes()
        EjecutarProceso(enumAccion.DenegarSolicitud)
    End Sub

#End Region

#Region " Acciones "

    ''' <summary>
    ''' Does nothing when the current row has no IDSolicitud. Otherwise it opens request maintenance
    ''' filtered to that request.
    ''' </summary>
    Private Sub AccionVerSolicitud()
        If Length(Grid.Value("IDSolicitud")) > 0 Then
            ExpertisApp.OpenForm(cnMNTO_SOLICITUD, New StringFilterItem("IDSolicitud", Grid.Value("IDSolicitud")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the current row has no IDArticulo. Otherwise it opens the article form
    ''' filtered to that article.
    ''' </summary>
    Private Sub AccionVerArticulo()
        If Length(Me.Grid.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
        End If
    End Sub

#End Region

#Region " Filtro "

    ''' <summary>
    ''' Each control adds one criterion. The date and request-id pairs give inclusive ranges, and
    ''' the two Estado criteria can apply together as an Equal and a NotEqual.
    ''' </summary>
    Private Sub CIGestionDeSolicitud_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.advIdArticulo.Text, FilterType.String)
        e.Filter.Add("IdProveedor", FilterOperator.Equal, Me.advIDProveedor.Text, FilterType.String)
        e.Filter.Add("IdOperario", FilterOperator.Equal, Me.AdvIDOperario.Text, FilterType.String)
        If cboEstado.Value <> Business.BusinessEnum.enumscEstado.TODOS Then
            e.Filter.Add("Estado", FilterOperator.Equal, Me.cboEstado.Value, FilterType.Numeric)
        End If
        If cboEstadoDif.Value <> Business.BusinessEnum.enumscEstado.TODOS Then
            e.Filter.Add("Estado", FilterOperator.NotEqual, Me.cboEstadoDif.Value, FilterType.Numeric)
        End If

        e.Filter.Add("FechaSolicitud", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaSolicitud", FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Value, FilterType.Date)
        e.Filter.Add("IDSolicitud", FilterOperator.GreaterThanOrEqual, Me.advIdSolicitudDesde.Value, FilterType.String)
        e.Filter.Add("IDSolicitud", FilterOperator.LessThanOrEqual, Me.advIdSolicitudHasta.Value, FilterType.String)

        e.Filter.Add("IdCentroGestion", FilterOperator.Equal, Me.advCentroGestion.Text, FilterType.String)
        If Me.cboObservaciones.Value <> Business.BusinessEnum.enumBoolean.TODOS Then
            If Me.cboObservaciones.Value = Business.BusinessEnum.enumBoolean.True Then
                e.Filter.Add("TieneObservaciones", FilterOperator.GreaterThan, 0, FilterType.Numeric)
            Else
                e.Filter.Add("TieneObservaciones", FilterOperator.Equal, 0, FilterType.Numeric)
            End If
        End If
        e.Filter.Add("QPendiente", FilterOperator.GreaterThan, Me.nbxQPendiente.Value, FilterType.Numeric)
    End Sub

    ''' <summary>
    ''' Blanks both dates with DBNull before the engine clears the filter. FilterCleared then puts
    ''' back the combo and quantity defaults.
    ''' </summary>
    Private Sub CIGestionDeSolicitud_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        cbxFechaDesde.Value = DBNull.Value
        cbxFechaHasta.Value = DBNull.Value
    End Sub

    Private Sub CIGestionDeSolicitud_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        InitFilterCriteria()
    End Sub

#End Region

#Region " Grid events "

    ''' <summary>
    ''' Reacts to clicks on a cell, or on the area whose HitTest value is 13, by dispatching on the
    ''' key of the column under the mouse.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Grid
            Select Case .HitTest()
                Case Janus.Windows.GridEX.GridArea.Cell, 13
                    Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                    If Not IsNothing(col) Then
                        Select Case col.Key
                            Case "BotonObservaciones"
                                Dim oFT As Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                                oFT = New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                                ' Appending String.Empty turns a DBNull remark into "", so the
                                ' dialog always gets a string.
                                oFT.Texto = Grid.Value("Observaciones") & String.Empty

                                oFT.ShowDialog()

                                ' The row is written only when the text changed. The comparison is
                                ' ordinal, so it is case-sensitive despite Option Compare Text,
                                ' and an edit that only changes case counts as a change.
                                If Not String.Equals(Grid.Value("Observaciones") & String.Empty, oFT.Texto, System.StringComparison.Ordinal) Then
                                    .SetValue("Observaciones", oFT.Texto)
                                End If
                                oFT.Dispose()
                            Case "BotonEspecificacion"
                                Dim oESI As frmEspArticulo
                                oESI = New frmEspArticulo()
                                ' Opens the article specifications for the current request line,
                                ' using its line id, article id and description.
                                oESI.AbrirEspecificaciones(CInt(Me.Grid.Value("IdLineaSolicitud")), CStr(Me.Grid.Value("IdArticulo")), CStr(Me.Grid.Value("DescArticulo")), True)
                        End Select
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' A supplier typed into the grid is looked up by primary key. If it does not exist, the user
    ''' is told and the edit is cancelled, so the cell keeps its old value. An empty value skips the
    ''' lookup. Select Case matches the key "IdProveedor" case-insensitively under Option Compare
    ''' Text.
    ''' </summary>
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Dim oProveedor As New Negocio.Proveedor, dtProveedor As DataTable
        With Grid
            Select Case e.Column.Key
                Case "IdProveedor"
                    If Length(e.Value & String.Empty) > 0 Then
                        dtProveedor = oProveedor.SelOnPrimaryKey(e.Value)
                        If dtProveedor.Rows.Count = 0 Then
                            ExpertisApp.GenerateMessage("El Proveedor | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Information, e.Value & String.Empty)
                            e.Cancel = True
                        Else
                            .SetValue("IDProveedor", e.Value)
                        End If
                    End If

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Editing the quantity column flags the records as modified for the base form.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        Select Case e.Column.Key
            Case "CantidadMarca1"
                MyBase.RecordsState = Engine.UI.RecordsState.Modified
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' The counter search lists only counters whose Entidad is the purchase order header or the
    ''' offer header, combined with OR.
    ''' </summary>
    Private Sub advContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advContador.SetPredefinedFilter
        Dim [oF] As Filter
        [oF] = New Filter
        [oF].UnionOperator = FilterUnionOperator.Or
        [oF].Add(New StringFilterItem("Entidad", FilterOperator.Equal, "PedidoCompraCabecera"))
        [oF].Add(New StringFilterItem("Entidad", FilterOperator.Equal, "OfertaCabecera"))
        e.Filter.Add([oF])
    End Sub

    ''' <summary>
    ''' Clears every check before a record is saved.
    ''' </summary>
    Private Sub CIGestionDeSolicitud_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        Me.UnCheckAllRecords()
    End Sub
End Class
