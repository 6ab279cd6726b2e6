' Creates an accounting entry document from an AsientoCab, posts discount-remittance entries for
' each item, then adds the document to the process result. Per item, three independent type checks
' gate the client, client-effects and bank-effects postings, so several can apply together.
' Financial income is always credited.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio.Contabilizacion.BusinessData.ProcesoContabilizacion
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio.Contabilizacion.BusinessData
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Objetos

Partial Public Class PrcCrearAsientoRemesaAlDescuento
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf TratarCobrosRemesaAlDescuento)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf AñadirAResultado)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub TratarCobrosRemesaAlDescuento(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        ' Counts items from 1 so the last item can be detected.
        Dim i As Integer = 0

        For Each cobro As ElementoContabilizar In Doc.AsientoCabecera.Items

            i += 1

            ' Each check is called with Nothing, so it is answered from services and asked again
            ' for every item.
            If ExecuteTask(Of Object, Boolean)(AddressOf NotTipoRemesaBancoAEfectosDescontados, Nothing, services) Then
                ExecuteTask(Of ElementoContabilizar)(AddressOf ApunteHaberCliente, cobro, services)
            End If

            If ExecuteTask(Of Object, Boolean)(AddressOf TipoRemesaBancoAEfectosClientes, Nothing, services) Then
                ExecuteTask(Of ElementoContabilizar)(AddressOf ApunteDebeClienteEfectos, cobro, services)
            End If

            If ExecuteTask(Of Object, Boolean)(AddressOf NotTipoRemesaBancoACliente, Nothing, services) Then
                ExecuteTask(Of ElementoContabilizar)(AddressOf ApunteHaberBancoEfectos, cobro, services)
            End If
            ' The financial income credit runs for every item, outside all type checks.
            ExecuteTask(Of ElementoContabilizar)(AddressOf ApunteHaberIngresoFinanciero, cobro, services)

        ' This check is still inside the loop. With 2 items it fires only on the second pass, and
        ' it posts the bank debit whatever the remittance type.
        If (i = Doc.AsientoCabecera.Items.Length) Then
            ExecuteTask(Of ElementoContabilizar)(AddressOf ApunteDebeBanco, cobro, services)
        End If

        Next
    End Sub

End Class
