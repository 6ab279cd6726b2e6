Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class ObraPresupMOD
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to the base constructor, which ties this object to that table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraPresupMOD"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Addnew "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' Registered after the base class's addnew tasks, so defaults are assigned on top of
        ' whatever those tasks set.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Every new line gets a fresh key from AdminData.GetAutoNumeric, so no caller has to
        ' supply IDLineaMOD.
        data("IDLineaMOD") = AdminData.GetAutoNumeric
    End Sub

#End Region


#Region " Business Rules "

    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        Dim rules As New BusinessRules

        ' Several columns share one handler, which uses data.ColumnName to know which field
        ' changed, so a new column only needs to be added here.
        rules.Add("ImpPresupModVentaA", AddressOf CambioImportes)
        rules.Add("MargenPresup", AddressOf CambioMargen)
        rules.Add("TasaPresupModA", AddressOf CambioPrecios)
        rules.Add("PrecioVentaA", AddressOf CambioPrecios)

        rules.Add("Manual", AddressOf CambioManual)
        rules.Add("HorasPresupMod", AddressOf CambioHoras)
        rules.Add("HorasUnidad", AddressOf CambioHoras)

        rules.Add("IDCategoria", AddressOf CambioCategoria)
        rules.Add("IDHora", AddressOf CambioIDHora)
        rules.Add("CodTrabajo", AddressOf CambioCodTrabajo)

        Return rules
    End Function

    <Task()> Public Shared Sub CambioImportes(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty value is ignored: nothing is written and nothing is recalculated. A non-empty,
        ' non-numeric value raises an error instead.
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' The new value is written first so that the margin calculation reads it rather
                ' than the old value.
                data.Current(data.ColumnName) = data.Value
                ' The margin comes from the sale amount against the cost amount, with nulls
                ' treated as 0.
                Dim datos As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPresupModVentaA"), 0), Nz(data.Current("ImpPresupModA"), 0))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, datos, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                ' The margin is validated against the cost rate before anything else changes. If
                ' ValidarMargen raises, the price and amounts stay untouched.
                Dim datos As New Comunes.DatosValidarMargen(Nz(data.Current("MargenPresup"), 0), Nz(data.Current("TasaPresupModA"), 0))
                ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, datos, services)

                Dim datosPrecio As New GeneralObras.datosCalculoPrecioVenta(Nz(data.Current("TasaPresupModA"), 0), Nz(data.Current("MargenPresup"), 0))
                ProcessServer.ExecuteTask(Of GeneralObras.datosCalculoPrecioVenta)(AddressOf GeneralObras.CalcularPrecioVenta, datosPrecio, services)

                ' The price, sale amount and rounding are updated only when the price calculation
                ' was not cancelled and produced a price different from the current one. An
                ' unchanged price leaves the row as it is.
                If Not datosPrecio.Cancel AndAlso datosPrecio.Venta <> data.Current("PrecioVentaA") Then
                    data.Current("PrecioVentaA") = datosPrecio.Venta

                    Dim DatosAplicarMargen As New Comunes.datosAplicarMargen(Nz(data.Current("ImpPresupModA"), 0), Nz(data.Current("MargenPresup"), 0))
                    ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, DatosAplicarMargen, services)

                    ' The sale amount is derived from the cost amount and the new margin, not from
                    ' hours times price.
                    If Not DatosAplicarMargen.Cancel Then data.Current("ImpPresupModVentaA") = DatosAplicarMargen.Venta

                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioPrecios(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                ' If a sale price is entered while the cost rate is null or 0, the cost rate
                ' copies the sale price. For example, HorasUnidad 2 and PrecioVentaA 30 with no
                ' rate give rate 30, so both amounts become 60.
                If data.ColumnName = "PrecioVentaA" AndAlso Nz(data.Current("TasaPresupModA"), 0) = 0 Then data.Current("TasaPresupModA") = data.Current("PrecioVentaA")

                ' The amounts use HorasUnidad, not HorasPresupMod. For example, HorasUnidad 1.5,
                ' rate 20 and price 25 give a cost amount of 30 and a sale amount of 37.5.
                data.Current("ImpPresupModA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("TasaPresupModA"), 0)
                data.Current("ImpPresupModVentaA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("PrecioVentaA"), 0)

                Dim datos As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPresupModVentaA"), 0), Nz(data.Current("ImpPresupModA"), 0))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, datos, services)

                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioManual(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' When Manual is true the hours equal HorasUnidad. Otherwise they are scaled by the task
        ' quantity in the context, so HorasUnidad 2 with QPresupTrabajo 10 gives 20.
        data.Current("HorasPresupMod") = Nz(data.Current("HorasUnidad"), 0) * IIf(CBool(data.Value), 1, data.Context("QPresupTrabajo"))
    End Sub

    <Task()> Public Shared Sub CambioHoras(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value

                ' Only an edit to HorasUnidad rescales HorasPresupMod, and the Manual flag is read
                ' from the row. A direct edit of HorasPresupMod keeps the typed value.
                If data.ColumnName = "HorasUnidad" Then data.Current("HorasPresupMod") = data.Current("HorasUnidad") * IIf(Nz(data.Current("Manual"), False), 1, data.Context("QPresupTrabajo"))

                ' Whichever hours column changed, both amounts are rebuilt from HorasUnidad.
                data.Current("ImpPresupModA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("TasaPresupModA"), 0)
                data.Current("ImpPresupModVentaA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("PrecioVentaA"), 0)

                Dim datos As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPresupModVentaA"), 0), Nz(data.Current("ImpPresupModA"), 0))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, datos, services)

                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioCategoria(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim cCategoria As Categoria
        Dim dt As DataTable

        If Length(data.Value) > 0 Then
            cCategoria = New Categoria()
            dt = cCategoria.SelOnPrimaryKey(data.Value)
            ' When the entered category is not found, the entered value is not written. A row with
            ' no category yet falls back to the parameter BC3MODPredeterminado and looks that up.
            ' A row that already has a category keeps it.
            If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
                If Length(data.Current("IDCategoria")) = 0 Then
                    Dim oParam As ParametroObra = services.GetService(Of ParametroObra)()
                    data.Current("IDCategoria") = oParam.BC3MODPredeterminado
                    dt = cCategoria.SelOnPrimaryKey(data.Current("IDCategoria"))
                End If
            Else
                data.Current(data.ColumnName) = data.Value
            End If
            ' The guard covers both a failed lookup and a failed default lookup, in which case the
            ' description is left as it was.
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then data.Current("DescCategoria") = dt.Rows(0)("DescCategoria")
            ' The hourly price is fetched in every non-empty case, after IDCategoria has reached
            ' its final value.
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.GetPrecioHoraCategoria, data.Current, services)
        Else
            ' Clearing the category only resets the description here.
            data.Current("DescCategoria") = System.DBNull.Value
        End If

    End Sub

    <Task()> Public Shared Sub CambioIDHora(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtHora As DataTable

        If Length(data.Value) > 0 Then
            ' ValidaHora's result is read at row 0 without a count check, so this relies on it
            ' returning at least one row for any value it accepts.
            dtHora = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Hora.ValidaHora, data.Value, services)
            data.Current(data.ColumnName) = data.Value
            data.Current("DescHora") = dtHora.Rows(0)("DescHora")
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.GetPrecioHoraCategoria, data.Current, services)
        Else
            data.Current("DescHora") = System.DBNull.Value
        End If
    End Sub

    <Task()> Public Shared Sub CambioCodTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtTra As DataTable

        ' Both a code and a parent task are needed. The hours use the task's QPresup read from the
        ' database rather than the context value.
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDTrabajoPresup")) > 0 Then
            Dim TrabajoPres As New ObraTrabajoPresup
            dtTra = TrabajoPres.SelOnPrimaryKey(data.Current("IDTrabajoPresup"))
            If Not IsNothing(dtTra) AndAlso dtTra.Rows.Count > 0 Then data.Current("HorasPresupMod") = Nz(data.Current("HorasUnidad"), 0) * IIf(Nz(data.Current("Manual"), False), 1, dtTra.Rows(0)("QPresup"))
        End If
    End Sub

#End Region


#Region " Validaciones "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' Each line must reference an existing budget and an existing budget task before it is
        ' saved.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDPresup)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajoPresup)

    End Sub

#End Region

    ''' <summary>
    ''' Runs over a whole budget document and pushes changed task quantities down to the task's MOD
    ''' lines, recalculating their amounts.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularHorasMOD(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim rw As DataRow
        Dim rwMod As DataRow
        Dim strSel As String
        Dim dtrows As DataRow()
        Dim datos As GeneralObras.DatosRecalcularImportes

        ' The row-state filter returns added and modified rows, but the check below keeps only
        ' modified tasks whose QPresup actually differs from its original value.
        For Each rw In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
            If rw.RowState = DataRowState.Modified AndAlso rw("QPresup") <> rw("QPresup", DataRowVersion.Original) Then
                ' Builds a filter string matching the task's IDTrabajoPresup, used to pick that
                ' task's MOD lines from dtMod.
                strSel = New NumberFilterItem("IDTrabajoPresup", rw("IDTrabajoPresup")).Compose(New AdoFilterComposer)
                dtrows = doc.dtMod.Select(strSel)
                For Each rwMod In dtrows
                    ' Lines flagged Manual keep their hours no matter how the task quantity
                    ' changes.
                    If Not rwMod("Manual") Then
                        ' For example, HorasUnidad 3 and a new QPresup of 4 give 12 hours.
                        rwMod("HorasPresupMod") = rwMod("HorasUnidad") * rw("QPresup")
                        ' The recalculation is set up once per updated line, scoped to the MOD
                        ' table and this task's id.
                        datos = New GeneralObras.DatosRecalcularImportes(doc, doc.dtMod.TableName, rw("IDTrabajoPresup"))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                    End If
                Next
            End If
        Next
    End Sub

End Class
