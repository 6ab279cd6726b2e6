' Holds the field-change rules, validation and save wiring for a project header, with text
' comparisons made case-insensitive by Option Compare Text. Closing the project stamps an end date
' and deactivates its warehouse, but only when the stock view reports no stock; reopening clears
' the date and reactivates it. Changes to conditions write the new value and then recompute VAT
' and the total. On save, three validation tasks check the row, and update tasks build documents
' and send them to a process chosen by the first document's type. Generating a project from a
' budget creates the header first, because its new ID is needed by the steps that follow.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.BusinessEnum


Partial Public Class ObraCabecera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Tareas CambioEstado"

    ''' <summary>
    ''' Any non-empty Value other than enumClosed is treated as reopening. That path clears FechaFin
    ''' and reactivates the project's warehouse if it has one.
    ''' </summary>
    <Task()> Public Shared Sub CambioEstado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim objAlmacen As New Negocio.Almacen
            If data.Value = enumOcEstado.enumClosed Then
                data.Current("FechaFin") = Date.Today
                If Length(data.Current("IDAlmacen")) > 0 Then
                    Dim objAlmacenLINE As Negocio.ArticuloAlmacen = New Negocio.ArticuloAlmacen
                    ' Creamos el Filter con el Almacen del proyecto
                    Dim F As New Filter
                    F.Add(New StringFilterItem("IDAlmacen", data.Current("IDAlmacen")))
                    ' Buscamos en la vista que nos calcula el stock total resumido
                    Dim Stock As DataTable = New BE.DataEngine().Filter("vAlquilerStockTotalArticuloAlmacen", F)
                    If Not IsNothing(Stock) AndAlso Stock.Rows.Count > 0 Then
                        ' Only the first row is read, and a null StockTotal counts as zero stock.
                        If IsDBNull(Stock.Rows(0).Item("StockTotal")) OrElse Stock.Rows(0).Item("StockTotal") = 0 Then
                            Dim dtblAlmacen As DataTable = objAlmacen.SelOnPrimaryKey(data.Current("IDAlmacen"))
                            If Not IsNothing(dtblAlmacen) AndAlso dtblAlmacen.Rows.Count > 0 Then
                                If dtblAlmacen.Rows(0).Item("Activo") Then dtblAlmacen.Rows(0).Item("Activo") = False
                            End If
                            objAlmacen.Update(dtblAlmacen)
                        Else
                            ' A non-zero stock total reports this error instead of deactivating
                            ' the warehouse.
                            ApplicationService.GenerateError("El Almacén del Proyecto no se puede desactivar debido a que todavía tiene Stock Físico.")
                        End If
                    End If
                End If
            Else : data.Current("FechaFin") = DBNull.Value
                If Length(data.Current("IDAlmacen")) > 0 Then
                    Dim dtblAlmacen As DataTable = objAlmacen.SelOnPrimaryKey(data.Current("IDAlmacen"))
                    If Not IsNothing(dtblAlmacen) AndAlso dtblAlmacen.Rows.Count > 0 Then
                        If Not dtblAlmacen.Rows(0).Item("Activo") Then dtblAlmacen.Rows(0).Item("Activo") = True
                    End If
                    objAlmacen.Update(dtblAlmacen)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepted days are 1 to 27. For example, 15 passes, 28 to 31 are rejected as end-of-month
    ''' days, and 0 or 32 are rejected as out of range. An empty value skips every check.
    ''' </summary>
    <Task()> Public Shared Sub CambioDiaFacturacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                If data.Value > 31 Or data.Value <= 0 Then
                    ApplicationService.GenerateError("El valor debe estar comprendido entre los días del mes.")
                ElseIf data.Value > 27 Then
                    ApplicationService.GenerateError("El día de facturación que ha introducido es considerado como un día de final de més y para este tipo de facturación no hay que rellenar este campo.")
                End If
            Else : ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The new value is written to the current row before the check runs, so ComprobarCContable
    ''' sees the edited account.
    ''' </summary>
    <Task()> Public Shared Sub CambioCuentas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ComprobarCContable, data, services)
        End If
    End Sub

    <Task()> Public Shared Sub ComprobarCContable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim objParamCont As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        ' When accounting is switched off in the parameters, no account check is made at all.
        If Not objParamCont.Contabilidad Then Exit Sub
        Dim objFinanciero As IFinanciero = ProcessServer.ExecuteTask(Of Object, IFinanciero)(AddressOf Comunes.CreateFinancieroGeneral, Nothing, services)
        objFinanciero.ComprobarCContable(data, services)
    End Sub

#End Region

    ''' <summary>
    ''' The value is stored first so that AplicarIva computes from the edited condition and not from
    ''' the old one.
    ''' </summary>
    <Task()> Public Shared Sub CambioCondiciones(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarIva, data, services)
        End If
    End Sub

    <Task()> Public Shared Sub AplicarIva(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Without a VAT type, Iva and Total keep their previous values.
        If Length(data.Current("IDTipoIva")) > 0 Then
            Dim Factor As Double = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, data.Current("IDTipoIva"), services)
            ' ImporteBase and ImporteCoef add the same two percentages in a different order, so
            ' both equal ImpPrevVentaA*(1+GastosGenerales/100+BeneficioIndustrial/100). For
            ' example, 1000, 13 and 6 give 1000+130+60 = 1190.
            Dim ImporteBase As Object = Nz(data.Current("ImpPrevVentaA"), 0) + Nz(data.Current("ImpPrevVentaA"), 0) * Nz(data.Current("GastosGenerales"), 0) / 100 + Nz(data.Current("ImpPrevVentaA"), 0) * Nz(data.Current("BeneficioIndustrial"), 0) / 100
            Dim ImporteCoef As Object = Nz(data.Current("ImpPrevVentaA"), 0) + Nz(data.Current("ImpPrevVentaA"), 0) * Nz(data.Current("BeneficioIndustrial"), 0) / 100 + Nz(data.Current("ImpPrevVentaA"), 0) * Nz(data.Current("GastosGenerales"), 0) / 100
            ' The absolute value of CoefBaja is used, so -10 and 10 both apply a 10% reduction:
            ' 1190 - 119 = 1071.
            Dim ImporteA As Double = ImporteBase - ImporteCoef * Math.Abs(Nz(data.Current("CoefBaja"), 0)) / 100
            ' With a factor of 0.21, the example gives Iva 224.91 and Total 1295.91. Rounding is
            ' applied only after both are stored.
            data.Current("Iva") = ImporteA * Factor
            data.Current("Total") = ImporteA + data.Current("Iva")
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
        End If
    End Sub

#Region "Tareas Validación"

    ''' <summary>
    ''' The base class tasks run first, then the required-field, rental and retention checks, in
    ''' that order.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposObligatoriosAlquiler)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposRetencion)
    End Sub


    <Task()> Public Shared Sub ValidarCamposObligatorios(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Length(dr("FechaInicio")) = 0 Then ApplicationService.GenerateError("La Fecha Inicio es un dato obligatorio.")
        If Length(dr("IDTipoObra")) = 0 Then ApplicationService.GenerateError("El Tipo es un dato obligatorio.")
        If Length(dr("IDTipoIva")) = 0 Then ApplicationService.GenerateError("El Tipo Iva es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarCamposObligatoriosAlquiler(ByVal dr As DataRow, ByVal services As ServiceProvider)
        ' A null TipoMnto defaults to the works type, so the rental-only checks are skipped.
        If Nz(dr("TipoMnto"), enumTipoObra.enumTipoObraObra) = enumTipoObra.enumTipoObraAlq Then
            If Length(dr("IDCliente")) = 0 Then ApplicationService.GenerateError("El Cliente es un dato obligatorio.")
            If Length(dr("IDClasificacionObra")) = 0 Then ApplicationService.GenerateError("Clasificación Obra es un dato obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarCamposRetencion(ByVal dr As DataRow, ByVal services As ServiceProvider)
        ' The error fires only when Retencion is non-zero and there is neither a FechaRetencion
        ' nor both Periodo and TipoPeriodo. For example, Retencion 5 with Periodo but no
        ' TipoPeriodo fails.
        If (Nz(dr("Retencion"), 0) = 0 OrElse Length(dr("FechaRetencion")) <> 0 OrElse (Length(dr("Periodo")) <> 0 AndAlso Length(dr("TipoPeriodo")) <> 0)) = False Then ApplicationService.GenerateError("Debe indicar la Fecha de Retención, o bien, el Período.")
    End Sub
#End Region

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of UpdatePackage, DocumentoCabeceraObra())(AddressOf ProcesoObra.CrearDocumento)
        ' DefinirDocumento runs only when ExistenDocumentos finds at least one document from
        ' CrearDocumento, so data(0) exists inside it.
        updateProcess.AddIfThenTask(Of DocumentoCabeceraObra())(AddressOf ExistenDocumentos, AddressOf DefinirDocumento)
    End Sub

    <Task()> Public Shared Function ExistenDocumentos(ByVal data As DocumentoCabeceraObra(), ByVal services As ServiceProvider) As Boolean
        Return (Not data Is Nothing AndAlso data.Length > 0)
    End Function

    <Task()> Public Shared Sub DefinirDocumento(ByVal data As DocumentoCabeceraObra(), ByVal services As ServiceProvider)

        ' Only the first element's type picks the process. The works process receives the whole
        ' array, while the rental and promotion processes receive only the first document. Any
        ' other type runs nothing.
        If TypeOf data(0) Is DocumentoObra Then
            ProcessServer.RunProcess(GetType(PrcActualizarObras), data, services)
        ElseIf TypeOf data(0) Is DocumentoAlquiler Then
            ProcessServer.RunProcess(GetType(PrcActualizarAlquiler), data(0), services)
        ElseIf TypeOf data(0) Is DocumentoObraPromo Then
            ProcessServer.RunProcess(GetType(PrcActualizarObraPromo), data(0), services)
        End If

    End Sub
    ''' <summary>
    ''' A transaction is begun first, then the header is generated. Its IDObra is copied into data
    ''' because the works and characteristics steps read it from there. Increments are then updated
    ''' for the source budget by IDPresup.
    ''' </summary>
    <Task()> Public Shared Function GenerarObraDesdePresupuesto(ByVal data As DatosGenerarObraDesdePresupuesto, ByVal services As ServiceProvider) As ResultObraCabecera
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
        Dim result As ResultObraCabecera = ProcessServer.ExecuteTask(Of DatosGenerarObraDesdePresupuesto, ResultObraCabecera)(AddressOf GenerarObraCabecera, data, services)
        data.IDObra = result.IDObra
        ProcessServer.ExecuteTask(Of DatosGenerarObraDesdePresupuesto)(AddressOf GenerarObraTrabajo, data, services)
        ProcessServer.ExecuteTask(Of DatosGenerarObraDesdePresupuesto)(AddressOf GenerarObraCaracteristica, data, services)
        ProcessServer.ExecuteTask(Of Integer)(AddressOf ActualizarIncrementos, data.IDPresup, services)
        Return result
    End Function

End Class
