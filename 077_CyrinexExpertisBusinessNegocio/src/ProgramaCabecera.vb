''' <summary>
''' The delivery programmes of a customer (tbProgramaCabecera: IDPrograma, DescPrograma, the
''' customer's own programme number ProgramaCliente, the customer, warehouse, management centre,
''' currency, shipping address, the article of an EDI programme, whether it is active and the open
''' sales order it is called off against), kept by 052's MntoPrograma with their lines
''' (ProgramaLinea). A new programme is numbered by the entity's default counter (IDContador), or
''' by the next autonumeric value when it has none; it is dated today and active.
''' </summary>
Public Class ProgramaCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbProgramaCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim datos As New Contador.DatosDefaultCounterValue
        datos.row = data
        datos.EntityName = GetType(ProgramaCabecera).Name
        datos.FieldName = "IDPrograma"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
        data("FechaPrograma") = Date.Today
        data("Activo") = True
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A new programme takes its number from its counter, or the next autonumeric value.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDContador")) > 0 Then
            data("IDPrograma") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
        ElseIf Length(data("IDPrograma")) = 0 Then
            data("IDPrograma") = CStr(AdminData.GetAutoNumeric)
        End If
    End Sub
End Class
