' Keeps a year's budget accounts in step with the PlanContable accounts, and copies them with
' their analytic budget rows from one year to another. ConstruirWhere turns a year and an account
' range into the filter that every other task uses, limited to codes whose length equals the
' year's budget digits. AddCuentasPresupuestarias reads the PlanContable accounts for that filter
' and inserts those the year still lacks. CopiarCuentasPresupuestarias first compares budget
' digits and closing periods of both years, then reads the origin accounts and passes them to
' ProcesoCopiaCuentasPresupuestarias. That task may first clear the destination range through
' DeleteCuentasPresupuestarias, then adds the missing accounts and analytic rows. Text compare
' mode makes the String comparisons here, such as the range check in ConstruirWhere, ignore letter
' case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports System
Imports System.Linq
Imports Cyrinex.Expertis.Business.General

Public Class CuentaPresupuestaria
    Inherits BusinessHelper

#Region "Elementos de soporte al acceso a datos"

    ''' <summary>
    ''' Entity name handed to the base constructor. Every instance, including those the shared tasks
    ''' create with New CuentaPresupuestaria, reads and writes this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbCuentaPresupuestaria"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Agregar Cuentas Presupuestarias "

    '/// <summary>
    '/// Clase usada para almacenar los datos de entrada para crear las
    '/// cuentas presupuestarias.
    '/// </summary>
    <System.SerializableAttribute()> _
    Public Class DataCuentasPresupuestarias
        '/// <summary>Codigo del ejercicio</summary>
        Friend IDEjercicio As String
        '/// <summary>Cuenta contable Desde de la nueva cuenta presupuestaria </summary>
        Friend IDCContableDesde As String
        '/// <summary>Cuenta contable Hasta de la nueva cuenta presupuestaria </summary>
        Friend IDCContableHasta As String

        '/// <summary>
        '/// Constructor por defecto
        '/// </summary>
        Public Sub New(ByVal IDEjercicio As String, ByVal IDCContableDesde As String, ByVal IDCContableHasta As String)
            Me.IDEjercicio = IDEjercicio
            Me.IDCContableDesde = IDCContableDesde
            Me.IDCContableHasta = IDCContableHasta
        End Sub

    End Class

    ''' <summary>
    ''' Crear cuentas presupuestarias
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns>Whether the tasks completed succesfuly</returns>
    ''' <remarks></remarks>
    <Task()> _
    Public Shared Function AddCuentasPresupuestarias(ByVal data As DataCuentasPresupuestarias, ByVal services As ServiceProvider) As Boolean

        ' The filter fixes the year, cuts the range bounds to the year's budget digits and keeps
        ' only codes of that length, so only PlanContable accounts of budget length are
        ' candidates.
        Dim filtro As Filter
        ' Build where filter for the Cuenta presupuestarias.
        filtro = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, data, services)

        ' Obtener Cuentas del Plan Contable sin seleccionar su digitación
        Dim dtPlanes As DataTable
        ' The select expression asks for distinct codes, so an account listed more than once in
        ' the plan yields a single candidate.
        dtPlanes = (New PlanContable).Filter(filtro, "IdCContable", "Distinct(IdCContable)")

        If Not IsNothing(dtPlanes) AndAlso dtPlanes.Rows.Count > 0 Then
            Dim ce As New CuentaPresupuestaria

            ' Used as a set of the codes the year already holds. Key and value are the same code.
            Dim hasPresupuesto As New Hashtable

            Dim dtPresupuestos As DataTable
            Dim drPresupuestos As DataRow

            Dim dtNewCuentas As DataTable
            Dim drPlanes, drNewCuentas As DataRow

            ' Eliminamos las cuentas del Plan Neto que ya existen como Cuenta presupuestarias
            Dim loFiltro As New Filter
            loFiltro.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))

            ' The filter holds only the year, so every budget account of the year is read, not
            ' just those in the range. The extra codes only feed the set and cannot add rows.
            dtPresupuestos = ce.Filter(loFiltro, Nothing, Nothing)

            If Not IsNothing(dtPresupuestos) AndAlso dtPresupuestos.Rows.Count > 0 Then
                For Each drPresupuestos In dtPresupuestos.Rows
                    ' Hashtable compares keys with their own Equals, which for strings is ordinal,
                    ' so Option Compare Text has no effect here. A code that differs only in
                    ' letter case counts as new.
                    If Not hasPresupuesto.ContainsKey(drPresupuestos("IDCContable")) Then
                        hasPresupuesto.Add(drPresupuestos("IDCContable"), drPresupuestos("IDCContable"))
                    End If
                Next
            End If

            ' Generar datatable para las nuevas cuentas presupuestarias.
            dtNewCuentas = dtPresupuestos.Clone()

            ' Leer los distinatas Cuentas del Plan Contable
            For Each drPlanes In dtPlanes.Rows
                ' Example: the plan yields 4300, 4310 and 4320, and the year already holds 4310.
                ' Two new rows follow, 4300 and 4320.
                If Not hasPresupuesto.ContainsKey(drPlanes("IDCContable")) Then
                    ' Generamos las Cuentas Presupuestarias
                    drNewCuentas = dtNewCuentas.NewRow()
                    ' Only year and account are set. The other columns keep the defaults of the
                    ' cloned schema.
                    drNewCuentas("IDEjercicio") = data.IDEjercicio
                    drNewCuentas("IDCContable") = drPlanes("IDCContable")

                    dtNewCuentas.Rows.Add(drNewCuentas)
                End If
            Next
            ' Actualizar cuentas presupuestarias
            If Not IsNothing(dtNewCuentas) AndAlso dtNewCuentas.Rows.Count > 0 Then
                ' Returns True only when at least one row was added. It returns False when every
                ' candidate account already existed.
                UpdateTable(dtNewCuentas)
                Return True
            Else
                Return False
            End If
        Else
            ' No PlanContable account matched the year, range and code length.
            Return False
        End If
    End Function
#End Region

#Region " Copiar Cuentas Presupuestarias "

    ''' <summary>
    ''' Clase usada para almacenar los datos de entrada para copiar
    ''' cuentas presupuestarias.
    ''' </summary>
    <System.SerializableAttribute()> _
    Public Class DataCopiarCuentas
        ''' <summary>Codigo de ejercicio de origen</summary>
        Friend IDEjercicioOrigen As String
        ''' <summary>Codigo de ejercicio de destino</summary>
        Friend IDEjercicioDestino As String
        ''' <summary>Cuenta contable Desde de la nueva cuenta presupuestaria </summary>
        Friend IDCContableDesde As String
        ''' <summary>Cuenta contable Hasta de la nueva cuenta presupuestaria </summary>
        Friend IDCContableHasta As String
        ''' <summary>Se sobreescriben las cuentas que ya existan?</summary>
        Friend Sobreescribir As Boolean

        '/// <summary>
        '/// Constructor por defecto
        '/// </summary>
        Public Sub New(ByVal IDEjercicioOrigen As String, ByVal IDEjercicioDestino As String, ByVal IDCContableDesde As String, ByVal IDCContableHasta As String, ByVal Sobreescribir As Boolean)
            Me.IDEjercicioOrigen = IDEjercicioOrigen
            Me.IDEjercicioDestino = IDEjercicioDestino
            Me.IDCContableDesde = IDCContableDesde
            Me.IDCContableHasta = IDCContableHasta
            Me.Sobreescribir = Sobreescribir
        End Sub

    End Class

    ''' <summary>
    ''' Copies the Cuentas presupuestarias from one year to another
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns>Whether the tasks completed succesfuly</returns>
    ''' <remarks></remarks>
    <Task()> _
    Public Shared Function CopiarCuentasPresupuestarias(ByVal data As DataCopiarCuentas, ByVal services As ServiceProvider) As Boolean
        Dim blnRes As Boolean = False

        ' Validar digitos presupuestos en ambos ejercicios
        Dim odata As New DataEjercicios(data.IDEjercicioOrigen, data.IDEjercicioDestino)
        ' Runs before the period check. With different digit counts, ConstruirWhere would cut and
        ' length-filter the codes differently for each year, so the codes of the two years would
        ' not line up.
        BusinessProcesses.ProcessServer.ExecuteTask(Of DataEjercicios)(AddressOf ValidarDigitosPresupuestos, odata, services)

        ' Validar numero de periodos en ambos ejercicios
        If BusinessProcesses.ProcessServer.ExecuteTask(Of DataEjercicios, Boolean)(AddressOf CompararNumPeriodosEjercicios, odata, services) Then

            Dim dataAux As DataCuentasPresupuestarias
            Dim dtCuentas As DataTable

            Dim filtro As Filter
            ' Build where filter for the Cuentas presupuestarias.
            dataAux = New DataCuentasPresupuestarias(data.IDEjercicioOrigen, data.IDCContableDesde, data.IDCContableHasta)
            ' The filter is built for the origin year. The destination year is only used inside
            ' the copy process.
            filtro = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, dataAux, services)

            ' Obtener datatble Cuentas Presupuestarias que se deben copiar
            dtCuentas = (New CuentaPresupuestaria).Filter(filtro, "IDEjercicio,IDCContable", Nothing)

            If Not IsNothing(dtCuentas) AndAlso dtCuentas.Rows.Count > 0 Then

                ' The copy process reads the first and last rows as the lower and upper account
                ' bound, and the first row's year as the origin year. These rows therefore need
                ' ascending account order and a single year.
                Dim dataProceso As New DataProcesoCopiaCuentasPresupuestarias(data.IDEjercicioDestino, dtCuentas, data.Sobreescribir)
                If Not BusinessProcesses.ProcessServer.ExecuteTask(Of DataProcesoCopiaCuentasPresupuestarias, Boolean)(AddressOf ProcesoCopiaCuentasPresupuestarias, dataProceso, services) Then
                    blnRes = False
                    ApplicationService.GenerateError("Proceso cancelado.")

                End If
            Else
                blnRes = False
                ' Raised when the origin year has no accounts in the range after the digit cut and
                ' length condition.
                ApplicationService.GenerateError("No existen cuentas en ese intervalo.")
            End If

            blnRes = True
        End If

        Return blnRes
    End Function

    ''' <summary>
    ''' Clase usada para almacenar los datos de entrada para la copia de 
    ''' cuentas presupuestarias.
    ''' </summary>
    <System.SerializableAttribute()> _
    Public Class DataProcesoCopiaCuentasPresupuestarias
        ''' <summary>
        ''' Year written into every copied account and analytic row.
        ''' </summary>
        Public IDEjercicioDestino As String
        ''' <summary>
        ''' Origin account rows. The first row gives the origin year and the lower bound, and the
        ''' last row gives the upper bound.
        ''' </summary>
        Public CuentasOrigen As DataTable
        ''' <summary>Indica si hay que eliminar las existentes o sustituirlas por las del Plan </summary>
        Public Sobreescribir As Boolean

        '/// <summary>
        '/// Constructor por defecto
        '/// </summary>
        Public Sub New(ByVal IDEjercicioDestino As String, ByVal CuentasOrigen As DataTable, ByVal Sobreescribir As Boolean)
            Me.IDEjercicioDestino = IDEjercicioDestino
            Me.CuentasOrigen = CuentasOrigen
            Me.Sobreescribir = Sobreescribir
        End Sub

    End Class

    ''' <summary>
    ''' Copias las Cuentas Presupuestarias
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Task()> _
    Public Shared Function ProcesoCopiaCuentasPresupuestarias(ByVal data As DataProcesoCopiaCuentasPresupuestarias, ByVal services As ServiceProvider) As Boolean
        Dim blnRes As Boolean
        Dim dataCuentas As DataCuentasPresupuestarias
        Dim CuentasFinales, dtPresupDestino, dtPresupOrigen As DataTable
        Dim lofiltro As Filter
        Dim cePresupAna As PresupuestoAnaliticoCont
        Dim IDCContableDesde, IDCContableHasta, IDEjercicioOrigen As String

        Dim rowsCuentas As DataRow()
        Dim rowCuentasOri As DataRow
        Dim filterCuentaOrigen As String
        Dim drCuentasFinales As DataRow

        Dim lofiltroCentro As Filter
        Dim rowsCentros As DataRow()
        Dim drOrigen As DataRow
        Dim filterCentro As String
        Dim drFinal As DataRow

        Dim rowsCuentaOrigen As DataRow()
        Dim rowCuentas As DataRow
        Dim filterCuenta As String
        Dim drCuentaDestOrigen As DataRow

        Dim lofiltroCuenta As Filter
        Dim rowsPresupuestos As DataRow()
        Dim drPresupuesto As DataRow
        Dim filterPresupuesto As String
        Dim drNuevo As DataRow

        ' A missing or empty origin table ends the task with False and an error message, and
        ' nothing is deleted or written.
        If Not (data.CuentasOrigen Is Nothing OrElse data.CuentasOrigen.Rows.Count <= 0) Then
            blnRes = False
            IDCContableDesde = String.Empty
            IDCContableHasta = String.Empty
            IDEjercicioOrigen = String.Empty

            If Not IsNothing(data.CuentasOrigen) AndAlso data.CuentasOrigen.Rows.Count > 0 Then
                ' Example: origin rows 4300, 4310 and 4399 give the range 4300 to 4399, both in
                ' the first row's year.
                IDEjercicioOrigen = CStr(data.CuentasOrigen.Rows(0)("IDEjercicio"))
                IDCContableDesde = CStr(data.CuentasOrigen.Rows(0)("IDCContable"))
                IDCContableHasta = CStr(data.CuentasOrigen.Rows(data.CuentasOrigen.Rows.Count - 1)("IDCContable"))
            End If

            dataCuentas = New DataCuentasPresupuestarias(data.IDEjercicioDestino, IDCContableDesde, IDCContableHasta)
            ' With overwrite set, the destination year's analytic rows and accounts in this range
            ' go to the delete task first, so the reads below see only what remains.
            If data.Sobreescribir Then BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Boolean)(AddressOf DeleteCuentasPresupuestarias, dataCuentas, services)

            lofiltro = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, dataCuentas, services)
            ' Destination accounts already stored in the range. Each origin account is tested
            ' against this table.
            CuentasFinales = (New CuentaPresupuestaria).Filter(lofiltro, Nothing, Nothing)

            ' Añadimos las cuentas de origen que no existen en el ejercicio destino
            For Each rowCuentasOri In data.CuentasOrigen.Rows
                ' Both bounds are set to one account, so ConstruirWhere yields an exact-code
                ' filter for the destination year. The object is replaced at the analytic step, so
                ' this change goes no further.
                dataCuentas.IDCContableDesde = CStr(rowCuentasOri("IDCContable"))
                dataCuentas.IDCContableHasta = CStr(rowCuentasOri("IDCContable"))
                lofiltro = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, dataCuentas, services)
                ' Compose turns the Filter into a DataColumn expression, so the match runs in
                ' memory against CuentasFinales rather than the database. LEN is also a valid
                ' function in such expressions.
                filterCuentaOrigen = lofiltro.Compose(New AdoFilterComposer)
                ' Rows added earlier in this loop are not counted, so every period of a new
                ' account is copied.
                rowsCuentas = CuentasFinales.Select(filterCuentaOrigen, Nothing, DataViewRowState.OriginalRows)
                If IsNothing(rowsCuentas) OrElse rowsCuentas.Length = 0 Then
                    drCuentasFinales = CuentasFinales.NewRow()
                    ' ItemArray copies every column of the origin row. The identifier and the
                    ' year are then overwritten.
                    drCuentasFinales.ItemArray = rowCuentasOri.ItemArray
                    drCuentasFinales("IDPresupuesto") = AdminData.GetAutoNumeric()
                    drCuentasFinales("IDEjercicio") = data.IDEjercicioDestino
                    CuentasFinales.Rows.Add(drCuentasFinales)
                End If
            Next
            ' Accounts are saved before any analytic row is copied.
            UpdateTable(CuentasFinales)

            ' Presupuestos analiticos de origen y destino
            cePresupAna = New PresupuestoAnaliticoCont
            ' A fresh object is needed because the one above was narrowed to a single account. The
            ' origin analytic rows are read over the full origin range.
            dataCuentas = New DataCuentasPresupuestarias(IDEjercicioOrigen, IDCContableDesde, IDCContableHasta)
            lofiltro = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, dataCuentas, services)
            dtPresupOrigen = cePresupAna.Filter(lofiltro, Nothing, Nothing)

            dataCuentas = New DataCuentasPresupuestarias(data.IDEjercicioDestino, IDCContableDesde, IDCContableHasta)
            lofiltro = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, dataCuentas, services)
            ' Destination analytic rows over the same range. Their presence and the overwrite flag
            ' pick one of the three copy strategies below.
            dtPresupDestino = cePresupAna.Filter(lofiltro, Nothing, Nothing)

            If Not IsNothing(dtPresupDestino) AndAlso dtPresupDestino.Rows.Count > 0 Then
                If data.Sobreescribir Then
                    ' Clear removes the rows from the table outright rather than marking them
                    ' deleted, so the Update below sends no deletions for them. Stored rows in
                    ' this range were already handed to DeleteCuentasPresupuestarias at the start.
                    dtPresupDestino.Rows.Clear()
                    lofiltroCentro = New Filter
                    For Each drOrigen In dtPresupOrigen.Rows
                        dataCuentas = New DataCuentasPresupuestarias(data.IDEjercicioDestino, CStr(drOrigen("IDCContable")), CStr(drOrigen("IDCContable")))
                        lofiltro = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, dataCuentas, services)
                        ' The same centre filter object is reused for every origin row, so it is
                        ' emptied before each row's conditions are added.
                        lofiltroCentro.Clear()
                        ' A row matches on account, cost centre, management centre and period
                        ' together. Example: one account with periods 1 and 2 in the same centres
                        ' gives two copies.
                        lofiltroCentro.Add("IDCentroCoste", FilterOperator.Equal, drOrigen("IDCentroCoste"))
                        lofiltroCentro.Add("IDCentroGestion", FilterOperator.Equal, drOrigen("IDCentroGestion"))
                        lofiltroCentro.Add("IDPeriodo", FilterOperator.Equal, drOrigen("IDPeriodo"))
                        If Not lofiltro Is Nothing Then
                            lofiltro.Add(lofiltroCentro)
                        Else
                            lofiltro = lofiltroCentro
                        End If
                        filterCentro = lofiltro.Compose(New AdoFilterComposer)
                        ' Select without a row state searches current rows, so rows added earlier
                        ' in this loop count. An origin key that repeats is copied only once.
                        rowsCentros = dtPresupDestino.Select(filterCentro)
                        If IsNothing(rowsCentros) OrElse rowsCentros.Length = 0 Then
                            drFinal = dtPresupDestino.NewRow()
                            drFinal.ItemArray = drOrigen.ItemArray
                            ' The copy receives a value from AdminData.GetAutoNumeric instead of
                            ' the origin's IDPresupuesto, and takes the destination year.
                            drFinal("IDPresupuesto") = AdminData.GetAutoNumeric()
                            drFinal("IDEjercicio") = data.IDEjercicioDestino
                            dtPresupDestino.Rows.Add(drFinal)
                        End If
                    Next
                    lofiltroCentro = Nothing
                Else
                    ' Matching here is by account only. An account with any destination row
                    ' read from the table gets no further rows; rows added earlier in this
                    ' same loop are not counted.
                    For Each rowCuentas In dtPresupOrigen.Rows
                        ' Example: the destination holds account 4300 for period 1 only. Origin
                        ' periods 2 and 3 of 4300 are then not copied, while accounts absent from
                        ' the destination get all their periods.
                        dataCuentas = New DataCuentasPresupuestarias(data.IDEjercicioDestino, CStr(rowCuentas("IDCContable")), CStr(rowCuentas("IDCContable")))
                        lofiltro = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, dataCuentas, services)
                        filterCuenta = lofiltro.Compose(New AdoFilterComposer)
                        rowsCuentaOrigen = dtPresupDestino.Select(filterCuenta, Nothing, DataViewRowState.OriginalRows)
                        If IsNothing(rowsCuentaOrigen) OrElse rowsCuentaOrigen.Length = 0 Then
                            drCuentaDestOrigen = dtPresupDestino.NewRow()
                            drCuentaDestOrigen.ItemArray = rowCuentas.ItemArray
                            drCuentaDestOrigen("IDPresupuesto") = AdminData.GetAutoNumeric()
                            drCuentaDestOrigen("IDEjercicio") = data.IDEjercicioDestino
                            dtPresupDestino.Rows.Add(drCuentaDestOrigen)
                        End If
                        rowsCuentaOrigen = Nothing
                    Next
                End If
            Else
                ' The destination has no analytic rows in the range. The same four-part key as the
                ' overwrite branch is used, here to skip repeated origin keys.
                lofiltroCuenta = New Filter
                For Each drPresupuesto In dtPresupOrigen.Rows
                    dataCuentas = New DataCuentasPresupuestarias(data.IDEjercicioDestino, CStr(drPresupuesto("IDCContable")), CStr(drPresupuesto("IDCContable")))
                    lofiltro = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, dataCuentas, services)
                    lofiltroCuenta.Clear()
                    lofiltroCuenta.Add("IDCentroCoste", FilterOperator.Equal, drPresupuesto("IDCentroCoste"))
                    lofiltroCuenta.Add("IDCentroGestion", FilterOperator.Equal, drPresupuesto("IDCentroGestion"))
                    lofiltroCuenta.Add("IDPeriodo", FilterOperator.Equal, drPresupuesto("IDPeriodo"))
                    If Not lofiltro Is Nothing Then
                        lofiltro.Add(lofiltroCuenta)
                    Else
                        lofiltro = lofiltroCuenta
                    End If
                    filterPresupuesto = lofiltro.Compose(New AdoFilterComposer)
                    ' Current rows are searched, so a repeated origin key added a moment ago is
                    ' found and not copied again.
                    rowsPresupuestos = dtPresupDestino.Select(filterPresupuesto)
                    If IsNothing(rowsPresupuestos) OrElse rowsPresupuestos.Length = 0 Then
                        drNuevo = dtPresupDestino.NewRow()
                        drNuevo.ItemArray = drPresupuesto.ItemArray
                        ' Like the other branches, this gives copied rows a fresh IDPresupuesto.
                        drNuevo("IDPresupuesto") = AdminData.GetAutoNumeric()
                        drNuevo("IDEjercicio") = data.IDEjercicioDestino
                        dtPresupDestino.Rows.Add(drNuevo)
                    End If
                Next
            End If

            ' All analytic rows added by whichever strategy ran are written in one call.
            cePresupAna.Update(dtPresupDestino)
            blnRes = True
        Else
            blnRes = False
            ' Same message as the caller raises when the origin read finds no accounts.
            ApplicationService.GenerateError("No existen cuentas en ese intervalo.")
        End If

        Return blnRes
    End Function

    ''' <summary>
    ''' Validar si Ejercicios Origen y Destino tienen mismo digitos presupuestos
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> _
    Public Shared Sub ValidarDigitosPresupuestos(ByVal data As DataEjercicios, ByVal services As ServiceProvider)
        ' get entity cache
        Dim eiCache As EntityInfoCache(Of EjercicioContableInfo)
        ' Both years are taken from the entity cache the service provider supplies, not from a
        ' query.
        eiCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        ' infos
        Dim EjericioOrigen As EjercicioContableInfo
        EjericioOrigen = eiCache.GetEntity(data.IDEjercicioOrigen)

        Dim EjericioDestino As EjercicioContableInfo
        EjericioDestino = eiCache.GetEntity(data.IDEjercicioDestino)

        ' Example: 4 budget digits in the origin against 6 in the destination raises the error.
        If EjericioOrigen.DigitosPresupuestos <> EjericioDestino.DigitosPresupuestos Then
            ApplicationService.GenerateError("El Número de Dígitos de Presupuestos del Ejercicio origen no coincide con los del Ejercicio destino. No se copiarán las cuentas.")
        End If
    End Sub

    ''' <summary>
    ''' Validar si Ejercicios Origen y Destino tienen mismo número de periodos
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> _
    Public Shared Function CompararNumPeriodosEjercicios(ByVal data As DataEjercicios, ByVal services As ServiceProvider) As Boolean
        Dim cie As New Cierre
        Dim blnRes As Boolean
        Dim dtOrigen, dtDestino As DataTable

        Dim filtro1 As New Filter
        filtro1.Add(New StringFilterItem("IdEjercicio", data.IDEjercicioOrigen))

        ' Counts the closing-month rows of the origin year. The alias names the column read below.
        dtOrigen = cie.Filter(filtro1, Nothing, "COUNT(IDMesCierre) AS NumPeriodosOrigen")

        Dim filtro2 As New Filter
        filtro2.Add(New StringFilterItem("IdEjercicio", data.IDEjercicioDestino))

        dtDestino = cie.Filter(filtro2, Nothing, "COUNT(IDMesCierre) AS NumPeriodosDestino")

        ' An empty result for either year is reported with that year's code.
        If Not IsNothing(dtOrigen) AndAlso dtOrigen.Rows.Count > 0 Then
            If Not IsNothing(dtDestino) AndAlso dtDestino.Rows.Count > 0 Then
                ' Nz turns a null count into 0 before the comparison. Example: 12 periods against
                ' 13 raises the error.
                If Nz(dtOrigen.Rows(0)("NumPeriodosOrigen"), 0) <> Nz(dtDestino.Rows(0)("NumPeriodosDestino"), 0) Then
                    blnRes = False
                    ApplicationService.GenerateError("El Número de Períodos del Ejercicio origen no coincide con los del Ejercicio destino. No se copiarán las cuentas.")
                End If
            Else
                blnRes = False
                ApplicationService.GenerateError("No hay periodos para el Ejercicio {0}.", data.IDEjercicioDestino)
            End If
        Else
            blnRes = False
            ApplicationService.GenerateError("No hay periodos para el Ejercicio {0}.", data.IDEjercicioOrigen)
        End If

        blnRes = True
        Return blnRes
    End Function

    ''' <summary>
    ''' Clase usada para almacenar los datos de entrada.
    ''' </summary>
    <System.SerializableAttribute()> _
    Public Class DataEjercicios
        Public IDEjercicioOrigen As String
        Public IDEjercicioDestino As String

        Public Sub New(ByVal IDEjercicioOrigen As String, ByVal IDEjercicioDestino As String)
            Me.IDEjercicioOrigen = IDEjercicioOrigen
            Me.IDEjercicioDestino = IDEjercicioDestino
        End Sub
    End Class

#End Region

#Region " Eliminar Cuentas Presupuestarias "

    ''' <summary>
    ''' Eliminar Cuentas Presupuestarias
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Task()> _
    Public Shared Function DeleteCuentasPresupuestarias(ByVal data As DataCuentasPresupuestarias, ByVal services As ServiceProvider) As Boolean
        Dim blnres As Boolean = False
        Dim dtPresupuestos, DtCuentasContables As DataTable
        Dim cePresupAna As PresupuestoAnaliticoCont
        Dim ceCuentasPresup As CuentaPresupuestaria

        ' One filter serves both tables, so the analytic rows and the accounts deleted cover the
        ' same year, range and code length.
        Dim filtro As Filter = BusinessProcesses.ProcessServer.ExecuteTask(Of DataCuentasPresupuestarias, Filter)(AddressOf ConstruirWhere, data, services)

        ' Eliminar Presupuesto Analitico
        cePresupAna = New PresupuestoAnaliticoCont
        dtPresupuestos = cePresupAna.Filter(filtro, Nothing, Nothing)

        If Not IsNothing(dtPresupuestos) AndAlso dtPresupuestos.Rows.Count > 0 Then
            ' Analytic budget rows are deleted before the account rows of the same range.
            cePresupAna.Delete(dtPresupuestos)
        End If

        ceCuentasPresup = New CuentaPresupuestaria
        DtCuentasContables = ceCuentasPresup.Filter(filtro, Nothing, Nothing)

        If Not IsNothing(DtCuentasContables) AndAlso DtCuentasContables.Rows.Count > 0 Then
            ceCuentasPresup.Delete(DtCuentasContables)
        End If

        ' True is returned whether or not anything matched.
        blnres = True

        Return blnres
    End Function

#End Region

#Region " General "

    ''' <summary>
    ''' Builds the where conditions 
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Task()> _
    Public Shared Function ConstruirWhere(ByVal data As DataCuentasPresupuestarias, ByVal services As ServiceProvider) As Filter
        Dim filtro = New Filter

        ' A year is required. Without one, the error is raised and an empty filter is returned.
        If Length(data.IDEjercicio) > 0 Then
            filtro.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, data.IDEjercicio))

            If Length(data.IDCContableDesde) > 0 AndAlso Length(data.IDCContableHasta) > 0 Then
                ' The comparison is text, ignores case and runs before trimming and cutting.
                ' Characters compare from the left, so "9" is greater than "10" and raises the
                ' error.
                If data.IDCContableDesde > data.IDCContableHasta Then
                    ApplicationService.GenerateError("La Cuenta Desde debe ser menor que la Cuenta Hasta.")
                End If
            ElseIf Not (Length(data.IDCContableDesde) <> 0 OrElse Length(data.IDCContableHasta) <> 0) Then
                ApplicationService.GenerateError("Debe introducir al menos una Cuenta.")
            End If

            ' Consultamos la informacion de la cuenta de origen y destino
            Dim eiCache As EntityInfoCache(Of EjercicioContableInfo)
            eiCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

            Dim Ejerkicio As EjercicioContableInfo

            ' The year's budget digits decide how bounds are cut and which code lengths pass.
            Ejerkicio = eiCache.GetEntity(data.IDEjercicio)

            Dim IDCContableDesde, IDCContableHasta As String

            If Ejerkicio.DigitosPresupuestos > 0 Then
                ' Bounds are cut to the year's budget digits. With 4 digits, 4300001 and 4399999
                ' become 4300 and 4399.
                IDCContableDesde = Left(Trim(data.IDCContableDesde), Ejerkicio.DigitosPresupuestos)
                IDCContableHasta = Left(Trim(data.IDCContableHasta), Ejerkicio.DigitosPresupuestos)
            Else
                ' With zero or fewer digits, the bounds are only trimmed and no length condition
                ' is added below.
                IDCContableDesde = Trim(data.IDCContableDesde)
                IDCContableHasta = Trim(data.IDCContableHasta)
            End If

            ' An empty bound adds no condition, leaving that side of the range open.
            If Length(IDCContableDesde) > 0 Then
                filtro.Add(New StringFilterItem("IDCContable", FilterOperator.GreaterThanOrEqual, IDCContableDesde))
            End If
            If Length(IDCContableHasta) > 0 Then
                filtro.Add(New StringFilterItem("IDCContable", FilterOperator.LessThanOrEqual, IDCContableHasta))
            End If

            ' Aplicamos los digitos de Cuentas
            If Ejerkicio.DigitosPresupuestos > 0 Then
                ' Only codes whose length equals the digit count pass. With 4 digits, the
                ' 7-character code 4300001 is left out even though it lies inside the range.
                filtro.Add(New NumberFilterItem("LEN(IDCContable)", FilterOperator.Equal, Ejerkicio.DigitosPresupuestos))
            End If

            Return filtro
        Else
            ApplicationService.GenerateError("Debe introducir el Ejercicio Contable.")
            Return filtro
        End If
    End Function

#End Region

End Class
