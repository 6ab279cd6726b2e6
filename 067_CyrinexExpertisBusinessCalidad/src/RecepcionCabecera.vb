' Manages quality-control receipt headers: it validates them, gives new rows a counter and a
' provisional number, and turns a counter into a final receipt number when a new row is saved. On
' delete it clears the receipt link on the purchase delivery lines. CrearRecepcionesCalidad builds
' receipts from a table of selected delivery lines in a fixed order. AgruparRecepciones groups the
' lines by supplier and article and expands each line into one row per lot.
' PrepararRecepcionCabecera and PrepararRecepcionLinea then build each header and its lines, and
' PrepararAlbaranLineas points the delivery lines back at the new receipts. These tasks share
' state through one infoRecepcionDatos instance that the caller changes between calls.
Option Compare Text
Option Strict Off

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Filter
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.General

Public Class RecepcionCabecera
    Inherits BusinessHelper

#Region " Nombre de la entidad "

    ''' <summary>
    ''' Name of the physical table the base helper is bound to; the counter calls further down use
    ''' the entity name "RecepcionCabecera" instead.
    ''' </summary>
    Private Const cnEntidad As String = "tbRecepcionCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Validaciones "

    ''' <summary>
    ''' Registra las tareas de validación
    ''' </summary>
    ''' <param name="validateProcess">Proceso de validación</param>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        ' Base validation tasks are registered first, so they run before the mandatory-field and
        ' duplicate-key checks added below.
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Validad los datos obligatorios
    ''' </summary>
    ''' <param name="data">Datos a validar</param>
    ''' <param name="services">Proveedor de servicios</param>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Each check raises through GenerateError, so the first missing field found stops
        ' validation and the later fields are not checked.
        If Length(data("IDRecepcion")) = 0 Then ApplicationService.GenerateError("La Recepcion es un dato obligatorio.")
        If Length(data("FechaRecepcion")) = 0 Then ApplicationService.GenerateError("La Fecha Recepcion es un dato obligatorio.")
        If Length(data("IDProveedor")) = 0 Then ApplicationService.GenerateError("El Proveedor es un dato obligatorio")
        If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El Artículo es obligatorio.")
    End Sub

    ''' <summary>
    ''' Valida la clave primaria
    ''' </summary>
    ''' <param name="data">Datos a validar</param>
    ''' <param name="services">Proveedor de servicios</param>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only rows being inserted are checked; a modified row keeps its own key and would always
        ' find itself in the table.
        If data.RowState = DataRowState.Added Then
            ' Reads the stored table by the incoming key; any row returned means the receipt
            ' number is already taken.
            Dim oDt As DataTable = New RecepcionCabecera().SelOnPrimaryKey(data("IDRecepcion"))
            If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then ApplicationService.GenerateError("El Código introducido ya existe.")
        End If
    End Sub

#End Region

#Region " Creacion de nuevas recepciones "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Runs after the base add-new tasks, so the row already exists with its base defaults when
        ' the counter and provisional number are filled in.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Order matters: AsignarValorProvisional reads the IDContador that
        ' AsignarContadorPredeterminado has just set.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValorProvisional, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oContador As New Contador
        Dim oDatos As Contador.DatosDefaultCounterValue = New Contador.DatosDefaultCounterValue
        oDatos.row = data
        oDatos.EntityName = "RecepcionCabecera"
        oDatos.FieldName = "IDRecepcion"
        ' LoadDefaultCounterValue receives the row inside oDatos and works on the counter
        ' configured for the IDRecepcion field of the RecepcionCabecera entity.
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oDatos, services)
        ' Copies the counter id from the row held in oDatos back into data, so the counter chosen
        ' by the task ends up on the row being created.
        data("IDContador") = oDatos.row("IDContador")
    End Sub

    <Task()> Public Shared Sub AsignarValorProvisional(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' With no counter on the row, nothing is done and IDRecepcion stays empty until
        ' ValidarPorContador runs at save time.
        If Length(data("IDContador")) > 0 Then
            ' Loads the counters registered for this entity type, each with its ValorProvisional,
            ' the number shown before the real one is taken.
            Dim dtValProv As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, GetType(RecepcionCabecera).Name, services)
            Dim aRows() As DataRow = dtValProv.Select("IDContador = " & Quoted(CType(data("IDContador"), String)))
            If Not IsNothing(aRows) AndAlso aRows.Length > 0 Then
                data("IDRecepcion") = aRows(0)("ValorProvisional")
            Else
                Dim dtCont As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDefault, GetType(RecepcionCabecera).Name, services)
                If Not dtCont Is Nothing AndAlso dtCont.Rows.Count > 0 Then
                    data("IDContador") = dtCont.Rows(0)("IDContador")
                    aRows = dtValProv.Select("IDContador = " & Quoted(CType(data("IDContador"), String)))
                    If Not IsNothing(aRows) AndAlso aRows.Length > 0 Then
                        data("IDRecepcion") = aRows(0)("ValorProvisional")
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region " Actualizar Recepciones "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' Only this task is added to the update process; it gives rows in the Added state their
        ' final receipt number at save time.
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarPorContador)

    End Sub

    <Task()>
    Public Shared Sub ValidarPorContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Rows that were already stored keep their number; only inserts take a value from a
        ' counter.
        If data.RowState = DataRowState.Added Then
            ' No number yet: use the row's counter or, failing that, the default counter; with
            ' neither available, the save is stopped with an error.
            If Length(data("IDRecepcion")) = 0 Then
                If Length(data("IdContador")) > 0 Then
                    ' CounterValueID returns the next value of the given counter, which becomes
                    ' the definitive receipt number.
                    data("IDRecepcion") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                Else
                    Dim DatosDefault As New Contador.DatosDefaultCounterValue
                    DatosDefault.row = data
                    DatosDefault.EntityName = "RecepcionCabecera"
                    DatosDefault.FieldName = "IDRecepcion"
                    ' Same default-counter lookup as AsignarContadorPredeterminado; it writes
                    ' IDContador into the row when a default counter exists.
                    ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, DatosDefault, services)
                    If Length(data("IDContador")) > 0 Then
                        data("IDRecepcion") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                    Else
                        ApplicationService.GenerateError("No se ha configurado contador predeterminado para la recepción.")
                    End If
                End If
            Else
                ' The row already has a number, such as the provisional value from
                ' AsignarValorProvisional, but it also has a counter, so the number is replaced
                ' with the counter's next real value; without a counter, a number typed by hand is
                ' kept.
                If Length(data("IDContador")) > 0 Then
                    data("IDRecepcion") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
                End If
            End If
        End If
    End Sub

#End Region

#Region " Borrar Recepciones "

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)

        ' Runs for every deleted header, so delivery lines never keep a link to a receipt that no
        ' longer exists.
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarAlbaran)
    End Sub

    <Task()> Public Shared Sub ActualizarAlbaran(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A header without a number cannot be linked from any delivery line, so there is nothing
        ' to clear.
        If Length(data("IDRecepcion")) > 0 Then
            Dim ftAlbaranCompraLinea As Filter
            ftAlbaranCompraLinea = New Filter
            ftAlbaranCompraLinea.Add(New NumberFilterItem("IDRecepcion", data("IDRecepcion")))

            Dim DtAlbaranCompraLinea As DataTable
            ' The delivery lines are read straight from the physical table, without the business
            ' object, and are filtered numerically on the receipt number.
            DtAlbaranCompraLinea = New DataEngine().Filter("tbAlbaranCompraLinea", ftAlbaranCompraLinea)

            If Not DtAlbaranCompraLinea Is Nothing AndAlso DtAlbaranCompraLinea.Rows.Count > 0 Then
                ' Clearing the link on every delivery line found for this receipt lets those lines
                ' be received again, since PrepararRecepcionLinea skips lines that already
                ' have a receipt.
                For Each rAlbaranLinea As DataRow In DtAlbaranCompraLinea.Rows
                    rAlbaranLinea.Item("IDRecepcion") = DBNull.Value
                Next

                ' The table was read under its tb-prefixed physical name; it is renamed to the
                ' entity name before being passed to UpdateTable.
                DtAlbaranCompraLinea.TableName = "AlbaranCompraLinea"
                UpdateTable(DtAlbaranCompraLinea)
            End If
        End If
    End Sub

#End Region

#Region "Crear recepciones calidad"

    ''' <summary>
    ''' Genera las recepciones de calidad. Actualiza el albarán de compra y actuliza las recepcione de producción
    ''' </summary>
    ''' <param name="Dt">Datatable con los datos agrupados</param>
    ''' <returns>Cadena de caracteres con los id de las recepciones creadas</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function CrearRecepcionesCalidad(ByVal Dt As DataTable, ByVal services As ServiceProvider) As String
        ' This empty table is handed to AgruparRecepciones as DtRecepCabecera, which adds its
        ' columns and one row per supplier/article group; the loop below walks those rows.
        Dim DtLineas As DataTable = New DataTable
        Dim datosAgruparCal As New infoRecepcionDatos

        datosAgruparCal.DtData = Dt
        datosAgruparCal.DtRecepCabecera = DtLineas
        ' The returned table has one row per delivery lot, or per line when a line has no lots,
        ' and is kept in DtLineas on the shared object for PrepararRecepcionLinea.
        datosAgruparCal.DtLineas = ProcessServer.ExecuteTask(Of infoRecepcionDatos, DataTable)(AddressOf AgruparRecepciones, datosAgruparCal, services)

        Dim DtRecepcionCabecera As DataTable
        ' Empty tables that already have the header and line schema; prepared rows are copied into
        ' them through ItemArray so they can be saved in one go.
        DtRecepcionCabecera = New RecepcionCabecera().AddNew

        Dim DtRecepcionLinea As DataTable
        DtRecepcionLinea = New RecepcionLinea().AddNew

        Dim IDRecepcion As String
        Dim sIDproveedor As String
        If Not DtLineas Is Nothing AndAlso DtLineas.Rows.Count > 0 Then
            Dim row As DataRow
            For Each row In DtLineas.Select()
                ' The shared object carries the current group's article, and sIDproveedor its
                ' supplier; both are used in the Select just below.
                If datosAgruparCal.IDArticulo <> row("IDArticulo") Then datosAgruparCal.IDArticulo = row("IDArticulo")
                If sIDproveedor <> row("IDProveedor") Then sIDproveedor = row("IDProveedor")
                datosAgruparCal.IDAlbaran = row("IDAlbaran")

                ' Builds one header for the group, taking the supplier from the group's delivery
                ' and giving it a counter-based IDRecepcion.
                Dim rRecepCabecera As DataRow = ProcessServer.ExecuteTask(Of infoRecepcionDatos, DataRow)(AddressOf PrepararRecepcionCabecera, datosAgruparCal, services)
                DtRecepcionCabecera.Rows.Add(rRecepCabecera.ItemArray)


                If Not DtRecepcionCabecera Is Nothing AndAlso DtRecepcionCabecera.Rows.Count > 0 Then
                    'recorremos todas las líneas por id albaran, artículo y proveedor
                    Dim IdCabe As Integer
                    Dim rLineaAlbaran As DataRow
                    ' Picks the grouped lot rows of the current article and supplier; rows from
                    ' the same delivery line share IDLineaAlbaran.
                    For Each rLineaAlbaran In datosAgruparCal.DtLineas.Select("IDArticulo = '" & datosAgruparCal.IDArticulo & "' AND IDProveedor='" & sIDproveedor & "'")

                        ' IdCabe holds the last line handled, so the remaining lot rows of that
                        ' line are skipped: PrepararRecepcionLinea already turns every lot row of
                        ' the line into receipt lines in one call.
                        If IdCabe <> rLineaAlbaran("IDLineaAlbaran") Then
                            datosAgruparCal.IDLineaAlbaran = rLineaAlbaran("IDLineaAlbaran")
                            ' Every line of the group is tied to the header just added, which is
                            ' always the last row of DtRecepcionCabecera.
                            datosAgruparCal.IDrecepcion = DtRecepcionCabecera.Rows(DtRecepcionCabecera.Rows.Count - 1)("IDRecepcion")

                            Dim DtLinRecepcion As DataTable = ProcessServer.ExecuteTask(Of infoRecepcionDatos, DataTable)(AddressOf PrepararRecepcionLinea, datosAgruparCal, services)
                            Dim rLinRecepcion As DataRow
                            For Each rLinRecepcion In DtLinRecepcion.Rows
                                DtRecepcionLinea.Rows.Add(rLinRecepcion.ItemArray)

                            Next

                            IdCabe = rLineaAlbaran("IDLineaAlbaran")
                        End If
                    Next

                End If
            Next
            ' Built from all receipt lines in memory, before anything is saved, so every delivery
            ' line can take the IDRecepcion of the receipt line that refers to it.
            Dim DtAlbaranLineas As DataTable = ProcessServer.ExecuteTask(Of DataTable, DataTable)(AddressOf PrepararAlbaranLineas, DtRecepcionLinea, services)
            Dim rRecepcion As DataRow
            For Each rRecepcion In DtRecepcionCabecera.Select()
                ' Builds the comma-separated return value; headers numbered 101 and 102 give
                ' "101,102". When no grouped rows exist, nothing is created and Nothing is
                ' returned.
                If Length(IDRecepcion) Then
                    IDRecepcion = IDRecepcion & "," & rRecepcion("IDRecepcion")
                Else
                    IDRecepcion = rRecepcion("IDRecepcion")
                End If
            Next
            If Not DtRecepcionCabecera Is Nothing Then
                ' Headers are saved before their lines so that the lines' IDRecepcion refers to a
                ' stored header; the lines go through the RecepcionLinea business object.
                UpdateTable(DtRecepcionCabecera)
            End If
            Dim BusinessRecepcionLin As RecepcionLinea = New RecepcionLinea()
            If Not DtRecepcionLinea Is Nothing Then
                BusinessRecepcionLin.Update(DtRecepcionLinea)
            End If

            Dim BusinessAlbaranLinea As AlbaranCompraLinea = New AlbaranCompraLinea()
            If Not DtAlbaranLineas Is Nothing Then
                ' Saving the delivery lines last records which receipt each line now belongs to;
                ' PrepararRecepcionLinea skips lines marked this way.
                UpdateTable(DtAlbaranLineas)
            End If
        End If

        Return IDRecepcion

    End Function
    ''' <summary>
    ''' Working state passed between the steps: input and grouped tables, plus the current delivery,
    ''' article, delivery line and receipt, which CrearRecepcionesCalidad overwrites before each
    ''' call.
    ''' </summary>
    Public Class infoRecepcionDatos
        Public DtData As DataTable
        Public DtRecepCabecera As DataTable
        Public IDAlbaran As Integer
        Public IDArticulo As String
        Public IDLineaAlbaran As Integer
        Public IDrecepcion As Integer
        Public DtLineas As DataTable
    End Class

    ''' <summary>
    ''' Agrupa los datos para generar las recepciones de calidad
    ''' </summary>
    ''' <param name="RecepcionDato">Tipo infoRecepcionDatos con los datos necesarios</param>
    ''' <returns>Datatable con las líneas del albarán agrupadas</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function AgruparRecepciones(ByVal RecepcionDato As infoRecepcionDatos, ByVal services As ServiceProvider) As DataTable
        Dim DataLineas As DataTable
        Dim Dt As DataTable = New Datatable

        ' One slot per input row; an empty input gives a zero-length array, no query is run, and
        ' an empty table without columns is returned.
        Dim aListLineas(RecepcionDato.DtData.Rows.Count - 1) As Object
        Dim i As Integer
        For i = 0 To RecepcionDato.DtData.Rows.Count - 1
            aListLineas(i) = RecepcionDato.DtData.Rows(i).Item("IDlineaAlbaran")
        Next
        If aListLineas.Length > 0 Then
            Dim f As New Filter
            f.Add(New InListFilterItem("IDLineaAlbaran", aListLineas, FilterType.Numeric))
            ' The view gives supplier, article and delivery for each requested delivery line.
            DataLineas = New DataEngine().Filter("vNegCalidadCrearRecepcion", f)
        End If

        If DataLineas Is Nothing Then Return Dt
        If DataLineas.Rows.Count > 0 Then
            ' Group columns are added to the caller's table, so the groups reach
            ' CrearRecepcionesCalidad through RecepcionDato.DtRecepCabecera rather than through
            ' the return value.
            With RecepcionDato.DtRecepCabecera
                .Columns.Add("IDProveedor", GetType(String))
                .Columns.Add("IDAlbaran", GetType(Integer))
                .Columns.Add("IDLineaAlbaran", GetType(Integer))
                .Columns.Add("IDArticulo", GetType(String))
            End With

            With Dt
                .Columns.Add("IDLineaAlbaran", GetType(Integer))
                .Columns.Add("IDAlbaran", GetType(Integer))
                .Columns.Add("QInterna", GetType(Double))
                .Columns.Add("Lote", GetType(String))
                .Columns.Add("Ubicacion", GetType(String))
                .Columns.Add("FechaEntrega", GetType(Date))
                .Columns.Add("IDArticulo", GetType(String))
                .Columns.Add("IDProveedor", GetType(String))
            End With

        End If

        Dim fila As DataRow
        Dim sIDProveedor As String
        Dim sIDArticulo As String
        Dim nIDAlbaran As Integer
        ' Sorting by supplier then article puts each pair in one run, so a new group starts
        ' whenever either value differs from the previous row.
        For Each fila In DataLineas.Select("", "IDProveedor, IDArticulo")
            If Not sIDArticulo = fila("IDArticulo") OrElse Not sIDProveedor = fila("IDProveedor") Then
                nIDAlbaran = fila("IDAlbaran")
                sIDProveedor = fila("IDProveedor")
                sIDArticulo = fila("IDArticulo")
                Dim fcabRepcabNew As DataRow
                fcabRepcabNew = RecepcionDato.DtRecepCabecera.NewRow
                fcabRepcabNew("IDProveedor") = sIDProveedor
                fcabRepcabNew("IDAlbaran") = nIDAlbaran
                fcabRepcabNew("IDLineaAlbaran") = fila("IDLineaAlbaran")
                fcabRepcabNew("IDArticulo") = fila("IDArticulo")
                RecepcionDato.DtRecepCabecera.Rows.Add(fcabRepcabNew)

            End If

            Dim DtLotes As DataTable

            ' A delivery line with lots produces one row per lot with that lot's quantity and
            ' location; a line without lots produces a single row.
            DtLotes = New AlbaranCompraLote().Filter(New NumberFilterItem("IDLineaAlbaran", fila("IDLineaAlbaran")))
            If DtLotes.Rows.Count > 0 Then
                Dim rLote As DataRow
                For Each rLote In DtLotes.Rows
                    Dim fila2 As DataRow
                    fila2 = Dt.NewRow
                    fila2("IDAlbaran") = nIDAlbaran
                    fila2("IDArticulo") = sIDArticulo
                    fila2("IDLineaAlbaran") = fila("IDLineaAlbaran")
                    fila2("IDProveedor") = fila("IDProveedor")
                    fila2("QInterna") = rLote("QInterna")
                    fila2("Lote") = rLote("Lote")
                    fila2("Ubicacion") = rLote("Ubicacion")
                    Dim rLinea As DataRow()
                    ' The delivery date comes from the caller's input row with the same line id,
                    ' not from the database; when no such row is found, FechaEntrega stays null.
                    rLinea = RecepcionDato.DtData.Select("IDLineaAlbaran=" & fila("IDLineaAlbaran"))
                    If rLinea.Length > 0 Then
                        fila2("FechaEntrega") = rLinea(0)("FechaAlbaran")
                    End If
                    Dt.Rows.Add(fila2)
                Next

            Else
                Dim fila2 As DataRow
                fila2 = Dt.NewRow
                fila2("IDAlbaran") = nIDAlbaran
                fila2("IDArticulo") = sIDArticulo
                fila2("IDLineaAlbaran") = fila("IDLineaAlbaran")
                fila2("IDProveedor") = fila("IDProveedor")
                Dim rLinea As DataRow()
                ' Without lots, the quantity, lot and location are taken from the caller's input
                ' row for that line.
                rLinea = RecepcionDato.DtData.Select("IDLineaAlbaran=" & fila("IDLineaAlbaran"))
                If rLinea.Length > 0 Then
                    fila2("QInterna") = rLinea(0)("QInterna")
                    fila2("Lote") = rLinea(0)("Lote")
                    fila2("Ubicacion") = rLinea(0)("Ubicacion")
                    fila2("FechaEntrega") = rLinea(0)("FechaAlbaran")
                End If
                Dt.Rows.Add(fila2)
            End If
        Next

        Return Dt
    End Function

    ''' <summary>
    ''' Asigna el valor provisional al CounterValue
    ''' </summary>
    ''' <param name="data">Datatable con las líneas del albarán agrupadas</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub AsignarIDRecepcion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only rows that already carry a counter get a number; otherwise IDRecepcion is left as it
        ' is.
        If Not IsDBNull(data("IDContador")) Then
            Dim DatosCounter As New Contador.DatosCounterValue
            DatosCounter.IDCounter = data("IDContador")

            ' Takes the counter's next value as the definitive receipt number, so this header is
            ' not renumbered at save time.
            data("IDRecepcion") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
        End If
    End Sub

    ''' <summary>
    ''' Prepara la cabecera de la recepcion de calidad
    ''' </summary>
    ''' <param name="RecepcionDato">Tipo infoRecepcionDatos con los datos necesarios</param>
    ''' <returns>Datarow con la recepción preparada</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function PrepararRecepcionCabecera(ByVal RecepcionDato As infoRecepcionDatos, ByVal services As ServiceProvider) As DataRow
        Dim DtAlbaranCab As DataTable
        Dim bAlbaranCab As New AlbaranCompraCabecera
        ' Reads the delivery header to get the supplier; Rows(0) below means the delivery must
        ' exist.
        DtAlbaranCab = bAlbaranCab.Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, RecepcionDato.IDAlbaran))

        Dim DtRecepCab As DataTable
        ' AddNewForm gives a single new row, read as Rows(0), that carries the add-new defaults,
        ' including IDContador when one is set.
        DtRecepCab = New RecepcionCabecera().AddNewForm

        Dim rRecepcabecera As DataRow
        rRecepcabecera = DtRecepCab.Rows(0)

        rRecepcabecera("IDProveedor") = DtAlbaranCab.Rows(0)("IDProveedor")
        rRecepcabecera("FechaRecepcion") = Today
        rRecepcabecera("IDArticulo") = RecepcionDato.IDArticulo
        ' Receipts are created with Estado 0.
        rRecepcabecera("Estado") = 0
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIDRecepcion, rRecepcabecera, services)

        Return rRecepcabecera
    End Function

    ''' <summary>
    ''' Prepara las lineas de las recepciones de calidad
    ''' </summary>
    ''' <param name="RecepcionDato">Tipo infoRecepcionDatos con los datos necesarios</param>
    ''' <returns>Datatble de recepcionesCalidadLineas</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function PrepararRecepcionLinea(ByVal RecepcionDato As infoRecepcionDatos, ByVal services As ServiceProvider) As DataTable
        Dim bALbCab As New AlbaranCompraCabecera
        Dim bAlbLin As New AlbaranCompraLinea
        Dim bParam As New Parametro
        Dim brecepLin As New RecepcionLinea
        'Comprobamos la cabecera del albaran
        Dim DtAlCab As DataTable
        ' Despite the name, this holds the delivery line itself, read by its id; its IDRecepcion
        ' shows whether it already belongs to a receipt.
        DtAlCab = bAlbLin.Filter(New NumberFilterItem("IDLineaAlbaran", RecepcionDato.IDLineaAlbaran))

        Dim DtRecepLineas As DataTable

        DtRecepLineas = brecepLin.addnew

        ' A line that already has a receipt gets no receipt lines: the empty table is returned and
        ' the caller adds nothing for it.
        If DtAlCab.Rows(0).IsNull("IDRecepcion") OrElse Length(DtAlCab.Rows(0)("IDRecepcion")) = 0 Then
            'ComprobamosLasLíneasdeAlbarán 
            With DtRecepLineas
                Dim aFilas() As DataRow
                ' Takes every grouped lot row of this delivery line, so one receipt line is
                ' created per lot.
                aFilas = RecepcionDato.DtLineas.Select(New StringFilterItem("IDLineaAlbaran", DtAlCab.Rows(0)("IDLineaAlbaran")).Compose(New AdoFilterComposer))
                If aFilas.Length > 0 Then
                    For i As Integer = 0 To aFilas.Length - 1
                        ' Lot rows with no supplier or article are left out.
                        If Length(aFilas(i)("IDProveedor")) > 0 AndAlso Length(aFilas(i)("IDArticulo")) > 0 Then
                            Dim aRowNew As DataRow
                            aRowNew = DtRecepLineas.NewRow
                            ' Receipt line ids come from the application's autonumber, not from a
                            ' counter.
                            aRowNew("IDLineaRecepcion") = AdminData.GetAutoNumeric
                            aRowNew("IDRecepcion") = RecepcionDato.IDrecepcion
                            aRowNew("IDAlbaran") = DtAlCab.Rows(0)("IDAlbaran")
                            aRowNew("IDLineaAlbaran") = DtAlCab.Rows(0)("IDLineaAlbaran")

                            'Sacamos el certificado del proveedor
                            Dim bArticuloProv As New ArticuloProveedor
                            Dim DtArtProv As DataTable
                            Dim ftArtProv As New Filter
                            ftArtProv.Add("IDProveedor", aFilas(i)("IDProveedor"))
                            ftArtProv.Add("IDArticulo", aFilas(i)("IDArticulo"))

                            ' The quality certificate is taken from the article-supplier record
                            ' for this pair; without one, the field is left unset.
                            DtArtProv = bArticuloProv.Filter(ftArtProv)
                            If Not DtArtProv Is Nothing AndAlso DtArtProv.Rows.Count > 0 Then
                                aRowNew("certificadoCalidad") = DtArtProv.Rows(0)("CertificadoCalidad")
                            End If

                            aRowNew("Lote") = aFilas(i)("Lote")
                            aRowNew("Ubicacion") = aFilas(i)("Ubicacion")
                            aRowNew("QServida") = aFilas(i)("QInterna")

                            'Obtenemos la fechadeentra
                            Dim DtAlbCabecera As DataTable
                            ' The delivery date is read again from the delivery header for each
                            ' lot row, replacing the date carried in the grouped rows.
                            DtAlbCabecera = bALbCab.Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, DtAlCab.Rows(0)("IDAlbaran"), FilterType.Numeric))
                            aRowNew("FechaEntrega") = DtAlbCabecera.Rows(0)("fechaAlbaran")

                            'recogemos el iddemerito
                            Dim DtParam As DataTable
                            ' The demerit id comes from the parameter keyed CALDEM; when it is not
                            ' configured, IDDemerito is left unset.
                            DtParam = bParam.SelOnPrimaryKey("CALDEM")
                            If Not DtParam Is Nothing AndAlso DtParam.Rows.Count > 0 Then
                                aRowNew("IDDemerito") = DtParam.Rows(0)("Valor")
                            End If
                            .Rows.Add(aRowNew)
                        End If
                    Next

                End If
            End With

        End If
        Return DtRecepLineas

    End Function

    ''' <summary>
    ''' Prepara los datos necesarios para actualizar el albaran de compra
    ''' </summary>
    ''' <param name="DtLineas">Datos necesarios de las recepciones calidad</param>
    ''' <returns>Dt con los previa actualización</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function PrepararAlbaranLineas(ByVal DtLineas As DataTable, ByVal services As ServiceProvider) As DataTable
        Dim IDLineasAlbaran As String
        If DtLineas.Rows.Count > 0 Then
            Dim row As DataRow
            For Each row In DtLineas.Select
                If Length(IDLineasAlbaran) Then
                    IDLineasAlbaran = IDLineasAlbaran & ","
                End If
                IDLineasAlbaran = IDLineasAlbaran & row("IDLineaAlbaran")
            Next
        End If

        Dim DtAlbaranLineas As DataTable
        Dim bAlbaranLineas As New AlbaranCompraLinea
        ' Reads the matching delivery lines, one row each however many lots pointed at them.
        DtAlbaranLineas = bAlbaranLineas.Filter(New InListFilterItem("IDLineaAlbaran", Split(IDLineasAlbaran, ","), FilterType.Numeric))

        If Not DtAlbaranLineas Is Nothing AndAlso DtAlbaranLineas.Rows.Count > 0 Then
            Dim rLinea As DataRow
            Dim rLineaRefer() As DataRow
            For Each rLinea In DtAlbaranLineas.Select
                ' Each delivery line is given the IDRecepcion of the first receipt line that
                ' refers to it; all lot rows of a line share one receipt, so the first is enough.
                rLineaRefer = DtLineas.Select("IDLineaAlbaran = " & rLinea("IDLineaAlbaran"))
                rLinea("IDRecepcion") = rLineaRefer(0)("IDRecepcion")
            Next
        End If

        ' Only the in-memory rows are changed here; CrearRecepcionesCalidad saves them after
        ' headers and lines.
        Return DtAlbaranLineas

    End Function

#End Region

End Class
