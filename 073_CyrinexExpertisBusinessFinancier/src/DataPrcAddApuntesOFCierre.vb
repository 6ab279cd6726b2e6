' Posts journal entries for order-closing runs by wrapping the generic entry-adding process.
' `AsientoCabOFCierre` is a header that carries an amount, and `DataPrcAddApuntesOFCierre` passes
' its tables unchanged to the base input. `PrcAddApuntesOFCierre` runs its tasks in registration
' order: it registers the input as a service, opens a transaction and runs `PrcAddApuntes`. It
' then deletes and commits each generated entry whose reported state is -1, and returns the result
' through `GetResultadoAddApuntes`.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class AsientoCabOFCierre
    Inherits AsientoCab

    ''' <summary>
    ''' `CuentaProductoEnCurso` and `CuentaIngresos` read this as the amount of every line posted
    ''' under the header.
    ''' </summary>
    Public Importe As Double

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal TipoApunte As enumDiarioTipoApunte, ByVal Importe As Double)
        MyBase.New(IDEjercicio, FechaApunte, TipoApunte)

        Me.Importe = Importe
    End Sub

End Class

<Serializable()> Public Class DataPrcAddApuntesOFCierre
    Inherits DataPrcAddApuntes

    Public Sub New(ByVal Apuntes As DataTable, ByVal Analitica As DataTable, Optional ByVal AsientoManual As Boolean = False)
        MyBase.new(Apuntes, Analitica, AsientoManual)
    End Sub

End Class

Public Class PrcAddApuntesOFCierre
    Inherits Process(Of DataPrcAddApuntesOFCierre, DataResultadoAddApuntes)

    Public Overrides Sub RegisterTasks()

        ' Must run before the other tasks so that later steps can fetch the input from the service
        ' provider.
        Me.AddTask(Of DataPrcAddApuntesOFCierre)(AddressOf PrepararInformacion)
        Me.AddTask(Of DataPrcAddApuntesOFCierre)(AddressOf Comunes.BeginTransaction)
        ' Runs inside the transaction opened by the previous task.
        Me.AddProcess(Of PrcAddApuntes)()

        'Recuperamos la lista de los elementos que ya han sido contabilizados correctamente
        'los eliminamos de la tabla de datos temporales
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)

        ' Para que el ProcessServer me devuelva el resultado:
        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)

    End Sub

    <Task()> Public Shared Sub PrepararInformacion(ByVal data As DataPrcAddApuntesOFCierre, ByVal services As ServiceProvider)
        services.RegisterService(data)
    End Sub

    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        ' The result is read from the service provider, not from the data parameter, even though
        ' both have the same type.
        Dim oDRData As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

        Dim strFiltro As String

        If oDRData.Estados IsNot Nothing Then

            For Each oElemento As DataAsientoEstado In oDRData.Estados.Items().Values

                ' Only states equal to -1 lead to a deletion; the entry is found in the posted
                ' lines by exercise and entry number.
                If CInt(oElemento.Estado) = -1 Then
                    Dim oFilter As New Filter
                    oFilter.Add(New StringFilterItem("IDEjercicio", oElemento.IDEjercicio))
                    oFilter.Add(New NumberFilterItem("NAsiento", oElemento.NAsiento))
                    ' Composed in ADO syntax so `DataTable.Select` can apply it, matching rows
                    ' whose `IDEjercicio` and `NAsiento` equal the state's values.
                    strFiltro = oFilter.Compose(New AdoFilterComposer)

                    Dim oRows() As DataRow = data.Asientos.Apuntes.Select(strFiltro)
                    ' When no line matches, the state is skipped without a delete or a commit.
                    If oRows.Length > 0 Then
                        Dim IDDoc As Integer = CType(oRows(0)("IDDocumento"), Integer)

                        Dim oDataDelete As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(oRows(0)("IDEjercicio")), oElemento.NAsiento, oDRData.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, oDataDelete, services)

                        ' Commits after each deletion, so every removed entry gets its own commit.
                        AdminData.CommitTx(True)
                    End If
                End If

            Next

        End If

    End Sub

End Class
