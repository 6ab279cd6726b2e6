' Turns one SolCabCompra header into a saved DocumentoSolicitud and records the new request number
' in the LogProcess. The first task builds the document from the header, and every later task
' works on that same document in the order registered: counter, operator, management centre,
' lines, decimals, specifications, save, then logging. If a task fails, the transaction is rolled
' back and an error labelled by the header's origin is added to the log.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class PrcCrearSolicitudCompra
    Inherits Process(Of SolCabCompra, DocumentoSolicitud)

    Public Overrides Sub RegisterTasks()
        AddTask(Of SolCabCompra, DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.CrearDocumentoSolicitud)
        AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.AsignarContador)
        AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.AsignarOperario)
        AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.AsignarCentroGestion)
        AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.CrearLineas)
        AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.AplicarDecimalesLineas)
        AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.AsignarEspecificaciones)
        AddTask(Of DocumentoSolicitud)(AddressOf Comunes.UpdateDocument)
        ' This runs after UpdateDocument, so it reads the IDSolicitud held in the header row at
        ' that point.
        AddTask(Of DocumentoSolicitud)(AddressOf AñadirAResultado)
    End Sub

    <Task()> Public Shared Sub AñadirAResultado(ByVal Doc As DocumentoSolicitud, ByVal services As ServiceProvider)
        Dim log As LogProcess = services.GetService(Of LogProcess)()
        If log Is Nothing Then log = New LogProcess
        ' The array grows by one slot. For an empty array, UBound is -1, so it becomes size (0)
        ' and index 0 takes the entry. The array must already exist, because UBound cannot read a
        ' Nothing array.
        ReDim Preserve log.CreatedElements(UBound(log.CreatedElements) + 1)
        log.CreatedElements(UBound(log.CreatedElements)) = New CreateElement
        log.CreatedElements(UBound(log.CreatedElements)).NElement = CStr(Doc.HeaderRow("IDSolicitud"))
    End Sub

    Protected Overrides Function OnException(ByVal exceptionArgs As ProcessExceptionArgs) As OnExceptionBehaviour
        ' Si se produce alguna excepcion en el proceso hace un rollback de la transaccion que se haya
        ' iniciado en el propio proceso o en el data adapter.
        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.RollbackTransaction, True, New ServiceProvider())
        ' Informa del error producido en el proceso para poder ser consultado
        ' posteriormente.
        Dim log As LogProcess = exceptionArgs.Services.GetService(Of LogProcess)()
        ' The array grows by one slot, and the new slot's index equals the old length. For
        ' example, with 2 errors the indices become 0..2, and Length - 1 = 2 is then the empty
        ' slot.
        ReDim Preserve log.Errors(log.Errors.Length)
        ' TaskData is whatever the failing task was handling. When it is not a DocumentoSolicitud,
        ' the error gets an empty label.
        Dim oDoc As DocumentoSolicitud = TryCast(exceptionArgs.TaskData, DocumentoSolicitud)
        If oDoc Is Nothing Then
            log.Errors(log.Errors.Length - 1) = New ClassErrors(String.Empty, exceptionArgs.Exception.Message)
        Else
        ' Proyecto and Presupuesto share one label. Any other origin leaves the new slot as
        ' Nothing.
        Select Case oDoc.Cabecera.Origen
            Case enumOrigenSolicitudCompra.OT
                log.Errors(log.Errors.Length - 1) = _
                    New ClassErrors(" OT: " & oDoc.Cabecera.NOrigen, exceptionArgs.Exception.Message)
            Case enumOrigenSolicitudCompra.Proyecto, enumOrigenSolicitudCompra.Presupuesto
                log.Errors(log.Errors.Length - 1) = _
                    New ClassErrors(" Proyecto: " & oDoc.Cabecera.NOrigen, exceptionArgs.Exception.Message)
            Case enumOrigenSolicitudCompra.Planificacion
                log.Errors(log.Errors.Length - 1) = _
                    New ClassErrors(" Planificación: " & oDoc.Cabecera.NOrigen, exceptionArgs.Exception.Message)
        End Select
        End If
        ' The base class decides what happens next. Callers such as PrcCrearSolicitudCompraPlanif
        ' can ask for the failure to be ignored.
        Return MyBase.OnException(exceptionArgs)
    End Function

End Class
