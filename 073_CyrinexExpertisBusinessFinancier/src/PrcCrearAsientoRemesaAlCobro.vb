' Creates an accounting entry document from an AsientoCab and posts entries for each collection
' item into it. The registered tasks then add the document to the process result. Remittance-type
' checks decide which postings each item gets, and a single bank debit is made on the last item.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio.Contabilizacion.BusinessData.ProcesoContabilizacion
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio.Contabilizacion.BusinessData
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Objetos

Partial Public Class PrcCrearAsientoRemesaAlCobro
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf TratarCobrosRemesaAlCobro)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf AñadirAResultado)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub TratarCobrosRemesaAlCobro(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        ' Counts items from 1, only so the last one can be detected below.
        Dim i As Integer = 0
        For Each cobro As ElementoContabilizar In Doc.AsientoCabecera.Items

            i += 1

            ' The type check gets Nothing as input, so its answer comes from services rather than
            ' from the item, and it is asked again on each pass.
            If ExecuteTask(Of Object, Boolean)(AddressOf TipoRemesaBancoAEfectosClientes, Nothing, services) Then
                ExecuteTask(Of ElementoContabilizar)(AddressOf ApunteDebeEfectosGestionCobros, cobro, services)

            End If

            ' The client credit is posted for every item, whatever the remittance type.
            ExecuteTask(Of ElementoContabilizar)(AddressOf ApunteHaberCliente, cobro, services)

            If ExecuteTask(Of Object, Boolean)(AddressOf NotTipoRemesaBancoAEfectosClientes, Nothing, services) Then
                ExecuteTask(Of ElementoContabilizar)(AddressOf ApunteHaberIngresoFinanciero, cobro, services)
            End If

            If ExecuteTask(Of Object, Boolean)(AddressOf NotTipoRemesaBancoAEfectosClientes, Nothing, services) Then
                ' With 3 items, i reaches 3 only on the third pass, so one bank debit is posted
                ' with that item; an empty Items array posts none.
                If (i = Doc.AsientoCabecera.Items.Length) Then 'Si el elemento actual es el ultimo
                    ExecuteTask(Of ElementoContabilizar)(AddressOf ApunteDebeBanco, cobro, services) ' realizamos el apunte
                End If
            End If

        Next

    End Sub

End Class
