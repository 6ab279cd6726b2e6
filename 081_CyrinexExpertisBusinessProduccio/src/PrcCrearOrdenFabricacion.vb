' Creates and saves one manufacturing order from an OFCab header by running its registered tasks
' in order. The first task turns OFCab into a DocumentoOF, and every later task works on that
' document: defaults, quantities, warehouse, dates, structure, route, state, origins and
' validation. A transaction then opens and the document is saved. AñadirAResultado commits the
' transaction and appends the order's IDOrden and NOrden to the shared LogProcess. OnException
' rolls back and records the failure in that same log. PrcCrearOF runs this process once for each
' OFCab, with Continue on exceptions.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class PrcCrearOrdenFabricacion
    Inherits Expertis.Engine.BE.BusinessProcesses.Process

#Region "Definiciòn RegisterTasks lista para extender"
    ''' <summary>
    ''' Task order matters. The transaction begins only after validation and RecalcularProgramacion,
    ''' and the commit happens in AñadirAResultado. Any exception from a task between those two
    ''' points is therefore rolled back by OnException.
    ''' </summary>
    Public Overrides Sub RegisterTasks()

        ' Preparo los datos necesarios para generar y generar el DocumentoOF
        Me.AddTask(Of OFCab, DocumentoOF)(AddressOf ProcesoOF.CrearDocumentoOrdenFabricacion)

        ' Asigno valores generales, los de la cabecera y cantidades
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.AsignarValoresPredeterminadosGenerales)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.AsignarValoresOFCab)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.AsignarCantidades)

        ' Asigno almacén y fechas
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.AsignarAlmacen)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.AsignarFechas)

        ' Genero estructura y Ruta Tipo, y luego les asigno valores
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.GenerarEstructuraTipo)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.GenerarRutaTipo)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.AsignarValoresArticulo)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.AsignarValores)

        ' Si sin cantidades, centro de gestión la dejo aprobada o terminada...
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.AsignarCentroGestion)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.ComprobarEstadoParaCerrar)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.ControlarComponentes)

        ' Genero Orígenes
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.GenerarOrigenes)

        ' Validamos el documento antes de Guardarlo
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.ValidarDocumento)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.ComprobarPadresOrigenes)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.RecalcularProgramacion)

        ' GUARDAR EN LA BASE DE DATOS
        Me.AddTask(Of DocumentoOF)(AddressOf General.Comunes.BeginTransaction)
        Me.AddTask(Of DocumentoOF)(AddressOf General.Comunes.UpdateDocument)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.RegistrarOFS)
        Me.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.ProcesoPostUpdate)

        Me.AddTask(Of DocumentoOF)(AddressOf AñadirAResultado)
    End Sub

    <Task()> Public Shared Sub AñadirAResultado(ByVal Doc As DocumentoOF, ByVal services As ServiceProvider)

        ' The commit comes before the log entry, so an order is only recorded as created once its
        ' transaction has been committed.
        ProcessServer.ExecuteTask(Of Boolean)(AddressOf General.Comunes.CommitTransaction, True, services)

        Dim Log As General.LogProcess
        Log = services.GetService(Of General.LogProcess)()
        ' Without a registered LogProcess, this falls back to a new local instance so that the
        ' code below has an object to work on.
        If Log Is Nothing Then Log = New General.LogProcess()

        ' UBound requires CreatedElements to already be an array. The array grows by one: with an
        ' upper bound of 2 it becomes 0 to 3, and the new element goes in slot 3.
        ReDim Preserve Log.CreatedElements(0 To UBound(Log.CreatedElements) + 1)

        Log.CreatedElements(UBound(Log.CreatedElements)) = New General.CreateElement
        Log.CreatedElements(UBound(Log.CreatedElements)).IDElement = Doc.HeaderRow("IDOrden")
        Log.CreatedElements(UBound(Log.CreatedElements)).NElement = Doc.HeaderRow("NOrden")

    End Sub

    Protected Overrides Function OnException(ByVal exceptionArgs As ProcessExceptionArgs) As OnExceptionBehaviour

        ProcessServer.ExecuteTask(Of Boolean)(AddressOf General.Comunes.RollbackTransaction, True, exceptionArgs.Services)

        ' There is no null check here, so a LogProcess service must be registered before this
        ' process runs.
        Dim Log As General.LogProcess = exceptionArgs.Services.GetService(Of General.LogProcess)()
        ' The array is resized to 0 to Length, which adds exactly one slot. For example, a length
        ' of 2 becomes indices 0 to 2, so the new error goes at Length - 1 = 2 after the resize.
        ReDim Preserve Log.Errors(0 To Log.Errors.Length)

        ' TaskData is not a DocumentoOF when the failure happens in the first task, which receives
        ' OFCab. In that case the error is logged with an empty description.
        Dim Doc As DocumentoOF = TryCast(exceptionArgs.TaskData, DocumentoOF)
        If Doc Is Nothing Then
            Log.Errors(Log.Errors.Length - 1) = New General.ClassErrors(String.Empty, exceptionArgs.Exception.Message)
            Return MyBase.OnException(exceptionArgs)
        End If

        Dim oType As String = String.Empty
        ' Only the first origin is described, so Origenes needs at least one element. Any origin
        ' kind not listed below leaves oType empty.
        Select Case Doc.Cabecera.Origenes(0).Origen
            Case EnumOrigenPRDOF.ExplosionOrdenVenta
                oType = "Explosión Orden"
            Case EnumOrigenPRDOF.Mantenimiento
                oType = "Mantenimiento"
            Case EnumOrigenPRDOF.Obra
                oType = "Obra"
            Case EnumOrigenPRDOF.PedidoVenta
                oType = "Pedido de Venta"
            Case EnumOrigenPRDOF.PrevisionVenta
                oType = "Previsión de Venta"
            Case EnumOrigenPRDOF.Programa
                oType = "Programa"
            Case EnumOrigenPRDOF.PuntoPedido
                oType = "Stock Punto Pedido"
        End Select

        ' For example, a PedidoVenta origin produces "En el Origen: Pedido de Venta con
        ' Identificador: " followed by its NOrigen.
        Dim Description As String = "En el Origen: " & oType & " con Identificador: " & Doc.Cabecera.Origenes(0).NOrigen
        Log.Errors(Log.Errors.Length - 1) = New General.ClassErrors(Description, exceptionArgs.Exception.Message)
        Return MyBase.OnException(exceptionArgs)

    End Function

#End Region

End Class
