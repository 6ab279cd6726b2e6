' Wraps the generic entry-adding process for disposals in four steps: open a transaction, run
' PrcAddApuntes, handle each entry that ended as Contabilizado, then collect the result. For each
' such entry, its apunte row identifies an amortizable element, which is marked as disposed. The
' generated entries for that entry number are then removed and the transaction is committed.
Option Compare Text
Option Explicit On


Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class PrcAddApuntesBajaElemento
    Inherits Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

    ''' <summary>
    ''' The transaction is opened before PrcAddApuntes runs, and CommitTransaction is called only
    ''' inside TratarElementosContabilizadosCorrectamente.
    ''' </summary>
    Public Overrides Sub RegisterTasks()

        AddTask(Of DataPrcAddApuntes)(AddressOf General.Comunes.BeginTransaction)

        AddProcess(Of PrcAddApuntes)()

        AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)

        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)

    End Sub

    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)

        ' States are read from the result registered in services, while apunte rows come from the
        ' task argument; with no Estados the task does nothing.
        Dim Resultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)

        If Not Resultado.Estados Is Nothing Then

            For Each item As DataAsientoEstado In Resultado.Estados.Items.Values

                If item.Estado = enumTipoEstadoAsiento.Contabilizado Then


                    'LLAMAR AL PROCESO PARA ACTUALIZAR EL ESTADO DEL ELEMENTO AMORTIZABLE
                    Dim fltApuntes As New Filter
                    ' Rows are matched on both IDEjercicio and NAsiento, composed into an ADO
                    ' filter string for DataTable.Select.
                    fltApuntes.Add(New StringFilterItem("IDEjercicio", item.IDEjercicio))
                    fltApuntes.Add(New NumberFilterItem("NAsiento", item.NAsiento))

                    Dim strFilterApuntes As String = fltApuntes.Compose(New AdoFilterComposer)

                    Dim foundrows() As DataRow = data.Asientos.Apuntes.Select(strFilterApuntes)

                    ' Only the first matching row is read: its IDConcepto is the element key, and
                    ' its year and posting date become the disposal year and date. An entry with
                    ' no matching rows is skipped without a commit.
                    If foundrows.Length > 0 Then

                        'Proceso para actualizar el estado del elemento Amortizable
                        ProcessServer.ExecuteTask(Of DataActualizarElementoAmortizable) _
                                                        (AddressOf ActualizarElementoAmortizable, New DataActualizarElementoAmortizable(CStr(foundrows(0)("IDConcepto")), CStr(foundrows(0)("IDEjercicio")), CDate(foundrows(0)("FechaApunte"))), services)


                        'Proceso que se va a encargar de eliminar los asientos contables creados 
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados) _
                                        (AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(foundrows(0)("IDEjercicio")), item.NAsiento, Resultado.Asientos), services)

                        ' The commit runs once for each handled entry, after that entry's element
                        ' update and deletion.
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf General.Comunes.CommitTransaction, True, services)

                    End If

                End If

            Next
        End If

    End Sub

    <Task()> Public Shared Sub ActualizarElementoAmortizable(ByVal data As DataActualizarElementoAmortizable, ByVal services As ServiceProvider)

        Dim oElementoAmortizable As New ElementoAmortizable
        Dim dtElementoAmortizable As DataTable = oElementoAmortizable.SelOnPrimaryKey(data.IDElemento)

        ' When the element is not found, nothing is written; otherwise Baja, FechaBaja and
        ' IdEjercicioBaja are set on its row and persisted through UpdatePackage.
        If Not dtElementoAmortizable Is Nothing AndAlso dtElementoAmortizable.Rows.Count > 0 Then
            dtElementoAmortizable.Rows(0)("Baja") = True
            dtElementoAmortizable.Rows(0)("FechaBaja") = data.FechaApunte
            dtElementoAmortizable.Rows(0)("IdEjercicioBaja") = data.IDEjercicio

            BusinessHelper.UpdatePackage(New UpdatePackage(dtElementoAmortizable))
        End If


    End Sub

    ''' <summary>
    ''' Carries the element key, disposal year and disposal date from the first matching apunte row
    ''' to ActualizarElementoAmortizable.
    ''' </summary>
    <Serializable()> Public Class DataActualizarElementoAmortizable

        Public IDElemento As String

        Public IDEjercicio As String

        Public FechaApunte As Date

        Public Sub New(ByVal IDElemento As String, ByVal IDEjercicio As String, ByVal FechaApunte As Date)
            Me.IDElemento = IDElemento
            Me.IDEjercicio = IDEjercicio
            Me.FechaApunte = FechaApunte
        End Sub


    End Class

End Class
