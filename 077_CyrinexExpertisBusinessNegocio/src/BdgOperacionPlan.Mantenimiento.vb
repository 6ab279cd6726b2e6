Partial Public Class BdgOperacionPlan

    ''' <summary>A new planned operation without a number takes the next one of the planned operations' default counter (one is needed).</summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumero)
    End Sub

    <Task()> Public Shared Sub AsignarNumero(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added OrElse Length(data("NOperacionPlan")) > 0 Then Exit Sub
        Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(BdgOperacionPlan).Name, services)
        If Length(dc.CounterID) = 0 Then ApplicationService.GenerateError("El Nº de Operación es un dato obligatorio.")
        data("NOperacionPlan") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, dc.CounterID, services)
    End Sub

    ''' <summary>
    ''' The planned operations to change (rows with NOperacionPlan), the state they take
    ''' (Bodega's BdgEstadoOperacionPlan, by its value) and, back, those that could not change.
    ''' </summary>
    <Serializable()> Public Class stCambioEstadoPlan
        Public Operaciones As DataTable
        Public NuevoEstado As Integer
        Public OperacionesIncorrectas As String() = New String() {}
    End Class

    ''' <summary>
    ''' Gives each planned operation the new state; one that no longer exists, or whose save fails,
    ''' is listed as not changed and the others still change.
    ''' </summary>
    <Task()> Public Shared Function CambioEstadoPlan(ByVal data As stCambioEstadoPlan, ByVal services As ServiceProvider) As stCambioEstadoPlan
        Dim incorrectas As New List(Of String)
        If data.Operaciones IsNot Nothing Then
            Dim bp As New BdgOperacionPlan
            For Each dr As DataRow In data.Operaciones.Rows
                Dim NOperacionPlan As String = dr("NOperacionPlan") & String.Empty
                Try
                    Dim dt As DataTable = bp.SelOnPrimaryKey(NOperacionPlan)
                    If dt.Rows.Count = 0 Then
                        incorrectas.Add(NOperacionPlan)
                    Else
                        dt.Rows(0)("Estado") = data.NuevoEstado
                        BusinessHelper.UpdateTable(dt)
                    End If
                Catch ex As Exception
                    incorrectas.Add(NOperacionPlan)
                End Try
            Next
        End If
        data.OperacionesIncorrectas = incorrectas.ToArray
        Return data
    End Function

End Class

Partial Public Class BdgOperacionPlan

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("IDTipoOperacion", AddressOf CambioTipoOperacion)
        Return rules
    End Function

    ''' <summary>A planned operation's type brings what it imputes on the plan (its ImputacionPrev* flags and lines, as the plan's global lines).</summary>
    <Task()> Public Shared Sub CambioTipoOperacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        AplicarTipoOperacion(data, False, New String() {"BdgOperacionPlanMaterial", "BdgOperacionPlanMOD", "BdgOperacionPlanCentro", "BdgOperacionPlanVarios"})
    End Sub

    ''' <summary>
    ''' An operation's new type (real or planned): the header takes the type's movement, analysis and
    ''' description where it has those fields and, where it has them, the flags of what is imputed
    ''' globally (a real operation's ImputacionRealMaterial/MOD/Centro/Varios, a planned one's
    ''' ImputacionGlobalMat/MOD/Centro/Varios) from the type's real or planned flags; for each one
    ''' imputed globally, the type's lines become new lines of the global entity given (materials,
    ''' labour, machines, sundries, in that order: a new key, the values of the same name) in
    ''' DTImputacionMaterialGlobal, DTImputacionMODGlobal, DTImputacionCentroGlobal,
    ''' DTImputacionVariosGlobal (only when the rule runs on a BusinessData, which takes new keys).
    ''' An unknown or empty type brings nothing.
    ''' </summary>
    Public Shared Sub AplicarTipoOperacion(ByVal data As BusinessRuleData, ByVal Real As Boolean, ByVal EntidadesGlobales As String())
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        Dim dtTipo As DataTable = AdminData.GetData("tbBdgTipoOperacion", New StringFilterItem("IDTipoOperacion", data.Value))
        If dtTipo.Rows.Count = 0 Then Exit Sub
        Dim tipo As DataRow = dtTipo.Rows(0)
        For Each campo As String In New String() {"TipoMovimiento", "IDAnalisis", "DescTipoOperacion"}
            If data.Current.ContainsKey(campo) Then data.Current(campo) = tipo(campo)
        Next
        Dim clase As String = IIf(Real, "Real", "Prev")
        Dim marcas As String() = IIf(Real, New String() {"ImputacionRealMaterial", "ImputacionRealMOD", "ImputacionRealCentro", "ImputacionRealVarios"}, _
                                           New String() {"ImputacionGlobalMat", "ImputacionGlobalMOD", "ImputacionGlobalCentro", "ImputacionGlobalVarios"})
        Dim deTipo As String() = {"Imputacion" & clase & "Material", "Imputacion" & clase & "Mod", "Imputacion" & clase & "Centro", "Imputacion" & clase & "Varios"}
        Dim lineasTipo As String() = {"tbBdgTipoOperacionMaterial", "tbBdgTipoOperacionMod", "tbBdgTipoOperacionCentro", "tbBdgTipoOperacionVarios"}
        Dim tablas As String() = {"DTImputacionMaterialGlobal", "DTImputacionMODGlobal", "DTImputacionCentroGlobal", "DTImputacionVariosGlobal"}
        For i As Integer = 0 To 3
            Dim esGlobal As Boolean = Nz(tipo(deTipo(i)), False)
            If data.Current.ContainsKey(marcas(i)) Then data.Current(marcas(i)) = esGlobal
            If Not esGlobal OrElse Not TypeOf data.Current Is BusinessData Then Continue For
            Dim be As BusinessHelper = BusinessHelper.CreateBusinessObject(EntidadesGlobales(i))
            Dim clave As String = be.PrimaryKeyTable().Columns(0).ColumnName
            Dim dt As DataTable = be.AddNew
            For Each lt As DataRow In AdminData.GetData(lineasTipo(i), New StringFilterItem("IDTipoOperacion", data.Value)).Rows
                Dim nueva As DataRow = dt.NewRow
                For Each col As DataColumn In dt.Columns
                    If lt.Table.Columns.Contains(col.ColumnName) AndAlso Not col.ColumnName.EndsWith("Audi") Then nueva(col) = lt(col.ColumnName)
                Next
                nueva(clave) = Guid.NewGuid
                dt.Rows.Add(nueva)
            Next
            data.Current(tablas(i)) = dt
        Next
    End Sub

End Class
