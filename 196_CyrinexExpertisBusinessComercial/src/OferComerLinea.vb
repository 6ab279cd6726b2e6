' Business entities for commercial offer lines and for the catalogue of offer concepts, both built
' on BusinessHelper and driven by the tasks each class registers for add, validate and delete. A
' line gets its ID when it is added. Saving a line checks the required fields, the offer's state,
' concept changes against existing details and duplicate offer/concept pairs, while deleting it
' checks the offer state and the detail statuses. The column business rules keep cost, sale amount
' and margin consistent, or take them as sums of the line's details when Acumular is set. The
' concept entity only checks its required fields and key uniqueness. Option Compare Text makes the
' late-bound string comparisons here case-insensitive, so changing only the case of a concept code
' does not count as a change.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.Comercial.OfertaComercialCabecera



''' <summary>
''' A line of a commercial offer, keyed by IDLineaOfertaComercial and tied to an offer
''' (IDOfertaComercial) and a concept (IDConcepto).
''' </summary>
Public Class OfertaComercialLinea
    Inherits BusinessHelper

''' <summary>
''' Entity name handed to the BusinessHelper base constructor.
''' </summary>
Private Const cnEntidad As String = "tbOfertaComercialLinea"

Public Sub New()
MyBase.New(cnEntidad)
End Sub

Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
MyBase.RegisterAddnewTasks(addnewProcess)
' The default-value task is added after the base class's addnew tasks.
addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
End Sub
<Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
' The line ID comes from AdminData.GetAutoNumeric when the row is created, not when it is saved,
' so new rows already carry their key.
data("IDLineaOfertaComercial") = AdminData.GetAutoNumeric
End Sub

Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
MyBase.RegisterValidateTasks(validateProcess)
' These four checks are registered in this order after the base validation tasks; each reports
' failure through ApplicationService.GenerateError.
validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEstadoOferta)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarConceptosAsociados)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
    End Sub
<Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
If Length(data("IDConcepto")) = 0 Then ApplicationService.GenerateError("El Concepto es obligatorio")
        If Length(data("DescConcepto")) = 0 Then ApplicationService.GenerateError("La descripción es un dato obligatorio.")
    End Sub
<Task()> Public Shared Sub ValidarEstadoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only lines already stored are checked here; new lines skip the offer-state, in-progress
        ' and concept-change checks.
        If data.RowState <> DataRowState.Added Then
            ' fEstadoOferta maps the offer ID to the properties of its state, and the
            ' ModificarOferta flag decides whether the offer's lines may be edited.
            Dim eo As PropiedadesEstadoOferta = ProcessServer.ExecuteTask(Of Integer, PropiedadesEstadoOferta)(AddressOf Datos.fEstadoOferta, data("IDOfertaComercial"), services)

            If Not eo.ModificarOferta Then
                ApplicationService.GenerateError("El estado de la oferta no permite realizar modificaciones.")
            End If

            ' OfertaEnCurso receives the offer ID together with the line's current concept.
            Dim rdatos As New DataComercial(data("IDOfertaComercial"))
            rdatos.concepto = data("IDConcepto")
            If ProcessServer.ExecuteTask(Of DataComercial, Boolean)(AddressOf OfertaEnCurso, rdatos, services) Then
                ApplicationService.GenerateError("La oferta está en curso y ya se han ejecutado acciones sobre la misma.")
            End If

            ' Details are linked to the old concept value, so they are searched by the original
            ' IDConcepto plus the offer and any match forbids the change.
            If data.RowState = DataRowState.Modified AndAlso data("IDConcepto") <> data("IDConcepto", DataRowVersion.Original) Then
                Dim fConcepto As New Filter
                fConcepto.Add(New StringFilterItem("IDConcepto", data("IDConcepto", DataRowVersion.Original)))
                fConcepto.Add(New NumberFilterItem("IDOfertaComercial", data("IDOfertaComercial")))
                Dim dt As DataTable = New OfertaComercialDetalle().Filter(fConcepto)
                If dt.Rows.Count > 0 Then ApplicationService.GenerateError("El concepto ya tiene detalles asociados. No se permite modificar el concepto de la oferta.")
            End If

        End If
    End Sub
<Task()> Public Shared Sub ValidarConceptosAsociados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Added rows have no original version, so only Modified rows compare the current concept
        ' with the original one.
        If data.RowState = DataRowState.Modified Then
            If data("IDConcepto") <> data("IDConcepto", DataRowVersion.Original) Then
                Dim dt As DataTable

                Dim f As New Filter
                f.Add("IDConcepto", data("IDConcepto", DataRowVersion.Original))
                f.Add("IDOfertaComercial", data("IDOfertaComercial"))

                dt = New OfertaComercialDetalle().Filter(f)
                If dt.Rows.Count > 0 Then ApplicationService.GenerateError("El concepto ya tiene detalles asociados. No se permite modificar el concepto de la oferta.")
            End If
        End If

    End Sub
<Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The duplicate key is checked on insert and when the concept of a stored line changes.
        ' The pair checked is offer plus concept.
        If data.RowState = DataRowState.Added _
        OrElse (data.RowState = DataRowState.Modified AndAlso data("IDConcepto") <> data("IDConcepto", DataRowVersion.Original)) Then
            Dim dt As DataTable
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDOfertaComercial", data("IDOfertaComercial")))
            f.Add(New StringFilterItem("IDConcepto", data("IDConcepto")))
            dt = New OfertaComercialLinea().Filter(f)
            ' On an insert the new row is not stored yet, so any match is another line. On a
            ' concept change the stored row still holds the old concept and cannot match itself.
            ' The "|" in the message is filled with the concept code.
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("El | ya existe.", data("IDConcepto"))
        End If
    End Sub

Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
MyBase.RegisterDeleteTasks(deleteProcess)
deleteProcess.AddTask(Of DataRow)(AddressOf ValidarBorradoEstadoOferta)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarLineasGeneradas)
    End Sub
''' <summary>
''' The offer ID is read from the stored line, fetched again by line ID. If that line is not found,
''' no state check is made.
''' </summary>
<Task()> Public Shared Sub ValidarBorradoEstadoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oLinea As New OfertaComercialLinea
        Dim rTemp As DataRow = oLinea.GetItemRow(data("IDLineaOfertaComercial"))
        If rTemp IsNot Nothing Then
            Dim eo As PropiedadesEstadoOferta = ProcessServer.ExecuteTask(Of Integer, PropiedadesEstadoOferta)(AddressOf Datos.fEstadoOferta, rTemp("IDOfertaComercial"), services)

            If Not eo.ModificarOferta Then
                ApplicationService.GenerateError("El estado de la oferta no permite eliminar registros.")
            End If

        End If
    End Sub
<Task()> Public Shared Sub ValidarLineasGeneradas(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dt As DataTable
        ' The three status tests are joined with OR and then ANDed with the line ID. For example,
        ' one detail of this line with EstadoCompra = 1 is enough to block the deletion.
        Dim fLinea As New Filter(FilterUnionOperator.Or)
        fLinea.Add(New NumberFilterItem("EstadoCliente", 1))
        fLinea.Add(New NumberFilterItem("EstadoCompra", 1))
        fLinea.Add(New NumberFilterItem("EstadoVenta", 1))

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDLineaOfertaComercial", data("IDLineaOfertaComercial")))
        f.Add(fLinea)

        dt = New OfertaComercialDetalle().Filter(f)
        If dt.Rows.Count > 0 Then ApplicationService.GenerateError("El concepto | tiene líneas de detalle actualizadas y/o que han generado pedidos.", data("IDConcepto"))
    End Sub

Public Overrides Function GetBusinessRules() As BusinessRules
Dim oBrl As New BusinessRules
' Each entry maps a column to the rule run when that column's value changes.
oBrl.Add("Orden", AddressOf ValidarNumerico)
        oBrl.Add("ImpCosteOferta", AddressOf CambioImporte)
        oBrl.Add("MargenOfertaTrabajo", AddressOf CambioMargen)
        oBrl.Add("ImpOfertaVenta", AddressOf CambioImporte)
        oBrl.Add("Acumular", AddressOf CalcularAcumuladoCoste)
        Return oBrl
End Function

<Task()> Public Shared Sub ValidarNumerico(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty value passes; only a non-empty value that is not numeric is rejected.
        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then ApplicationService.GenerateError("Campo no numérico.", data.ColumnName)
        End If
    End Sub
<Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' The new value is written before recalculating, so the margin below uses it.
                data.Current(data.ColumnName) = data.Value
                ' When Acumular is set, the amounts come from the details and editing them
                ' triggers no recalculation.
                If Not data.Current("Acumular") Then
                    ' Example: entering cost 100 while the sale amount is empty or 0 also sets the
                    ' sale to 100, and the margin is then computed from 100 and 100.
                    If data.ColumnName = "ImpCosteOferta" AndAlso Nz(data.Current("ImpOfertaVenta"), 0) = 0 Then
                        data.Current("ImpOfertaVenta") = data.Current("ImpCosteOferta")
                    End If
                    Dim dat As New Business.General.Comunes.DatosCalculoMargen(CType(Nz(data.Current("ImpOfertaVenta"), 0), Double), CType(Nz(data.Current("ImpCosteOferta"), 0), Double))
                    data.Current("MargenOfertaTrabajo") = ProcessServer.ExecuteTask(Of DatosCalculoMargen, Double)(AddressOf Business.General.Comunes.CalcularMargen, dat, services)
                    ' CalcularImportesAyB runs last, after the sale amount and margin are final.
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Datos.CalcularImportesAyB, data, services)
                End If
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub
<Task()> Public Shared Sub CambioMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' The margin is stored first because ValidarMargen and AplicarMargen both read it
                ' from the row.
                data.Current(data.ColumnName) = data.Value

                If Not data.Current("Acumular") Then
                    Dim dv As New Business.General.Comunes.DatosValidarMargen(CType(data.Current("MargenOfertaTrabajo"), Double), CType(data.Current("ImpCosteOferta"), Double))
                    ' The margin is validated against the current cost before it is used to derive
                    ' the sale amount.
                    ProcessServer.ExecuteTask(Of DatosValidarMargen)(AddressOf Business.General.Comunes.ValidarMargen, dv, services)
                    Dim dat As New Business.General.Comunes.datosAplicarMargen(CType(data.Current("ImpCosteOferta"), Double), CType(data.Current("MargenOfertaTrabajo"), Double))
                    ProcessServer.ExecuteTask(Of datosAplicarMargen)(AddressOf Business.General.Comunes.AplicarMargen, dat, services)
                    ' If AplicarMargen sets Cancel, the sale amount stays as it was and
                    ' CalcularImportesAyB is not run, although the new margin stays stored.
                    If Not dat.Cancel Then
                        data.Current("ImpOfertaVenta") = dat.Venta
                        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Datos.CalcularImportesAyB, data, services)
                    End If

                End If

            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub
<Task()> Public Shared Sub CalcularAcumuladoCoste(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Only switching Acumular on triggers the recalculation; switching it off leaves the
        ' current amounts in place.
        If CBool(Nz(data.Value, False)) Then
            ' The accessor returned by AcumularCostes replaces data.Current.
            data.Current = ProcessServer.ExecuteTask(Of IPropertyAccessor, IPropertyAccessor)(AddressOf AcumularCostes, data.Current, services)
        End If
    End Sub
<Task()> Public Shared Function AcumularCostes(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider) As IPropertyAccessor
        Dim ImpCosteOferta As Double
        Dim ImpOfertaVenta As Double
        Dim dt As DataTable

        ' A line with no ID is returned unchanged.
        If Length(data("IDLineaOfertaComercial")) > 0 Then
            dt = New OfertaComercialDetalle().Filter(New NumberFilterItem("IDLineaOfertaComercial", data("IDLineaOfertaComercial")))
            ' If the line has no details, both sums stay 0 and 0 is written, so the line's amounts
            ' are reset.
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ' Compute sums the column across every detail of the line. For example, details
                ' with sale amounts 40 and 60 give 100.
                ImpOfertaVenta = CType(dt.Compute("SUM(ImpOfertaVenta)", ""), Double)
                ImpCosteOferta = CType(dt.Compute("SUM(ImpCosteOferta)", ""), Double)
            End If

            data("ImpOfertaVenta") = ImpOfertaVenta
            data("ImpCosteOferta") = ImpCosteOferta

            Dim dm As New Business.General.Comunes.DatosCalculoMargen(ImpOfertaVenta, ImpCosteOferta)
            ' The margin is recalculated from the summed sale and cost amounts, in the same way
            ' CambioImporte does.
            data("MargenOfertatrabajo") = ProcessServer.ExecuteTask(Of DatosCalculoMargen, Double)(AddressOf Business.General.Comunes.CalcularMargen, dm, services)

        End If
        Return data
    End Function
End Class

''' <summary>
''' A catalogue concept identified by IDConceptoOferta, with only required-field and duplicate-key
''' validation.
''' </summary>
Public Class OfertaComercialConcepto
Inherits BusinessHelper

Private Const cnEntidad As String = "tbOfertaComercialConcepto"

Public Sub New()
MyBase.New(cnEntidad)
End Sub

Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
MyBase.RegisterValidateTasks(validateProcess)
validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
End Sub
<Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
If Length(data("IDConceptoOferta")) = 0 Then ApplicationService.GenerateError("El código del concepto es obligatorio.")
If Length(data("DescConceptoOferta")) = 0 Then ApplicationService.GenerateError("La descripción es obligatoria.")
End Sub
<Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
' The key is checked on insert and when a stored row's code changes, so saving an unchanged row
' does not find itself.
If data.RowState = DataRowState.Added _
OrElse (data.RowState = DataRowState.Modified AndAlso data("IDConceptoOferta") <> data("IDConceptoOferta", DataRowVersion.Original)) Then
            ' SelOnPrimaryKey looks up the new code, and any row found means the key is already in
            ' use.
            Dim dt As DataTable = New OfertaComercialConcepto().SelOnPrimaryKey(data("IDConceptoOferta"))
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("Ya existe un registro con esa clave.")
        End If

    End Sub

End Class
