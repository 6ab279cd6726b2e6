' Maintains cash journal entries. Business rules fill the accounting account from the article and
' the movement type, and validation requires the main fields. The update process then assigns the
' identifier, the default fiscal year from the entry date and the recalculated amounts, in that
' order. ObtenerSaldo gives a cash bank's balance before a date by adding the summed amounts of
' three views for invoices, delivery notes and cash movements. The nested classes carry the
' arguments of the two parameterised tasks.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports System.Data
Imports System.Data.SqlClient

Public Class DiarioCaja
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Clases auxiliares "
    ''' <summary>
    ''' Argument of CContableArticuloPorTipoMovto: the article whose accounts are read and the
    ''' movement type that chooses between them.
    ''' </summary>
    <Serializable()> _
    Public Class DataCContableArticuloPorTipoMovto
        Public IDArticulo As String
        Public TipoMovimiento As enumTipoMovimientoCaja

        Public Sub New(ByVal IDArticulo As String, ByVal TipoMovimiento As enumTipoMovimientoCaja)
            Me.IDArticulo = IDArticulo
            Me.TipoMovimiento = TipoMovimiento
        End Sub
    End Class

    ''' <summary>
    ''' Argument of ObtenerSaldo: the bank whose balance is summed and the date before which entries
    ''' count.
    ''' </summary>
    <Serializable()> _
    Public Class DataObtenerSaldo
        Public IDBanco As String
        Public Fecha As Date

        Public Sub New(ByVal IDBanco As String, ByVal Fecha As Date)
            Me.IDBanco = IDBanco
            Me.Fecha = Fecha
        End Sub
    End Class
#End Region

    Private Const cnEntidad As String = "tbDiarioCaja"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        Dim businessRules As New Engine.BE.BusinessRules
        ' Both columns share one rule, so the account is recomputed whichever of the two changes.
        businessRules.Add("IDArticulo", AddressOf CambioArticuloTipoMovimiento)
        businessRules.Add("IDTipoMovimiento", AddressOf CambioArticuloTipoMovimiento)

        Return businessRules
    End Function

    <Task()> Public Shared Sub CambioArticuloTipoMovimiento(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Writes the incoming value first, so the check below sees the new value together with the
        ' other column's current value.
        data.Current(data.ColumnName) = data.Value
        ' The account is only replaced when both values are present; clearing either one leaves
        ' the previous IDCContable as it was.
        If Length(data.Current("IDArticulo")) > 0 AndAlso Length(data.Current("IDTipoMovimiento")) > 0 Then
            Dim cd As New DataCContableArticuloPorTipoMovto(data.Current("IDArticulo"), data.Current("IDTipoMovimiento"))
            data.Current("IDCContable") = ProcessServer.ExecuteTask(Of DataCContableArticuloPorTipoMovto, String)(AddressOf CContableArticuloPorTipoMovto, cd, services)
        End If
    End Sub

    <Task()> Public Shared Function CContableArticuloPorTipoMovto(ByVal data As DataCContableArticuloPorTipoMovto, ByVal services As ServiceProvider) As String
        ' Article data comes from the entity cache held by the service provider rather than from a
        ' fresh query.
        Dim artCache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
        Dim art As ArticuloInfo = artCache.GetEntity(data.IDArticulo)
        ' Compra yields the purchase account and venta the sales account; any other movement type
        ' falls through, the function returns Nothing, and that is what gets written to
        ' IDCContable.
        Select Case data.TipoMovimiento
            Case enumTipoMovimientoCaja.Compra
                Return art.CCCompra
            Case enumTipoMovimientoCaja.venta
                Return art.CCVenta
        End Select
    End Function

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        ' Añade las tareas de validación del proceso estándar:
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only rows being inserted or edited are checked; deleted or unchanged rows pass
        ' untouched.
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
            If Length(data("IDOperario")) = 0 Then ApplicationService.GenerateError("Introduzca el operario")
            If Length(data("FechaApunte")) = 0 Then ApplicationService.GenerateError("Introduzca la fecha del apunte")
            If Length(data("IDBancoPropio")) = 0 Then ApplicationService.GenerateError("Introduzca el banco propio")
            If Length(data("IDTipoMovimiento")) = 0 Then ApplicationService.GenerateError("Debe introducir el tipo de movimiento")
            If Length(data("DescApunte")) = 0 Then ApplicationService.GenerateError("Introduzca la descripción del apunte")
            If Length(data("IDCContable")) = 0 Then ApplicationService.GenerateError("Introduzca la cuenta contable")
            If Length(data("ImporteA")) = 0 Then ApplicationService.GenerateError("El importe debe ser positivo")

        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' The identifier is set first, then the fiscal year from the entry date, then the amounts.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarEjercicioPredeterminado)
        updateProcess.AddTask(Of DataRow)(AddressOf RecalcularImportes)

    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Keeps an identifier the caller already supplied; only new rows without one get the next
        ' autonumeric value.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDDiarioCaja")) = 0 Then
            data("IDDiarioCaja") = AdminData.GetAutoNumeric()
        End If

    End Sub
    <Task()> Public Shared Sub AsignarEjercicioPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs for every row in the update, not just new ones, so the fiscal year follows
        ' FechaApunte again after the date is edited.
        data("IDEjercicio") = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, data("FechaApunte"), services)
    End Sub

    <Task()> Public Shared Sub RecalcularImportes(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Recalculates for new rows and for edited rows whose ImporteA differs from its original
        ' value, with nulls read as 0. For example, an edit from 100 to 120 recalculates, while an
        ' edit of only the description does not.
        If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso _
            Nz(data("ImporteA"), 0) <> Nz(data("ImporteA", DataRowVersion.Original), 0)) Then
            Dim moneda As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
            ' The cash screens' grids take the amount as ImporteA: with no Importe it is the amount.
            If Nz(data("Importe"), 0) = 0 Then data("Importe") = data("ImporteA")
            ' The row is passed with the identifier of currency A and its A and B exchange rates,
            ' for NegocioGeneral.MantenimientoValoresAyB to work on.
            Dim vab As ValoresAyB = New ValoresAyB(data, moneda.ID, moneda.CambioA, moneda.CambioB)
            ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, vab, services)
        End If
    End Sub

    <Task()> Public Shared Function ObtenerSaldo(ByVal data As DataObtenerSaldo, ByVal services As ServiceProvider) As Double
        Dim mensaje As String
        Dim saldofac As Double
        Dim saldoAlb As Double
        Dim saldoMov As Double

        Dim fil1 As New Filter
        ' The comparison is strictly smaller, so entries dated on Fecha itself are left out of the
        ' balance.
        fil1.Add(New DateFilterItem("FechaApunte", FilterOperator.SmallerThan, data.Fecha))
        mensaje = AdminData.ComposeFilter(fil1)

        ' The bank filter is applied in HAVING after grouping by bank. Doubling single quotes
        ' keeps an apostrophe inside the SQL string literal, so O'Banco becomes 'O''Banco'.
        mensaje = mensaje & " GROUP BY IDBancoPropio having IDBancoPropio='" & Replace(data.IDBanco, "'", "''") & "'"

        Dim dt As DataTable
        Dim de As New DataEngine
        ' The same filter runs against three views, and a view with no row for the bank leaves its
        ' part at 0. For example, 150 from invoices, no delivery notes and -40 from cash movements
        ' give 110.
        dt = de.Filter("vCajaSaldoFactura", "IDBancoPropio, SUM(importe) as importe", mensaje, Nothing, False, False)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            saldofac = dt.Rows(0)("Importe")
        End If
        dt = de.Filter("vCajaSaldoAlbaran", "IDBancoPropio, SUM(importe) as importe", mensaje, Nothing, False, False)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            saldoAlb = dt.Rows(0)("Importe")
        End If
        dt = de.Filter("vCajaSaldoCaja", "IDBancoPropio, SUM(importe) as importe", mensaje, Nothing, False, False)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            saldoMov = dt.Rows(0)("Importe")
        End If

        Return saldofac + saldoAlb + saldoMov
    End Function

    <Task()> Public Shared Function ObtenerIDDiarioCaja(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        ' Ignores data and returns a new autonumeric value, from the same source
        ' AsignarIdentificador uses for IDDiarioCaja.
        Return AdminData.GetAutoNumeric()
    End Function

End Class
