' Stores budget amounts for one fiscal year, one amount per closing period, keyed by an accounting
' account, a cost centre or a grouping. ActualizarPresupuesto replaces the stored rows for one
' year and key. It does this by passing a wide table to TransformarDetallePresupuesto, whose
' columns after "Presupuesto" are period ids, and which turns it into one row per period, with
' ImporteB derived from ImporteA. The business rules check the key columns through
' ComprobarEntidad, which also fills their description columns. Changing the total or the excluded
' month calls RepartirPresupuesto, which spreads the total over the period columns of the current
' row. Option Compare Text makes the string comparisons and Select Case on entity names
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Partial Public Class PresupuestoAnaliticoCont
    Inherits BusinessHelper

#Region " Constantes de clase "
    Private Const cnEntidad As String = "tbPresupuestoAnaliticoCont"
#End Region

#Region " Constructores "
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Tareas "

#Region " Mantenimiento "

    ''' <summary>
    ''' The base tasks are registered first; AsignarIdentificador is then added before
    ''' AplicarDecimales, so the id is set before later row tasks run.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
        updateProcess.AddTask(Of DataRow)(AddressOf AplicarDecimales)
    End Sub

    ''' <summary>
    ''' A new id comes from AdminData.GetAutoNumeric only when IDPresupuesto is empty, so rows that
    ''' already have an id keep it.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPresupuesto")) = 0 Then
            data("IDPresupuesto") = AdminData.GetAutoNumeric
        End If
    End Sub

    <Task()> Public Shared Sub AplicarDecimales(ByVal data As DataRow, ByVal services As ServiceProvider)
    End Sub


    ''' <summary>
    ''' The key column in the filter depends on TipoPresupuesto; if it matches none of the three
    ''' cases, the filter holds only IDEjercicio and every row of that year is selected.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPresupuesto(ByVal data As DataActualizarPresupuesto, ByVal services As ServiceProvider)
        Dim dtPresupuesto As DataTable = Nothing
        Dim fPresupuesto As New Filter
        fPresupuesto.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        Select Case data.TipoPresupuesto
            Case enumTipoPresup.Contable  'Contable
                fPresupuesto.Add(New StringFilterItem("IDCContable", data.CampoID))
            Case enumTipoPresup.CentroCoste  'Analítico
                fPresupuesto.Add(New StringFilterItem("IDCentroCoste", data.CampoID))
            Case enumTipoPresup.Agrupacion  'Agrupación
                fPresupuesto.Add(New StringFilterItem("IDAgrupacion", data.CampoID))
        End Select

        Dim oPres As New PresupuestoAnaliticoCont
        dtPresupuesto = oPres.Filter(fPresupuesto)

        ' Deletion runs before the new data is checked, so a Nothing or empty Presupuesto table
        ' clears the stored budget for the key without writing anything.
        If Not IsNothing(dtPresupuesto) AndAlso dtPresupuesto.Rows.Count > 0 Then
            oPres.Delete(dtPresupuesto)
        End If
        If Not IsNothing(data.Presupuesto) AndAlso data.Presupuesto.Rows.Count > 0 Then
            Dim dtPresup As DataTable = ProcessServer.ExecuteTask(Of DataTable, _
                               DataTable)(AddressOf TransformarDetallePresupuesto, _
                               data.Presupuesto, services)
            ' Only the first transformed row's IDPeriodo is checked before the whole table is
            ' saved; the transform adds only rows that have a period, so a non-empty result
            ' passes.
            If dtPresup.Rows.Count > 0 AndAlso Length(dtPresup.Rows(0)("IDPeriodo")) > 0 Then
                oPres.Update(dtPresup)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pivots each input row into one new row per numeric column that matches a closing period of
    ''' the year. It returns Nothing when the input is Nothing or empty.
    ''' </summary>
    <Task()> Public Shared Function TransformarDetallePresupuesto(ByVal dtPresupuestos As DataTable, ByVal services As ServiceProvider) As DataTable
        If Not IsNothing(dtPresupuestos) AndAlso dtPresupuestos.Rows.Count > 0 Then
            With New Cierre
                Dim dtCierre As DataTable
                Dim fMeses As New Filter
                ' The year comes from the first input row only, so every row is matched against
                ' that year's periods.
                fMeses.Add(New StringFilterItem("IDEjercicio", dtPresupuestos.Rows(0)("IDEjercicio")))
                ' This is the same FechaDesde condition that RepartirPresupuesto uses, so both
                ' methods work on the same list of periods.
                fMeses.Add(New IsNullFilterItem("FechaDesde", False))
                dtCierre = .Filter(fMeses)
                ' Filtro para las Nuevas filas en el DataTable de Presupuestos
                Dim dtPresupuesto As DataTable = New PresupuestoAnaliticoCont().Filter(New NoRowsFilterItem)

                ' ImporteB is ImporteA divided by MonedaA.CambioB and rounded to MonedaB's
                ' decimals; for example, 100 with CambioB 2 and 2 decimals gives 50.00.
                Dim oMon As MonedaCache = services.GetService(Of MonedaCache)()
                Dim mA As MonedaInfo = oMon.MonedaA
                Dim mB As MonedaInfo = oMon.MonedaB

                With dtPresupuestos
                    Dim drPresup As DataRow
                    For Each drPresup In .Rows()
                        'Añade los periodos de meses que no sean NULL a las nuevas filas
                        For intCol As Integer = dtPresupuestos.Columns("Presupuesto").Ordinal + 1 To dtPresupuestos.Columns.Count - 1
                            Dim drNew As DataRow = dtPresupuesto.NewRow
                            drNew("IdEjercicio") = drPresup("IDEjercicio")
                            drNew("IdCentroCoste") = drPresup("IdCentroCoste")
                            ' Rows of type Agrupacion carry IDAgrupacion; every other type carries
                            ' IDCContable.
                            If drPresup("TipoPresupuesto") <> enumTipoPresup.Agrupacion Then
                                drNew("IDCContable") = drPresup("IDCContable")
                            Else
                                drNew("IDAgrupacion") = drPresup("IDAgrupacion")
                            End If
                            drNew("IdCentroGestion") = drPresup("IdCentroGestion")
                            drNew("TipoPresup") = drPresup("TipoPresupuesto")
                            ' The filter is reused and cleared for each column, so it holds only
                            ' the IDMesCierre condition; dtCierre already contains only this
                            ' year's periods.
                            If fMeses Is Nothing Then fMeses = New Filter
                            fMeses.Clear()
                            ' Filtramos columnas del DT dtPresupuestos, no por número de columna, el nombre de columna corresponde al id del periodo
                            ' que tiene la OT. Por ello, filtramos por expresión numérica
                            If IsNumeric(dtPresupuestos.Columns(intCol).ColumnName) Then
                                fMeses.Add(New NumberFilterItem("IDMesCierre", dtPresupuestos.Columns(intCol).ColumnName))
                                Dim strFilter As String = fMeses.Compose(New AdoFilterComposer)
                                Dim drCierres() As DataRow = dtCierre.Select(strFilter)
                                If Not IsNothing(drCierres) AndAlso drCierres.Length > 0 Then
                                    drNew("IdPeriodo") = drCierres(0)("IDMesCierre")
                                    ' The month cell is read by the period id as its column name;
                                    ' a null cell becomes 0.
                                    drNew("ImporteA") = Nz(drPresup(drCierres(0)("IDMesCierre").ToString), 0)
                                    If mA.CambioB <> 0 Then
                                        drNew("ImporteB") = xRound(CDbl(drNew("ImporteA") / mA.CambioB), mB.NDecimalesImporte)
                                    Else
                                        drNew("ImporteB") = 0
                                    End If
                                Else
                                    ' A numeric column with no matching period gets zero amounts
                                    ' but no IdPeriodo, so it is not added either.
                                    drNew("ImporteA") = 0
                                    drNew("ImporteB") = 0
                                End If
                            End If
                            ' Only rows with a period reach the result table.
                            If Length(drNew("IdPeriodo")) > 0 Then dtPresupuesto.Rows.Add(drNew)
                        Next
                    Next
                End With
                ' DataTable.Copy returns a new table with the same structure and rows.
                Return dtPresupuesto.Copy
            End With
        End If
    End Function

#End Region

#Region " Reglas de negocio "

    ''' <summary>
    ''' Three columns share RepartirPresupuesto, so changing the total, the excluded month or its
    ''' description all redistribute the monthly amounts.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Expertis.Engine.BE.BusinessRules
        Dim br As New BusinessRules
        br.Add("IDCContable", AddressOf CambioCContable)
        br.Add("IDAgrupacion", AddressOf CambioAgrupacion)
        br.Add("IDCentroGestion", AddressOf CambioCentroGestion)
        br.Add("IDCentroCoste", AddressOf CambioCentroCoste)
        br.Add("Presupuesto", AddressOf RepartirPresupuesto)
        br.Add("MesAAnular", AddressOf RepartirPresupuesto)
        br.Add("DescMesAAnular", AddressOf RepartirPresupuesto)
        br.Add("*", AddressOf ComprobarPresupuestos)
        Return br
    End Function

#Region " Cambios en la PK "

    ''' <summary>
    ''' The account length is checked first; only a matching length leads to the lookup. The lookup
    ''' key joins year and account with ";", which ComprobarEntidad splits again.
    ''' </summary>
    <Task()> Public Shared Sub CambioCContable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dataEjercPlan As New DataEjercicioPlan(data.Current("IDEjercicio"), _
                                                   data.Value)
        If ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf ComprobarLongitudCuentaPresupuestaria, dataEjercPlan, services) Then
            Dim strValueEntidad As String = data.Current("IDEjercicio") & ";" & data.Value
            Dim dataEnt As New DataComprobarEntidad(strValueEntidad, _
                                                    GetType(CuentaPresupuestaria).Name, _
                                                    "DescCContable", _
                                                    data.Current)
            ProcessServer.ExecuteTask(Of DataComprobarEntidad)(AddressOf ComprobarEntidad, _
                                                               dataEnt, _
                                                               services)
        End If
    End Sub

    ''' <summary>
    ''' The grouping id is passed unchanged as the primary key; DescAgrupacion is filled or cleared
    ''' by ComprobarEntidad.
    ''' </summary>
    <Task()> Public Shared Sub CambioAgrupacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dataEnt As New DataComprobarEntidad(data.Value, _
                                                GetType(Agrupacion).Name, _
                                                "DescAgrupacion", _
                                                data.Current)
        ProcessServer.ExecuteTask(Of DataComprobarEntidad)(AddressOf ComprobarEntidad, _
                                                           dataEnt, _
                                                           services)
    End Sub

    ''' <summary>
    ''' Same pattern as CambioAgrupacion, for the management centre and DescCentroGestion.
    ''' </summary>
    <Task()> Public Shared Sub CambioCentroGestion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dataEnt As New DataComprobarEntidad(data.Value, _
                                                GetType(CentroGestion).Name, _
                                                "DescCentroGestion", _
                                                data.Current)
        ProcessServer.ExecuteTask(Of DataComprobarEntidad)(AddressOf ComprobarEntidad, _
                                                           dataEnt, _
                                                           services)
    End Sub

    ''' <summary>
    ''' Same pattern for the cost centre, checked against CentroCosteAnalitica and filling
    ''' DescCentroCoste.
    ''' </summary>
    <Task()> Public Shared Sub CambioCentroCoste(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dataEnt As New DataComprobarEntidad(data.Value, _
                                                GetType(CentroCosteAnalitica).Name, _
                                                "DescCentroCoste", _
                                                data.Current)
        ProcessServer.ExecuteTask(Of DataComprobarEntidad)(AddressOf ComprobarEntidad, _
                                                           dataEnt, _
                                                           services)
    End Sub

#End Region

#Region "Repartir Presupuesto"

    ''' <summary>
    ''' The total and the excluded month come from the changed value or from the current row,
    ''' depending on which column fired the rule. A month of -1 means no month is excluded.
    ''' </summary>
    <Task()> Public Shared Sub RepartirPresupuesto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Repartir el Presupuesto sobre el Importe Total del Ejercicio
        Dim dImporteAImputar, dImportePeriodo, dSumaImportes, imporresto As Double
        Dim intMes As Integer
        Dim intNperiodos As Integer
        Dim sMesAImputar As String


        Select Case data.ColumnName
            Case "Presupuesto"
                dImporteAImputar = CDbl(data.Value)
                intMes = CInt(Nz(data.Current.Item("MesAAnular"), -1))
            Case "MesAAnular"
                dImporteAImputar = CDbl(Nz(data.Current.Item("Presupuesto"), 0))
                ' Clearing MesAAnular sets the month to -1, so the next spread covers all periods
                ' again.
                If Length(data.Value) > 0 Then intMes = CInt(data.Value) Else intMes = -1
            Case "DescMesAAnular"
                dImporteAImputar = CDbl(Nz(data.Current.Item("Presupuesto"), 0))
                intMes = CInt(Nz(data.Current.Item("MesAAnular"), -1))
        End Select


        Dim dtCierre As DataTable, drCierre As DataRow
        With New Cierre
            Dim fMeses As New Filter
            fMeses.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, data.Current.Item("IDEjercicio")))
            fMeses.Add(New IsNullFilterItem("FechaDesde", False))
            dtCierre = .Filter(fMeses)
        End With
        Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA

        ' The divisor is the period count, or one less when a month is excluded; for example, 1200
        ' over 12 periods with one excluded gives 1200 / 11 per period. This assumes the excluded
        ' month is one of the periods.
        intNperiodos = dtCierre.Rows.Count

        ' A non-zero total is split evenly and rounded to MonedaA's decimals, and the excluded
        ' month is set to 0.
        If dImporteAImputar <> 0 Then
            If intMes <> -1 Then
                dImportePeriodo = dImporteAImputar / (intNperiodos - 1)
            Else
                dImportePeriodo = dImporteAImputar / intNperiodos
            End If
            dSumaImportes = 0
            For Each drCierre In dtCierre.Rows
                ' Si en el régistro actual existe la columna actual
                If data.Current.ContainsKey(drCierre("IDMesCierre").ToString) Then
                    'Actualizar el registro actual con el Importe a imputar, salvo el último
                    'periodo al que se le aplica el resto
                    If drCierre("IDMesCierre") <> intMes Then
                        ' Only period columns present in the current row are written; periods
                        ' without a column are counted in the divisor but get no amount.
                        data.Current.Item(drCierre("IDMesCierre").ToString) = xRound(dImportePeriodo, monedaA.NDecimalesImporte)
                        dSumaImportes = dSumaImportes + data.Current.Item(drCierre("IDMesCierre").ToString)
                        sMesAImputar = drCierre("IDMesCierre").ToString
                    Else
                        data.Current.Item(drCierre("IDMesCierre").ToString) = 0
                    End If
                End If
            Next
            ' The rounding difference goes to the last closing period found in the row that is
            ' not the skipped month. For
            ' example, 1000 over 12 periods at 2 decimals is 83.33 each, which sums to 999.96,
            ' so 0.04 is added to the last one. With one month skipped, 11 × 90.91 = 1000.01,
            ' so 0.01 is taken off.
            If dImporteAImputar <> dSumaImportes Then
                ' The remainder is added to the last period written in the loop.
                imporresto = dImporteAImputar - dSumaImportes
                If imporresto <> 0 Then
                    data.Current.Item(sMesAImputar) = data.Current.Item(sMesAImputar) + imporresto
                End If
            End If
        Else
            ' Vaciar todos los valores mensuales
            dSumaImportes = 0
            ' With a zero total, dImportePeriodo is still 0, so every period column present in the
            ' row, excluded month included, ends up 0.
            For Each drCierre In dtCierre.Rows
                ' Si en el régistro actual existe la columna actual
                If data.Current.ContainsKey(drCierre("IDMesCierre").ToString) Then
                    If drCierre("IDMesCierre") <> intMes Then
                        data.Current.Item(drCierre("IDMesCierre").ToString) = xRound(dImportePeriodo, monedaA.NDecimalesImporte)
                        dSumaImportes = dSumaImportes + data.Current.Item(drCierre("IDMesCierre").ToString)
                    Else
                        data.Current.Item(drCierre("IDMesCierre").ToString) = 0
                    End If
                End If
            Next
        End If
    End Sub
#End Region

#End Region

#Region " Validaciones personalizadas "

    ''' <summary>
    ''' Returns True when the year is not in the cache or has an empty id. It returns False after
    ''' raising an error when the account length differs from DigitosPresupuestos; for example, 8
    ''' digits against account "4300" fails.
    ''' </summary>
    <Task()> Public Shared Function ComprobarLongitudCuentaPresupuestaria(ByVal data As DataEjercicioPlan, ByVal services As ServiceProvider) As Boolean
        Dim result As Boolean = True
        Dim oCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim oEjerc As EjercicioContableInfo = oCache.GetEntity(data.IDEjercicio)
        If Not oEjerc Is Nothing AndAlso Length(oEjerc.IDEjercicio) > 0 Then
            If oEjerc.DigitosPresupuestos <> Length(data.IDCContable) Then
                ApplicationService.GenerateError("La longitud de la cuenta contable no coincide con la especificada para el ejercicio")
                result = False
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' The business object is chosen by the entity name. For CuentaPresupuestaria, the
    ''' "year;account" value is split at the first ";" into a two-part key, so "E1;4300" becomes
    ''' ("E1", "4300"). Other entities use the value as a single key.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarEntidad(ByVal data As DataComprobarEntidad, ByVal services As ServiceProvider)
        Dim oBE As BusinessHelper
        Dim aVV() As Object
        Select Case data.Entidad
            Case "CuentaPresupuestaria"
                oBE = New CuentaPresupuestaria
                Dim intPos As Integer = InStr(1, data.ValueIDEntidad, ";", CompareMethod.Text)
                aVV = Array.CreateInstance(GetType(String), 2)
                aVV.SetValue(Left(data.ValueIDEntidad, intPos - 1), 0)
                aVV.SetValue(Right(data.ValueIDEntidad, data.ValueIDEntidad.Length - intPos), 1)
            Case "CentroGestion"
                oBE = New CentroGestion
            Case "CentroCosteAnalitica"
                oBE = New CentroCosteAnalitica
            Case "Agrupacion"
                oBE = New Agrupacion
        End Select

        Dim dtResult As DataTable
        If data.Entidad = "CuentaPresupuestaria" Then
            dtResult = oBE.SelOnPrimaryKey(aVV)
        Else
            dtResult = oBE.SelOnPrimaryKey(data.ValueIDEntidad)
        End If

        If Not IsNothing(dtResult) AndAlso dtResult.Rows.Count > 0 Then
            Select Case data.Entidad
                Case "CuentaPresupuestaria"
                    ' For a budget account, the description is read from PlanContable with the
                    ' same two-part key, not from the budget account row; it is emptied first, so
                    ' a missing plan row leaves it blank.
                    Dim oPlan As New PlanContable
                    Dim dtResultC As DataTable = oPlan.SelOnPrimaryKey(aVV)
                    oPlan = Nothing
                    data.current(data.CampoDescEntidad) = String.Empty
                    If Not IsNothing(dtResultC) AndAlso dtResultC.Rows.Count > 0 Then
                        data.current(data.CampoDescEntidad) = dtResultC.Rows(0).Item(data.CampoDescEntidad)
                        dtResultC.Dispose()
                    End If
                Case Else
                    ' Other entities take the description from the found row's column with the
                    ' same name as CampoDescEntidad, so that table must have the column.
                    data.current(data.CampoDescEntidad) = dtResult.Rows(0).Item(data.CampoDescEntidad)
            End Select
        Else
            Select Case data.Entidad
                Case "CuentaPresupuestaria"
                    ApplicationService.GenerateError("La Cuenta introducida no es una Cuenta Presupuestaria.")
                Case "CentroGestion"
                    ApplicationService.GenerateError("El Centro de Gestión no existe en la Base de Datos.")
                Case "CentroCosteAnalitica"
                    ApplicationService.GenerateError("El Centro Coste no existe en la Base de Datos.")
                Case "Agrupacion"
                    ApplicationService.GenerateError("La Agrupación no existe en la Base de Datos.")
            End Select
            ' When the lookup finds nothing, the description is cleared after the entity's error
            ' message.
            data.current(data.CampoDescEntidad) = String.Empty
        End If
    End Sub

#End Region

#End Region

End Class
