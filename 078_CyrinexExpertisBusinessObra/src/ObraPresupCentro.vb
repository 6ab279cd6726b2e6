' Manages the rows of entity tbObraPresupCentro: each new row gets an autonumeric IDLineaCentro,
' and edits to the center, hours, rate, sale price, amount or margin recompute the dependent
' columns. The cost amount ImpPresupCentroA is HorasUnidad times TasaPresupCentroA, and the sale
' amount ImpPresupCentroVentaA is HorasUnidad times PrecioVentaA. MargenPresup is derived from
' those two amounts by Comunes.CalcularMargen, and GeneralObras.RedondeoImportesA then rounds the
' row. HorasPresupCentro is HorasUnidad times the work quantity QPresup unless the row is Manual.
' RecalcularHorasCentros pushes QPresup changes from a document's work rows to their center rows.
' Option Compare Text makes string comparisons such as data.ColumnName = "PrecioVentaA"
' case-insensitive.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Imports Cyrinex.Expertis.Business.General

#End Region

Public Class ObraPresupCentro

    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name passed to the base constructor; it ties this helper to the tbObraPresupCentro
    ''' table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraPresupCentro"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Tareas de Addnew "

    ''' <summary>
    ''' Base addnew tasks are registered first, so FillDefaultValues runs after them on each new
    ''' row.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)

        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)

    End Sub

    ''' <summary>
    ''' Runs AsignarValoresPredeterminados through ProcessServer so it executes as a task with the
    ''' same services.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Each new row gets a fresh autonumeric key, so rows never share an IDLineaCentro.
        data("IDLineaCentro") = AdminData.GetAutoNumeric()

    End Sub

#End Region

#Region " Reglas de Negocio "

    ''' <summary>
    ''' Maps columns to handlers. TasaPresupCentroA and PrecioVentaA share CambioPrecio, and
    ''' HorasPresupCentro and HorasUnidad share CambioHoras. Most handlers write data.Value into
    ''' data.Current themselves before recalculating.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim oBrl As New BusinessRules

        oBrl.Add("IDCentro", AddressOf CambioCentro)
        oBrl.Add("ImpPresupCentroVentaA", AddressOf CambioImporte)
        oBrl.Add("MargenPresup", AddressOf CambioMargen)
        oBrl.Add("TasaPresupCentroA", AddressOf CambioPrecio)
        oBrl.Add("PrecioVentaA", AddressOf CambioPrecio)
        oBrl.Add("Manual", AddressOf CambioManual)
        oBrl.Add("HorasPresupCentro", AddressOf CambioHoras)
        oBrl.Add("HorasUnidad", AddressOf CambioHoras)
        oBrl.Add("CodTrabajo", AddressOf CambioCodTrabajo)

        Return oBrl

    End Function

    ''' <summary>
    ''' Looks up the entered center. If it is not found, the default center from ParametroObra
    ''' replaces it. Both the cost rate and the sale price are set to the center's TasaEjecucionA,
    ''' then amounts and margin are recomputed. Example: HorasUnidad 2 and TasaEjecucionA 30 give
    ''' both amounts 60.
    ''' </summary>
    <Task()> Public Shared Sub CambioCentro(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            Dim oCentro As New Negocio.Centro
            Dim dtCentro As DataTable = oCentro.SelOnPrimaryKey(data.Value)
            ' The unknown value is discarded and never written; the default center is stored
            ' instead and looked up again.
            If IsNothing(dtCentro) OrElse dtCentro.Rows.Count = 0 Then
                Dim oParam As ParametroObra = services.GetService(Of ParametroObra)()
                data.Current("IDCentro") = oParam.BC3CentroPredeterminado
                dtCentro = oCentro.SelOnPrimaryKey(data.Current("IDCentro"))
            Else
                data.Current(data.ColumnName) = data.Value
            End If
            ' If the default center is also missing, the row keeps its previous description, rates
            ' and amounts.
            If Not IsNothing(dtCentro) AndAlso dtCentro.Rows.Count > 0 Then
                data.Current("DescCentro") = dtCentro.Rows(0)("DescCentro")
                data.Current("TasaPresupCentroA") = dtCentro.Rows(0)("TasaEjecucionA")
                data.Current("PrecioVentaA") = dtCentro.Rows(0)("TasaEjecucionA")
                ' Amounts use HorasUnidad, not HorasPresupCentro; a null operand counts as 0.
                data.Current("ImpPresupCentroA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("TasaPresupCentroA"), 0)
                data.Current("ImpPresupCentroVentaA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("PrecioVentaA"), 0)
                Dim DType As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPresupCentroVentaA"), 0), Nz(data.Current("ImpPresupCentroA"), 0))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, DType, services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
            End If
        Else
            ' Clearing the center only clears its description; rates, amounts and margin keep
            ' their values.
            data.Current("DescCentro") = DBNull.Value
        End If

    End Sub

    ''' <summary>
    ''' Only the edited amount changes; the other amount stays as it was and the margin is
    ''' recomputed from the pair. Empty input is ignored, and non-numeric input raises an error
    ''' without storing the value.
    ''' </summary>
    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                Dim DType As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPresupCentroVentaA"), 0), Nz(data.Current("ImpPresupCentroA"), 0))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, DType, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Validates the new margin against the cost rate, then derives a sale price from rate and
    ''' margin. The sale amount and rounding are updated only when that price is not cancelled and
    ''' differs from the current PrecioVentaA.
    ''' </summary>
    <Task()> Public Shared Sub CambioMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                Dim dtValidar = New Comunes.DatosValidarMargen(Nz(data.Current("MargenPresup"), 0), Nz(data.Current("TasaPresupCentroA"), 0))
                ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, dtValidar, services)
                Dim dtPrecioVenta = New GeneralObras.datosCalculoPrecioVenta(Nz(data.Current("TasaPresupCentroA"), 0), Nz(data.Current("MargenPresup"), 0))
                ProcessServer.ExecuteTask(Of GeneralObras.datosCalculoPrecioVenta)(AddressOf GeneralObras.CalcularPrecioVenta, dtPrecioVenta, services)
                ' If the derived price equals the stored one, the sale amount is left unchanged
                ' and no rounding runs.
                If Not dtPrecioVenta.Cancel AndAlso dtPrecioVenta.Venta <> data.Current("PrecioVentaA") Then
                    data.Current("PrecioVentaA") = dtPrecioVenta.Venta
                    ' The sale amount comes from applying the margin to the cost amount, not from
                    ' HorasUnidad times the new price.
                    Dim dtMargen As New Comunes.datosAplicarMargen(Nz(data.Current("ImpPresupCentroA"), 0), Nz(data.Current("MargenPresup"), 0))
                    ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, dtMargen, services)
                    If Not dtMargen.Cancel Then
                        data.Current("ImpPresupCentroVentaA") = dtMargen.Venta
                    End If
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the new rate or price, then recomputes both amounts, the margin and rounding, as
    ''' CambioCentro does.
    ''' </summary>
    <Task()> Public Shared Sub CambioPrecio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                ' A sale price entered while the cost rate is 0 or null also becomes the cost
                ' rate. Example: PrecioVentaA 40 with rate 0 sets the rate to 40, so both amounts
                ' come out equal.
                If data.ColumnName = "PrecioVentaA" AndAlso Nz(data.Current("TasaPresupCentroA"), 0) = 0 Then
                    data.Current("TasaPresupCentroA") = data.Current("PrecioVentaA")
                End If
                data.Current("ImpPresupCentroA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("TasaPresupCentroA"), 0)
                data.Current("ImpPresupCentroVentaA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("PrecioVentaA"), 0)
                Dim DType As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPresupCentroVentaA"), 0), Nz(data.Current("ImpPresupCentroA"), 0))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, DType, services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If


    End Sub

    <Task()> Public Shared Sub CambioManual(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' A true value multiplies by 1; otherwise QPresupTrabajo from the rule context is used.
        ' Example: HorasUnidad 3, QPresupTrabajo 5, not Manual gives 15 hours.
        data.Current("HorasPresupCentro") = Nz(data.Current("HorasUnidad"), 0) * IIf(data.Value, 1, data.Context("QPresupTrabajo"))
    End Sub

    <Task()> Public Shared Sub CambioHoras(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                ' Only a HorasUnidad edit recomputes HorasPresupCentro; a typed HorasPresupCentro
                ' is kept as entered, while the amounts still follow HorasUnidad.
                If data.ColumnName = "HorasUnidad" Then
                    ' HorasUnidad was just stored from a numeric value, so no Nz is needed here; a
                    ' null Manual counts as not manual.
                    data.Current("HorasPresupCentro") = data.Current("HorasUnidad") * IIf(Nz(data.Current("Manual"), False), 1, data.Context("QPresupTrabajo"))
                End If
                data.Current("ImpPresupCentroA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("TasaPresupCentroA"), 0)
                data.Current("ImpPresupCentroVentaA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("PrecioVentaA"), 0)
                Dim DType As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPresupCentroVentaA"), 0), Nz(data.Current("ImpPresupCentroA"), 0))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, DType, services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    <Task()> Public Shared Sub CambioCodTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' Needs both a value and an IDTrabajoPresup on the row; otherwise nothing changes.
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDTrabajoPresup")) > 0 Then
            Dim oTrab As New ObraTrabajoPresup
            Dim dtTrab As DataTable = oTrab.SelOnPrimaryKey(data.Current("IDTrabajoPresup"))
            If Not IsNothing(dtTrab) AndAlso dtTrab.Rows.Count > 0 Then
                ' Uses QPresup read from the stored ObraTrabajoPresup row rather than the context
                ' value used by CambioManual and CambioHoras.
                data.Current("HorasPresupCentro") = Nz(data.Current("HorasUnidad"), 0) * IIf(Nz(data.Current("Manual"), False), 1, dtTrab.Rows(0)("QPresup"))
            End If
        End If

    End Sub

#End Region

#Region " Tareas de Validate "

    ''' <summary>
    ''' Base validation runs first, then the IDPresup check and then the IDTrabajoPresup check.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        ' Cuidado: Las columnas modificadas no estarán accesibles con el acceso a la propiedad Current

        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDPresup)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajoPresup)

    End Sub

    ''' <summary>
    ''' Scans added and modified work rows in doc.dtTrabajos. Only modified rows whose QPresup
    ''' differs from the original version trigger work, so added rows are skipped. Each non-Manual
    ''' center row of that work gets HorasUnidad times the new QPresup. Example: HorasUnidad 2 and
    ''' QPresup going from 4 to 6 change the hours from 8 to 12.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularHorasCentros(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)

        Dim dr As DataRow
        For Each dr In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)

            ' Se recalculan las horas de los centros cuando se modifica QPresup
            If dr.RowState = DataRowState.Modified AndAlso dr("QPresup") <> dr("QPresup", DataRowVersion.Original) Then
                ' Builds an ADO-style filter string on IDTrabajoPresup for DataTable.Select over
                ' the document's center rows.
                Dim strFiltro As String = New Cyrinex.Expertis.Engine.NumberFilterItem("IDTrabajoPresup", dr("IDTrabajoPresup")).Compose(New AdoFilterComposer)
                Dim rw() As DataRow = doc.dtCentros.Select(strFiltro)

                Dim oDR As DataRow
                For Each oDR In rw
                    ' Si no está el check de 'Manual' activado
                    If Not oDR("Manual") Then
                        ' Se calculan sobre las horas unitarias
                        oDR("HorasPresupCentro") = oDR("HorasUnidad") * dr("QPresup")
                        ' Se recalculan los Totales del Documento Previsto
                        Dim DRecalcImportes As New GeneralObras.DatosRecalcularImportes(doc, doc.dtCentros.TableName, dr("IDTrabajoPresup"))
                        ' The document totals recalculation is configured once for each non-Manual
                        ' center row, keyed by the work's IDTrabajoPresup.
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, DRecalcImportes, services)
                    End If
                Next

            End If

        Next

    End Sub

#End Region

End Class
