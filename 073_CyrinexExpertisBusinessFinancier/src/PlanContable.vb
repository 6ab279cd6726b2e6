' Business entity for the chart of accounts table, where each row is an account identified by
' fiscal year and account code. Column-change, validation, update and delete tasks are registered
' with the engine through the overrides. On update, `InsertarMayores` adds the missing parent
' ("mayor") accounts that each saved account implies and persists everything in one call. The
' remaining shared tasks copy, overwrite or delete a year's plan through stored procedures, answer
' lookups by year and account, and build automatic account codes. `Option Compare Text` makes
' string comparisons here case-insensitive, including the year-change test in `InsertarMayores`.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Data.Common
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Public Class PlanContable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    ''' <summary>
    ''' Table name handed to the base helper by the constructor, so inherited reads and updates such
    ''' as SelOnPrimaryKey, Filter and UpdateTable work against this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbPlanContable"
#Region " Detalle de auditoria "

    <Serializable()> _
       Public Class DataExisteCuentaEnPlan

        ''' <summary>
        ''' Rows already loaded for the year; ExisteCuentaEnPlan searches these in memory only, so
        ''' rows added later to another table are not seen.
        ''' </summary>
        Public PlanContable As DataTable
        Public IDEjercicio As String
        Public IDCContable As String

        Public Sub New(ByVal PlanContable As DataTable, ByVal IDEjercicio As String, ByVal IDCContable As String)
            Me.PlanContable = PlanContable
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
        End Sub
    End Class
#End Region

#Region " Atributos privados "
#End Region

#Region " Propiedades publicas "

#End Region

#Region " Metodos publicos "

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Reglas de negocio "

    ''' <summary>
    ''' Registers CambioGrupo as the handler that runs when the Grupo column changes.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules

        GetBusinessRules = New Cyrinex.Expertis.Engine.BE.BusinessRules()

        GetBusinessRules.Add("Grupo", New BusinessProcesses.Task(Of Cyrinex.Expertis.Engine.BE.BusinessRuleData)(AddressOf CambioGrupo))

    End Function

    <TaskAttribute()> _
    Public Shared Sub CambioGrupo(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)

        ' The new value is written to the row before it is tested, so the check below sees the
        ' value just set rather than the old one.
        data.Current.Item(data.ColumnName) = data.Value

        'No se pueden tener apuntes y ser de grupo al mismo tiempo

        If CBool(Nz(data.Current.Item("Grupo"), False)) Then
            ' Marking a row as a group forces Eliminacion to True; unmarking it leaves Eliminacion
            ' as it was.
            data.Current.Item("Eliminacion") = True
        End If

    End Sub

#End Region

#Region "Copia de Plan Contable"

    <TaskAttribute()> _
    Public Shared Sub DeleteWhere(ByVal data As DataDeleteWhere, ByVal services As BusinessProcesses.ServiceProvider)

        ' The year and the Where text go straight to the stored procedure; DataDeleteWhere turns a
        ' missing Where into an empty string first.
        AdminData.ExecuteNonQuery("sp_PCDeleteWhere", False, data.IDEjercicio, data.Where)

    End Sub

    <TaskAttribute()> _
    Public Shared Sub GenerarCopiaPlanContable(ByVal data As DataCopiarEjercicio, ByVal services As BusinessProcesses.ServiceProvider)

        ' Copying is done entirely by the stored procedure, from the source year to the
        ' destination year.
        AdminData.ExecuteNonQuery("sp_CopiaPlanContable", False, data.IDEjercicioOrigen, data.IDEjercicioDestino)

    End Sub

    <TaskAttribute()> _
    Public Shared Function ExistenCuentasComunes(ByVal data As DataCopiarEjercicio, ByVal services As BusinessProcesses.ServiceProvider) As Boolean
        ' Calls the database function with both years as named parameters and reads back a single
        ' scalar value.
        Dim cmd As DbCommand = AdminData.GetCommand
        cmd.CommandText = "fNumAparicionesComunes"
        cmd.CommandType = CommandType.StoredProcedure

        ' Primer parametro: Id Ejercicio
        Dim parID As DbParameter = cmd.CreateParameter
        cmd.Parameters.Add(parID)
        parID.ParameterName = "@Ejercicio1"
        parID.Value = data.IDEjercicioOrigen

        Dim parID2 As DbParameter = cmd.CreateParameter
        cmd.Parameters.Add(parID2)
        parID2.ParameterName = "@Ejercicio2"
        parID2.Value = data.IDEjercicioDestino

        ' A null result is treated as 0, so the answer is True only when the function returns a
        ' count above zero.
        Return Nz(AdminData.Execute(cmd, ExecuteCommand.ExecuteScalar, False), 0) > 0

    End Function


#End Region

#Region " Validaciones "
    ''' <summary>
    ''' The base tasks are registered first, then the mandatory-field checks, the duplicate-key
    ''' check and the group/NIF check.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEjercicioObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCContableObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescCContableObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
        'Ajuste para que no genere una cuenta de grupo y que sea imputable, esto es auditoría para que no se graben cuentas con apuntes y a su vez de grupo
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarGrupoNIFEmpresa)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarEjercicioObligatorio(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        ' Length is 0 for both an empty value and a null column, so either case raises the error.
        If Length(data("IDEjercicio")) = 0 Then
            ApplicationService.GenerateError("Debe indicar un Ejercicio Contable.")
        End If

    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarCContableObligatorio(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        If Length(data("IDCContable")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la Cuenta Contable.")
        End If

    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarDescCContableObligatorio(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        If Length(data("DescCContable")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la Descripción de la Cuenta Contable.")
        End If

    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        ' Only new rows are checked, since an existing row being modified already owns its key.
        ' The lookup goes to the database by the full key (year, account).
        If data.RowState = DataRowState.Added Then
            Dim oPlanContable As New PlanContable
            Dim dttPlanContable As DataTable = oPlanContable.SelOnPrimaryKey(data("IDEjercicio"), data("IDCContable"))
            If dttPlanContable.Rows.Count > 0 Then
                ApplicationService.GenerateError("La Cuenta Contable ya existe en el Ejercicio indicado.")
            End If
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarGrupoNIFEmpresa(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        ' Applies to new and modified rows. A row with Grupo null counts as not a group and skips
        ' the check.
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
            If CBool(Nz(data.Item("Grupo"), False)) AndAlso Length(data.Item("NIFEmpresa")) = 0 Then
                ' The account code is passed as the argument for the message.
                ApplicationService.GenerateError("Debe establecer un NIF de Empresa a la cuenta | marcada como grupo.", data.Item("IDCContable"))
            End If
        End If

    End Sub
#End Region

#Region " Actualización "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' Unlike the per-row validation tasks, this task receives the whole table being saved.
        updateProcess.AddTask(Of DataTable)(AddressOf InsertarMayores)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub InsertarMayores(ByVal DtCuentas As DataTable, ByVal services As BusinessProcesses.ServiceProvider)

        Dim dtt As DataTable
        Dim IDEjercicioActual As String
        Dim dttPlanCuentas As DataTable

        If DtCuentas IsNot Nothing AndAlso DtCuentas.Rows.Count > 0 Then
            ' Rows are sorted by year so that all accounts of one year come together. The year's
            ' settings and plan are then loaded once per run of equal years, not once per row.
            Dim dtrLineas As DataRow() = DtCuentas.Select(Nothing, "IDEjercicio")
            Dim dtrLinea As DataRow
            Dim MaxDiarioContable As Boolean
            ' Year settings come from the shared cache in the service provider, not from a fresh
            ' query each time.
            Dim cacheEjercicio As EntityInfoCache(Of EjercicioContableInfo)
            Dim DataExisteCuentaEnPlan As DataExisteCuentaEnPlan
            For Each dtrLinea In dtrLineas
                ' A local declared without an initializer inside a VB loop keeps its value between
                ' iterations. Later rows of the same year therefore reuse the settings loaded for
                ' the first row of that year.
                Dim ejercicioInfo As EjercicioContableInfo
                cacheEjercicio = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                ' IDEjercicioActual starts as Nothing, which compares unequal to any non-empty
                ' year, so the first row always loads. Example: with rows from years A, A, B,
                ' loading happens for the first A and for B only.
                If IDEjercicioActual <> dtrLinea("IDEjercicio") Then
                    ejercicioInfo = cacheEjercicio.GetEntity(dtrLinea("IDEjercicio"))
                    ' The whole stored plan of the year is loaded once, and every existence check
                    ' for that year runs against this in-memory table.
                    dttPlanCuentas = New PlanContable().Filter(New StringFilterItem("IDEjercicio", ejercicioInfo.IDEjercicio))
                    IDEjercicioActual = dtrLinea("IDEjercicio")
                End If
                If ejercicioInfo IsNot Nothing Then
                    DataExisteCuentaEnPlan = New DataExisteCuentaEnPlan(dttPlanCuentas, ejercicioInfo.IDEjercicio, String.Empty)
                    If dtt Is Nothing Then
                        ' The output table takes its schema from the first loaded plan, so
                        ' imported rows and new parent rows share the same columns.
                        dtt = dttPlanCuentas.Clone
                    End If
                    ' The row being saved is copied into the output table along with its current
                    ' row state, so it is persisted together with any parents created for it.
                    dtt.ImportRow(dtrLinea)
                    ' Each true entry i in DigitosMayores marks prefix length i+1 as a parent
                    ' level. Example: account "4300001" with entries 0 to 2 true gives the
                    ' prefixes "4", "43" and "430".
                    For i As Integer = 0 To ejercicioInfo.DigitosMayores.Length - 1
                        If ejercicioInfo.DigitosMayores(i) AndAlso _
                           Length(dtrLinea("IDCContable")) >= i + 1 Then
                            DataExisteCuentaEnPlan.IDCContable = Left(dtrLinea("IDCContable"), i + 1)
                            ' First check: the prefix account is already stored for the year in
                            ' the database plan.
                            If Not ProcessServer.ExecuteTask(Of DataExisteCuentaEnPlan, Boolean) _
                                (AddressOf ExisteCuentaEnPlan, _
                                DataExisteCuentaEnPlan, services) Then
                                Dim oFilterMayor As New Filter
                                oFilterMayor.Add(New StringFilterItem("IDEjercicio", dtrLinea("IDEjercicio")))
                                oFilterMayor.Add(New StringFilterItem("IDCContable", Left(dtrLinea("IDCContable"), i + 1)))
                                Dim filterMayor As String = oFilterMayor.Compose(New AdoFilterComposer)
                                ' Second check: the prefix was already queued in this run. Two
                                ' sibling accounts sharing parent "430" therefore add it only
                                ' once.
                                Dim dtrMayores As DataRow() = dtt.Select(filterMayor)
                                If dtrMayores Is Nothing OrElse dtrMayores.Length = 0 Then
                                    Dim dtrMayor As DataRow
                                    dtrMayor = dtt.NewRow
                                    dtrMayor("IdEjercicio") = dtrLinea("IDEjercicio")
                                    dtrMayor("IdCContable") = Left(dtrLinea("IDCContable"), i + 1)
                                    ' The new parent account takes its description from the child
                                    ' row that caused it.
                                    dtrMayor("DescCContable") = dtrLinea("DescCContable")
                                    dtt.Rows.Add(dtrMayor)
                                End If
                            End If
                        End If
                    Next
                    ' Accounts longer than 6 characters and no longer than the year's
                    ' DigitosAuxiliar length also go through this second existence check on the
                    ' full code.
                    If Length(dtrLinea("IDCContable")) > 6 AndAlso _
                       Length(dtrLinea("IDCContable")) <= ejercicioInfo.DigitosAuxiliar Then
                        DataExisteCuentaEnPlan.IDCContable = dtrLinea("IDCContable")
                        If Not ProcessServer.ExecuteTask(Of DataExisteCuentaEnPlan, Boolean) _
                            (AddressOf ExisteCuentaEnPlan, _
                            DataExisteCuentaEnPlan, services) Then
                            Dim oFilterAuxiliar As New Filter
                            oFilterAuxiliar.Add(New StringFilterItem("IDEjercicio", ejercicioInfo.IDEjercicio))
                            oFilterAuxiliar.Add(New StringFilterItem("IDCContable", dtrLinea("IDCContable")))
                            Dim filterAuxiliar As String = oFilterAuxiliar.Compose(New AdoFilterComposer)
                            Dim dtrAuxiliares As DataRow() = dtt.Select(filterAuxiliar)
                            If dtrAuxiliares Is Nothing OrElse dtrAuxiliares.Length = 0 Then
                                Dim dtrAuxiliar As DataRow
                                dtrAuxiliar = dtt.NewRow
                                ' All columns except the year are copied from the source row, and
                                ' the year is then set from the cached year settings.
                                For Each dataCol As DataColumn In dtt.Columns
                                    If dataCol.ColumnName <> "IDEjercicio" Then
                                        dtrAuxiliar.Item(dataCol.ColumnName) = dtrLinea.Item(dataCol.ColumnName)
                                    End If
                                Next
                                dtrAuxiliar.Item("IdEjercicio") = ejercicioInfo.IDEjercicio
                                dtt.Rows.Add(dtrAuxiliar) ' Para que las columnas estén todas
                            End If
                        End If
                    End If

                End If

            Next

            ' GetChanges returns Nothing when no row is pending. Imported rows keep their original
            ' state, so the flag is True whenever anything in the output table will be written.
            Dim obj As Object = dtt.GetChanges
            MaxDiarioContable = (Not obj Is Nothing AndAlso CType(obj, DataTable).Rows.Count > 0)
            ' Imported rows and new parents are saved together in a single call.
            UpdateTable(dtt)
            If MaxDiarioContable Then
                ' Runs only after a save that actually had pending changes.
                ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.MarcarComoActualizado, Nothing, services)
            End If

        End If
    End Sub

#End Region

#Region " Borrado "

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarDelExistenciaApuntes)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarDelExistenciaApuntes(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)

        Dim oFilter As New Filter
        Dim dtDiarioContable As DataTable
        Dim dtCuentaPresupuestaria As DataTable

        ' The same year-and-account filter is used for both existence checks below.
        oFilter.Add(New StringFilterItem("IDEjercicio", data("IDEjercicio")))
        oFilter.Add(New StringFilterItem("IDCContable", data("IDCContable")))

        ' TOP 1 limits the query to one row, since only whether any journal entry exists matters.
        dtDiarioContable = New Engine.BE.DataEngine().Filter("tbDiarioContable", oFilter, "TOP 1 IDCContable", , False, False)
        If Not IsNothing(dtDiarioContable) AndAlso dtDiarioContable.Rows.Count > 0 Then
            ApplicationService.GenerateError("No se puede eliminar la Cuenta Contable. Existen apuntes en el Diario.")
        End If

        dtCuentaPresupuestaria = New Engine.BE.DataEngine().Filter("tbCuentaPresupuestaria", oFilter, "TOP 1 IDCContable", , False, False)
        If Not dtCuentaPresupuestaria Is Nothing AndAlso dtCuentaPresupuestaria.Rows.Count > 0 Then
            ' Budget lines block deletion too, and the account code is passed as the message
            ' argument.
            ApplicationService.GenerateError("No se puede eliminar la Cuenta Contable |. Existen apuntes en el Presupuesto.", data("IDCContable"))
        End If


    End Sub

#End Region

#Region "Contadores y tiposIva"

    <TaskAttribute()> _
    Public Shared Function ValidaCuentaAuxiliar(ByVal data As DataEjercicioPlan, ByVal services As BusinessProcesses.ServiceProvider) As Boolean
        Dim cacheCuenta As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
        ' The cache returns an object even for unknown accounts; an empty year or account code in
        ' it is how a missing account is detected.
        Dim PlanContableInfo As PlanContableInfo = cacheCuenta.GetEntity(data.IDEjercicio, data.IDCContable)
        If Length(PlanContableInfo.IDEjercicio) > 0 AndAlso Length(PlanContableInfo.IDCContable) > 0 Then
            Dim cacheEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim EjercicioInfo As EjercicioContableInfo = cacheEjercicio.GetEntity(data.IDEjercicio)
            ' An account counts as auxiliary if it is flagged so, or if its code has exactly the
            ' year's auxiliary length. Example: with DigitosAuxiliar 10, "4300000001" qualifies
            ' even without the flag.
            Return (PlanContableInfo.Auxiliar OrElse Length(PlanContableInfo.IDCContable) = EjercicioInfo.DigitosAuxiliar)
        Else
            ' No Return follows on this path, so if GenerateError returns, the function yields the
            ' default False.
            ApplicationService.GenerateError("La Cuenta Contable {0}, no existe en el Ejercicio {1}.", Quoted(data.IDCContable), Quoted(data.IDEjercicio))
        End If
    End Function

    <TaskAttribute()> _
    Public Shared Function ValidarContador(ByVal data As DataEjercicioPlan, ByVal services As BusinessProcesses.ServiceProvider) As String
        Dim oFilter As New Filter
        oFilter.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        oFilter.Add(New StringFilterItem("IDCContable", data.IDCContable))
        ' This uses a database query rather than the cache, so it reads the stored counter column
        ' directly.
        Dim dt As DataTable = New PlanContable().Filter(oFilter)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            If Length(dt.Rows(0).Item("IDContador")) > 0 Then
                ' Three distinct results: the next counter value when a counter is set, an empty
                ' string when the account has none, and Nothing when the account does not exist.
                Return ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(dt.Rows(0).Item("IDContador")), services)
            Else
                Return String.Empty
            End If
        End If
        Return Nothing
    End Function

    <TaskAttribute()> _
    Public Shared Function CuentaAnalitica(ByVal data As DataEjercicioPlan, ByVal services As BusinessProcesses.ServiceProvider) As Boolean
        Dim cacheCuenta As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
        Dim PlanContableInfo As PlanContableInfo = cacheCuenta.GetEntity(data.IDEjercicio, data.IDCContable)
        ' An unknown account falls through with no Return, giving the default False.
        If Length(PlanContableInfo.IDEjercicio) > 0 AndAlso Length(PlanContableInfo.IDCContable) > 0 Then
            Return PlanContableInfo.Analitica
        End If
    End Function

    <TaskAttribute()> _
    Public Shared Sub ActualizarFechaUltimaConciliacion(ByVal data As DataEjercicioPlan, ByVal services As BusinessProcesses.ServiceProvider)
        Dim oPlanContableBS As New PlanContable
        ' The row is read by primary key and written back through this same instance. A missing
        ' account is silently ignored.
        Dim dtPlanContable As DataTable = oPlanContableBS.SelOnPrimaryKey(data.IDEjercicio, data.IDCContable)
        If Not IsNothing(dtPlanContable) AndAlso dtPlanContable.Rows.Count > 0 Then
            dtPlanContable.Rows(0).Item("FechaUltimaConciliacion") = data.Fecha
            oPlanContableBS.Update(dtPlanContable)
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Function DescripcionCContable(ByVal data As DataEjercicioPlan, ByVal services As BusinessProcesses.ServiceProvider) As String
        Dim oPlanContableBS As New PlanContable
        Dim dt As DataTable = oPlanContableBS.SelOnPrimaryKey(data.IDEjercicio, data.IDCContable)

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            ' Concatenating with an empty string turns a null description into "" instead of
            ' failing in CStr.
            Return CStr(dt.Rows(0).Item("DescCContable") & String.Empty)
        Else
            Return String.Empty
        End If

    End Function

#End Region

#Region " Creación de mayores "

    <TaskAttribute()> _
    Public Shared Function ExisteCuentaEnPlan(ByVal data As DataExisteCuentaEnPlan,
                                              ByVal services As BusinessProcesses.ServiceProvider) As Boolean

        Dim dtrCuentas As DataRow()
        Dim blnExisteCuenta As Boolean = False

        Dim oFilterPadre As New Filter

        oFilterPadre.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        oFilterPadre.Add(New StringFilterItem("IDCContable", data.IDCContable))

        Dim filterPadre As String = oFilterPadre.Compose(New AdoFilterComposer)
        ' The lookup runs through DataTable.Select on the in-memory plan, using a filter string
        ' composed in ADO syntax from the year and account.
        dtrCuentas = data.PlanContable.Select(filterPadre)
        If Not dtrCuentas Is Nothing AndAlso dtrCuentas.Length > 0 Then
            blnExisteCuenta = True
        End If

        Return blnExisteCuenta

    End Function

#End Region
#Region " Sobreescribir / actualizar "
    <TaskAttribute()> _
    Public Shared Sub ActualizarSobreescribirPlanContable(ByVal data As DataActualizarSobreescribirPlanContable, ByVal services As BusinessProcesses.ServiceProvider)
        ' Overwriting is refused if the destination year has even one journal entry; a plain
        ' update skips this check.
        If data.Sobreescribir Then
            Dim oFilter As New Filter
            oFilter.Add(New StringFilterItem("IDEjercicio", data.IDEjercicioDestino))
            Dim dt As DataTable = New Engine.BE.DataEngine().Filter("tbDiarioContable", oFilter, "TOP 1 IDCContable", , False, False)
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("No se puede sobreescribir el Plan Contable. Existen apuntes en el Diario Contable para ese Ejercicio.")
            End If
        End If

        ' If both flags are False, nothing is sent to the database.
        If data.Actualizar OrElse data.Sobreescribir Then
            AdminData.ExecuteNonQuery("sp_ActualizarSobreescribirPlanContable", False, data.IDEjercicioOrigen, data.IDEjercicioDestino, data.Actualizar, data.Sobreescribir)
        End If
    End Sub

    <Serializable()> _
    Public Class DataActualizarSobreescribirPlanContable
        Public IDEjercicioOrigen As String
        Public IDEjercicioDestino As String
        Public Sobreescribir As Boolean
        Public Actualizar As Boolean
    End Class
#End Region

    ''' <summary>
    ''' Holds the parameters for DeleteWhere; its fields are Friend, so outside code can only set
    ''' them through the constructor.
    ''' </summary>
    <Serializable()> Public Class DataDeleteWhere
        Friend IDEjercicio As String
        Friend Where As String

        Public Sub New(ByVal IDEjercicio As String, Optional ByVal Where As String = Nothing)
            Me.IDEjercicio = IDEjercicio
            If Where IsNot Nothing Then
                Me.Where = Where
            Else
                ' A missing condition is stored as an empty string, so the stored procedure never
                ' receives Nothing for it.
                Me.Where = String.Empty
            End If
        End Sub
    End Class

#Region "Generacion del codigo contable"

    <Serializable()> _
    Public Class DataGeneraCContable
        Public Codigo As String
        Public IDEjercicio As String
        Public TipoCodigo As enumTipoCodigo

        ''' <summary>
        ''' Constructor de la clase
        ''' </summary>
        ''' <param name="Codigo">El código de la entidad a la que se asocia la nueva cuenta contable</param>
        ''' <param name="IDEjercicio">Ejercicio contable en el que se grabara la cuenta contable</param>
        ''' <param name="TipoCodigo">Dado que las entidades que generan cuentas contable pueden ser distintas y se pueden crear cuentas contable con el mismo código para distintas entidades se usa esta variable para tener en cuenta esta circunstancia</param>
        Public Sub New(ByVal Codigo As String, ByVal IDEjercicio As String, ByVal TipoCodigo As enumTipoCodigo)
            Me.Codigo = Codigo
            Me.IDEjercicio = IDEjercicio
            Me.TipoCodigo = TipoCodigo
        End Sub

    End Class

    <TaskAttribute()> _
    Public Shared Function GeneraCContable(ByVal data As DataGeneraCContable, ByVal services As BusinessProcesses.ServiceProvider) As String
        ' The prefix for the new account is read from the parameters that match the entity type.
        ' tipo is only a label for the error message, and some branches leave it empty.
        Dim oParametro As New Parametro
        Dim codAdicional As String = String.Empty
        Dim Descripcion As String = String.Empty
        Dim tipo As String = String.Empty

        ' Miramos el tipo de código para obtener el parámetro de recogida de códigos contables

        If data.TipoCodigo = enumTipoCodigo.Articulo Then
            codAdicional = oParametro.CCArticulo()
            tipo = "Articulo"
        ElseIf data.TipoCodigo = enumTipoCodigo.Cliente Then
            codAdicional = oParametro.CCCliente
            tipo = "Cliente"
        ElseIf data.TipoCodigo = enumTipoCodigo.ClienteEfectos Then
            codAdicional = oParametro.CCEfectosCliente
            tipo = "Cliente"
        ElseIf data.TipoCodigo = enumTipoCodigo.ClienteGestionCobros Then
            codAdicional = oParametro.CCEfectosGestionCobros
            tipo = "Cliente"
        ElseIf data.TipoCodigo = enumTipoCodigo.ClienteCarteraImpagados Then
            codAdicional = oParametro.CCEfectosCartera
            tipo = "Cliente"
        ElseIf data.TipoCodigo = enumTipoCodigo.ClienteAnticipo Then
            codAdicional = oParametro.CCClienteAnticipo
            tipo = "Cliente"
        ElseIf data.TipoCodigo = enumTipoCodigo.Proveedor Then
            codAdicional = oParametro.CCProveedor
            tipo = "Proveedor"
        ElseIf data.TipoCodigo = enumTipoCodigo.Banco Then
            codAdicional = oParametro.CCBanco
            tipo = "Banco"
        ElseIf data.TipoCodigo = enumTipoCodigo.ClienteGrupo Then
            codAdicional = oParametro.CCClienteGrupo
        ElseIf data.TipoCodigo = enumTipoCodigo.ProveedorGrupo Then
            codAdicional = oParametro.CCProveedorGrupo
        ElseIf data.TipoCodigo = enumTipoCodigo.ProveedorEfectos Then
            codAdicional = oParametro.CCEfectosProveedor
        ElseIf data.TipoCodigo = enumTipoCodigo.ProveedorRepartoAnticipo OrElse
               data.TipoCodigo = enumTipoCodigo.ClienteRepartoAnticipo OrElse
               data.TipoCodigo = enumTipoCodigo.BancoRepartoAnticipo Then
        End If

        ' Only numeric entity codes can be turned into account codes, so anything else raises the
        ' error.
        If Not IsNumeric(data.Codigo) Then
            ApplicationService.GenerateError("El código de:{0} no es un número. No se puede crear automáticamente una cuenta contable.", tipo)
        Else
            ' Len of a non-empty prefix is nonzero and converts to True. The reparto anticipo
            ' types, and any type not listed above, leave the prefix empty, so an empty string is
            ' returned.
            If Len(codAdicional) Then
                Dim dt As DataTable
                Dim oEjerContable As New EjercicioContable
                ' If the year is not found, no code is built and the result stays empty.
                dt = oEjerContable.SelOnPrimaryKey(data.IDEjercicio)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    'obtenemos los dígitos que tiene que tener la cuenta contable
                    Dim DigitosAux As Integer = CInt(dt.Rows(0).Item("DigitosAuxiliar"))
                    Dim LenCodigo As Integer = Len(data.Codigo)
                    ' The code is fitted so that prefix plus code equals DigitosAuxiliar. Example:
                    ' 10 digits with prefix "430" leaves 7, so "123456789" keeps its right 7
                    ' characters, "3456789".
                    If LenCodigo > (DigitosAux - Len(codAdicional)) Then
                        'sea mayor
                        data.Codigo = Microsoft.VisualBasic.Right(data.Codigo, DigitosAux - Len(codAdicional))
                    Else
                        ' Shorter codes are left-padded with zeros. Example: 10 digits, prefix
                        ' "430" and code "25" gives 5 zeros and the result "4300000025".
                        data.Codigo = StrDup(DigitosAux - Len(codAdicional) - LenCodigo, "0") & data.Codigo
                    End If
                    ' data.Codigo has been overwritten in place, so the caller's object now holds
                    ' the padded or trimmed code.
                    Descripcion = codAdicional & data.Codigo
                End If
            End If
        End If

        Return Descripcion

    End Function

#End Region

End Class
