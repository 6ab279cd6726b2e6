''' <summary>
''' A promotion as 222's MntoPromocion keeps it (its tariff IDTarifa, its counter IDContador, its
''' article lines PromocionLinea with their gifts PromocionRegalo, its customers ClientePromocion)
''' and as 105's MntoPromocionCurso lists the promotions in force for every customer (PromocionGeneral,
''' in the order Orden). A new promotion is numbered by its counter.
''' </summary>
Partial Public Class PromocionCabecera

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>A new promotion takes the entity's default counter (and the number it gives) and is not general.</summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim datos As New Contador.DatosDefaultCounterValue(data, GetType(PromocionCabecera).Name, "IDPromocion")
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
        data("PromocionGeneral") = False
        data("Orden") = 0
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A new promotion takes its number from its counter, or the next autonumeric value when it has neither.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDContador")) > 0 Then
            data("IDPromocion") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
        ElseIf Length(data("IDPromocion")) = 0 Then
            data("IDPromocion") = CStr(AdminData.GetAutoNumeric)
        End If
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim reglas As New BusinessRules
        reglas.Add("IDPromocion", AddressOf CambioPromocion)
        Return reglas
    End Function

    ''' <summary>
    ''' A promotion chosen in the list of promotions in force (105) shows its description, period and
    ''' tariff; when it already is in that list the screen is told so (MsgPromocionExiste).
    ''' </summary>
    <Task()> Public Shared Sub CambioPromocion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("IDPromocion") = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        Dim dt As DataTable = New PromocionCabecera().SelOnPrimaryKey(data.Value)
        If dt.Rows.Count = 0 Then Exit Sub
        For Each campo As String In New String() {"DescPromocion", "FechaDesde", "FechaHasta", "IDTarifa"}
            If dt.Columns.Contains(campo) Then data.Current(campo) = dt.Rows(0)(campo)
        Next
        If CBool(Nz(dt.Rows(0)("PromocionGeneral"), False)) Then
            data.Current("MsgPromocionExiste") = String.Format("La Promoción '{0}' ya es una Promoción en Curso.", data.Value)
        End If
    End Sub

End Class
