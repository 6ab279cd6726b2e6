Partial Public Class BdgAnalisisCabecera

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarOrigen)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumero)
    End Sub

    ''' <summary>A new analysis (007's BdgAnalisis) takes its id.</summary>
    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDAnalisisCabecera") = Guid.NewGuid
    End Sub

    ''' <summary>
    ''' The origin the screen names in Valor goes to the vineyard (TipoAnalisis 0) or the observation point (1).
    ''' </summary>
    <Task()> Public Shared Sub AsignarOrigen(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("Valor")) = 0 Then Exit Sub
        Select Case CInt(Nz(data("TipoAnalisis"), 0))
            Case enumBdgTipoAnalisisCabGen.Finca
                data("IDFinca") = New Guid(CStr(data("Valor")))
            Case enumBdgTipoAnalisisCabGen.Observatorio
                data("IDObservatorio") = data("Valor")
        End Select
    End Sub

    ''' <summary>A new analysis without a number takes the next one of the analyses' default counter.</summary>
    <Task()> Public Shared Sub AsignarNumero(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added OrElse Length(data("NAnalisisCabecera")) > 0 Then Exit Sub
        Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(BdgAnalisisCabecera).Name, services)
        If Length(dc.CounterID) > 0 Then data("NAnalisisCabecera") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, dc.CounterID, services)
    End Sub

End Class
