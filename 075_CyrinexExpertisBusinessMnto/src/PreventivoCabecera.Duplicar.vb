Partial Public Class PreventivoCabecera

    ''' <summary>
    ''' Copies the preventive plan under a new number, taken from the default counter of the plans:
    ''' its header, its work lines, its assets (with their period or counter, but no order generated
    ''' yet) and the materials of each asset. Returns the new plan's id; empty when the plan does not
    ''' exist or the plans have no default counter (nothing is copied then).
    ''' </summary>
    <Task()> Public Shared Function DuplicarPreventivo(ByVal data As String, ByVal services As ServiceProvider) As String
        Dim dtCab As DataTable = New PreventivoCabecera().SelOnPrimaryKey(data)
        If dtCab Is Nothing OrElse dtCab.Rows.Count = 0 Then Return String.Empty

        Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(PreventivoCabecera).Name, services)
        If dc Is Nothing OrElse Length(dc.CounterID) = 0 Then Return String.Empty

        Dim datosContador As New Contador.DatosCounterValue
        datosContador.IDCounter = dc.CounterID
        datosContador.TargetClass = New PreventivoCabecera
        datosContador.TargetField = "IDPreventivo"
        Dim strNuevo As String = ProcessServer.ExecuteTask(Of Contador.DatosCounterValue, String)(AddressOf Contador.CounterValue, datosContador, services)

        Dim dtCabNueva As DataTable = Copia(dtCab, "IDPreventivo", strNuevo)
        BusinessHelper.UpdateTable(dtCabNueva)

        Dim dtLineas As DataTable = New PreventivoLinea().Filter(New StringFilterItem("IDPreventivo", data))
        Dim dtLineasNuevas As DataTable = Copia(dtLineas, "IDPreventivo", strNuevo)
        For Each r As DataRow In dtLineasNuevas.Rows
            r("IDLineaPreventivo") = AdminData.GetAutoNumeric
        Next
        If dtLineasNuevas.Rows.Count > 0 Then BusinessHelper.UpdateTable(dtLineasNuevas)

        Dim dtActivos As DataTable = New PreventivoActivo().Filter(New StringFilterItem("IDPreventivo", data))
        Dim dtActivosNuevos As DataTable = Copia(dtActivos, "IDPreventivo", strNuevo)
        Dim dtMaterialesNuevos As DataTable = Nothing
        For i As Integer = 0 To dtActivos.Rows.Count - 1
            Dim nueva As DataRow = dtActivosNuevos.Rows(i)
            nueva("IDLineaActivo") = AdminData.GetAutoNumeric
            nueva("IDOT") = DBNull.Value
            nueva("NROT") = DBNull.Value
            Dim dtMat As DataTable = New PreventivoMaterial().Filter(New NumberFilterItem("IDLineaActivo", dtActivos.Rows(i)("IDLineaActivo")))
            Dim dtMatNuevo As DataTable = Copia(dtMat, "IDLineaActivo", nueva("IDLineaActivo"))
            For Each m As DataRow In dtMatNuevo.Rows
                m("IDLineaArticulo") = AdminData.GetAutoNumeric
            Next
            If dtMaterialesNuevos Is Nothing Then dtMaterialesNuevos = dtMatNuevo Else dtMaterialesNuevos.Merge(dtMatNuevo)
        Next
        If dtActivosNuevos.Rows.Count > 0 Then BusinessHelper.UpdateTable(dtActivosNuevos)
        If Not dtMaterialesNuevos Is Nothing AndAlso dtMaterialesNuevos.Rows.Count > 0 Then BusinessHelper.UpdateTable(dtMaterialesNuevos)

        Return strNuevo
    End Function

    ''' <summary>New rows with the values of the rows given, the column given set to the value given.</summary>
    Private Shared Function Copia(ByVal dt As DataTable, ByVal columna As String, ByVal valor As Object) As DataTable
        Dim nueva As DataTable = dt.Clone
        For Each r As DataRow In dt.Rows
            Dim n As DataRow = nueva.Rows.Add(r.ItemArray)
            n(columna) = valor
            For Each audi As String In New String() {"FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"}
                If nueva.Columns.Contains(audi) Then n(audi) = DBNull.Value
            Next
        Next
        Return nueva
    End Function

End Class
