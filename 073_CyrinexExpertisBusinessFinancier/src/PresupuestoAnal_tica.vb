' Defines two data carriers and the business entity for pairs of origin and destination ledger
' accounts within a year, stored in tbRegularizacion8y9. Option Compare Text makes string
' comparisons case-insensitive, including the column-name Select Case in CambioSaldo. When a row
' is saved, three validation tasks run in order: both accounts present, both accounts found in
' PlanContable, and no duplicate key for new rows. While a row is edited, rules check changed
' accounts against the chart of accounts for the row's year. They also copy every edited
' A-currency balance into its B-currency column.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class PresupuestoAnaliticoCont
    Inherits BusinessHelper


    ''' <summary>
    ''' Serializable parameter object holding a year, a month range and optional from/to ranges for
    ''' cost centres, management centres and five analytic levels.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetSaldoPresupuesto
        Public IDEjercicio As String
        Public MesDesde As Integer
        Public MesHasta As Integer
        Public IDCentroCosteDesde As String
        Public IDCentroCosteHasta As String
        Public IDCentroGestionDesde As String
        Public IDCentroGestionHasta As String
        Public NivelAnalitica1Desde As String
        Public NivelAnalitica1Hasta As String
        Public NivelAnalitica2Desde As String
        Public NivelAnalitica2Hasta As String
        Public NivelAnalitica3Desde As String
        Public NivelAnalitica3Hasta As String
        Public NivelAnalitica4Desde As String
        Public NivelAnalitica4Hasta As String
        Public NivelAnalitica5Desde As String
        Public NivelAnalitica5Hasta As String

        ''' <summary>
        ''' Year and months are always stored, but each optional bound is copied only when its
        ''' Length is non-zero, so an omitted bound stays Nothing instead of holding an empty
        ''' string.
        ''' </summary>
        Public Sub New(ByVal IDEjercicio As String, ByVal MesDesde As Integer, ByVal MesHasta As Integer, _
        Optional ByVal IDCentroCosteDesde As String = "", Optional ByVal IDCentroCosteHasta As String = "", _
        Optional ByVal IDCentroGestionDesde As String = "", Optional ByVal IDCentroGestionHasta As String = "", _
        Optional ByVal NivelAnalitica1Desde As String = "", Optional ByVal NivelAnalitica1Hasta As String = "", _
        Optional ByVal NivelAnalitica2Desde As String = "", Optional ByVal NivelAnalitica2Hasta As String = "", _
        Optional ByVal NivelAnalitica3Desde As String = "", Optional ByVal NivelAnalitica3Hasta As String = "", _
        Optional ByVal NivelAnalitica4Desde As String = "", Optional ByVal NivelAnalitica4Hasta As String = "", _
        Optional ByVal NivelAnalitica5Desde As String = "", Optional ByVal NivelAnalitica5Hasta As String = "")

            Me.IDEjercicio = IDEjercicio
            Me.MesDesde = MesDesde
            Me.MesHasta = MesHasta
            If Length(IDCentroCosteDesde) > 0 Then Me.IDCentroCosteDesde = IDCentroCosteDesde
            If Length(IDCentroCosteHasta) > 0 Then Me.IDCentroCosteHasta = IDCentroCosteHasta
            If Length(IDCentroGestionDesde) > 0 Then Me.IDCentroGestionDesde = IDCentroGestionDesde
            If Length(IDCentroGestionHasta) > 0 Then Me.IDCentroGestionHasta = IDCentroGestionHasta
            If Length(NivelAnalitica1Desde) > 0 Then Me.NivelAnalitica1Desde = NivelAnalitica1Desde
            If Length(NivelAnalitica1Hasta) > 0 Then Me.NivelAnalitica1Hasta = NivelAnalitica1Hasta
            If Length(NivelAnalitica2Desde) > 0 Then Me.NivelAnalitica2Desde = NivelAnalitica2Desde
            If Length(NivelAnalitica2Hasta) > 0 Then Me.NivelAnalitica2Hasta = NivelAnalitica2Hasta
            If Length(NivelAnalitica3Desde) > 0 Then Me.NivelAnalitica3Desde = NivelAnalitica3Desde
            If Length(NivelAnalitica3Hasta) > 0 Then Me.NivelAnalitica3Hasta = NivelAnalitica3Hasta
            If Length(NivelAnalitica4Desde) > 0 Then Me.NivelAnalitica4Desde = NivelAnalitica4Desde
            If Length(NivelAnalitica4Hasta) > 0 Then Me.NivelAnalitica4Hasta = NivelAnalitica4Hasta
            If Length(NivelAnalitica5Desde) > 0 Then Me.NivelAnalitica5Desde = NivelAnalitica5Desde
            If Length(NivelAnalitica5Hasta) > 0 Then Me.NivelAnalitica5Hasta = NivelAnalitica5Hasta

        End Sub

    End Class

End Class

Public Class Regularizacion8y9
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constantes"

    ''' <summary>
    ''' Entity name passed to the BusinessHelper base constructor.
    ''' </summary>
    Private Const cnEntidad As String = "tbRegularizacion8y9"

#End Region

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Validación "
    ' Registrar las tareas en el proceso de validación
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)

        ' Base tasks are registered first, so they run before the account checks added here.
        MyBase.RegisterValidateTasks(validateProcess)

        ' Order matters: existence checks in the chart of accounts would be meaningless on empty
        ' account codes, so the mandatory check runs first.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCuentasObligatorias)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarExistenCuentasEnPlanContable)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarExisteRegistro)

    End Sub

    <Task()> Public Shared Sub ValidarCuentasObligatorias(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Either empty origin or empty destination raises the error; both must be filled.
        If Length(data("IDCCOrigen")) = 0 OrElse Length(data("IDCCDestino")) = 0 Then ApplicationService.GenerateError("Las Cuentas Contables de Origen y Destino son obligatorias")

    End Sub

    <Task()> Public Shared Sub ValidarExistenCuentasEnPlanContable(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim oPlanContable As New PlanContable()
        Dim f As New Filter
        Dim dt As DataTable

        ' The lookup filters on the account code alone, without the year, so an account found in
        ' any year passes this check.
        f.Add(New StringFilterItem("IDCContable", data("IDCCOrigen")))
        dt = oPlanContable.Filter(f)
        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then ApplicationService.GenerateError("La Cuenta de Origen no existe")

        ' The same Filter object is reused, so it is cleared so the second query carries only the
        ' destination account criterion.
        f.Clear()
        f.Add(New StringFilterItem("IDCContable", data("IDCCDestino")))
        dt = oPlanContable.Filter(f)
        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then ApplicationService.GenerateError("La Cuenta de Destino no existe")

    End Sub

    <Task()> Public Shared Sub ValidarExisteRegistro(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only new rows are checked, so saving an existing row does not find itself and fail.
        If data.RowState = DataRowState.Added Then
            Dim oR89 As New Regularizacion8y9
            ' The year and origin account are the primary key, so each origin account can appear in
            ' only one pair of the year.
            Dim dt As DataTable = oR89.SelOnPrimaryKey(data("IDEjercicio"), data("IDCCOrigen"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("La Cuenta de Origen ya existe en la lista actual")
        End If

    End Sub

    ''' <summary>
    ''' Builds an empty table with the pair's key columns, both account titles and initial and final
    ''' balances in currencies A and B.
    ''' </summary>
    Private Shared Function CrearDtRegularizacion8y9() As DataTable

        Dim dt As New DataTable()
        ' Binary remoting format makes the table smaller when serialized across process
        ' boundaries.
        dt.RemotingFormat = SerializationFormat.Binary

        With dt.Columns
            .Add("IDEjercicio", GetType(String))
            .Add("IDCCOrigen", GetType(String))
            .Add("IDCCDestino", GetType(String))
            .Add("TituloOrigen", GetType(String))
            .Add("TituloDestino", GetType(String))
            .Add("SaldosInicialesA", GetType(Double))
            .Add("SaldosInicialesB", GetType(Double))
            .Add("SaldosFinalesA", GetType(Double))
            .Add("SaldosFinalesB", GetType(Double))
        End With

        Return dt

    End Function

#End Region

#Region " Reglas de negocio "
    ''' <summary>
    ''' Maps columns to rule handlers: both account columns share CambioCuenta, and only the A
    ''' balance columns trigger CambioSaldo, since the B columns are derived from them.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim brl As New BusinessRules()

        brl.Add("IDCCOrigen", AddressOf CambioCuenta)
        brl.Add("IDCCDestino", AddressOf CambioCuenta)
        brl.Add("SaldosInicialesA", AddressOf CambioSaldo)
        brl.Add("SaldosFinalesA", AddressOf CambioSaldo)

        Return brl

    End Function

    <Task()> Public Shared Sub CambioCuenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' The new value is written into the row first, so the checks below read it from
        ' data.Current.
        data.Current(data.ColumnName) = data.Value()

        ' If the row has no year or the new account value is empty, the lookup is skipped and the
        ' year error is raised instead.
        If Length(data.Current("IDEjercicio")) > 0 AndAlso Length(data.Current(data.ColumnName)) > 0 Then
            Dim oPC As New PlanContable
            ' Unlike the save-time validation, this lookup uses the row's year together with the
            ' account code as the PlanContable primary key.
            Dim dt As DataTable = oPC.SelOnPrimaryKey(data.Current("IDEjercicio"), data.Current(data.ColumnName))
            If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La Cuenta Contable {0} no existe.", Quoted(CStr(data.Current(data.ColumnName))))
        Else
            ApplicationService.GenerateError("No existe ningun Ejercicio Contable predeterminado para la Fecha de Pedido")
        End If

    End Sub

    <Task()> Public Shared Sub CambioSaldo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' The edited A amount is stored before conversion, so the row keeps it even if the
        ' conversion task raises.
        data.Current(data.ColumnName) = data.Value()

        Dim ImporteB As fImporte
        Dim ocache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaAdefault As MonedaInfo = ocache.MonedaA
        ' A null amount is converted as 0, using the ID and the A and B exchange rates of the
        ' cached default currency A.
        Dim ovalb As New ValoresAyB(CDbl(Nz(data.Current(data.ColumnName), 0)), monedaAdefault.ID, monedaAdefault.CambioA, monedaAdefault.CambioB)
        ' The shared general task derives the B amount from the A amount and those rates, and only
        ' its ImporteB result is used.
        ImporteB = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, ovalb, services)
        ' Each A column updates only its paired B column: SaldosInicialesA fills SaldosInicialesB
        ' and SaldosFinalesA fills SaldosFinalesB.
        Select Case data.ColumnName
            Case "SaldosInicialesA"
                data.Current("SaldosInicialesB") = ImporteB.ImporteB
            Case "SaldosFinalesA"
                data.Current("SaldosFinalesB") = ImporteB.ImporteB
        End Select

    End Sub

#End Region

#Region " Clases auxiliares "

    ''' <summary>
    ''' Serializable carrier holding a year and a date.
    ''' </summary>
    <Serializable()> _
    Public Class DataRegularizacion
        Public IDEjercicio As String
        Public Fecha As Date
    End Class

#End Region

End Class
