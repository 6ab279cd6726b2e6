' Business object for budget material lines (entity tbObraPresupMaterial), driven by the Expertis
' engine's processes. A new row gets an autonumeric line ID. Field-change rules react to edits of
' material, supplier, discounts, prices, margin, quantities and the manual flag, writing into the
' same row (data.Current) and usually ending in CalcularImporte with enumPresupuesto. Several
' rules read the work's quantity from data.Context("QPresupTrabajo").
' RecalcularCantidadesMateriales carries a change in a work's QPresup into its non-manual
' materials. Option Compare Text makes string comparisons such as ColumnName = "IDMaterial"
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.Obra.GeneralObras

Public Class ObraPresupMaterial
    Inherits BE.BusinessHelper
    ''' <summary>
    ''' Entity name passed to BusinessHelper in the constructor; it ties this class to its table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraPresupMaterial"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " AddNew "

    ''' <summary>
    ''' The base tasks are registered first, so the default values are filled after whatever the
    ''' base AddNew does.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        'Añadir valores por defecto
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)

    End Sub

    ''' <summary>
    ''' Only forwards to AsignarValoresPredeterminados through ProcessServer, so that task can also
    ''' be run on its own.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Each new line gets its IDLineaMaterial from AdminData.GetAutoNumeric before it is saved.
        data("IDLineaMaterial") = AdminData.GetAutoNumeric()
    End Sub

#End Region

#Region " Business Rules "

    ''' <summary>
    ''' Maps each column to its handler. Some handlers are shared and branch on data.ColumnName:
    ''' IDMaterial and IDProveedor both go to CambioMaterial, and QPresup and QUnidad both go to
    ''' CambioCantidades.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim rules As New BusinessRules
        rules.Add("IDMaterial", AddressOf CambioMaterial)
        rules.Add("IDProveedor", AddressOf CambioMaterial)
        rules.Add("TipoFacturacion", AddressOf CambioTipoFacturacion)
        rules.Add("UDValoracion", AddressOf CambioDescuentos)
        rules.Add("Dto1", AddressOf CambioDescuentos)
        rules.Add("Dto2", AddressOf CambioDescuentos)
        rules.Add("Dto3", AddressOf CambioDescuentos)
        rules.Add("PrecioPresupMatA", AddressOf CambioPrecios)
        rules.Add("PrecioVentaA", AddressOf CambioPrecios)
        rules.Add("DtoVenta1", AddressOf CambioDtosVenta)
        rules.Add("DtoVenta2", AddressOf CambioDtosVenta)
        rules.Add("DtoVenta3", AddressOf CambioDtosVenta)
        rules.Add("MargenPresup", AddressOf CambioMargen)
        rules.Add("Manual", AddressOf CambioManual)
        rules.Add("QPresup", AddressOf CambioCantidades)
        rules.Add("QUnidad", AddressOf CambioCantidades)
        rules.Add("CodTrabajo", AddressOf CambioCodTrabajo)

        Return rules
    End Function

    ''' <summary>
    ''' A non-empty value is written to the row first. For IDMaterial the article is looked up in
    ''' vNegCaractArticulo: an inactive one raises an error, and an unknown one is replaced by the
    ''' BC3 default material. Its article data is then loaded and the client tariff applied. For
    ''' IDProveedor the supplier is validated. Both paths then read the purchase tariff and
    ''' recalculate the amount. An empty supplier changes nothing.
    ''' </summary>
    <Task()> Public Shared Sub CambioMaterial(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            If data.ColumnName = "IDMaterial" Then
                Dim Ef As New Engine.BE.DataEngine
                Dim dt As DataTable = Ef.Filter("vNegCaractArticulo", New StringFilterItem("IDArticulo", data.Value), Nothing, "Activo", False, False)
                If dt.Rows.Count > 0 Then
                    If Not dt.Rows(0)("Activo") Then
                        ApplicationService.GenerateError("El Material | no está activo.", Quoted(CStr(data.Value)))
                    End If
                Else
                    'Mirar material predeterminado
                    Dim oParameter As ParametroObra
                    oParameter = services.GetService(Of ParametroObra)
                    ' The default material is set only so that ObtenerDatosArticulo has an
                    ' existing article to load its data from.
                    data.Current("IDMaterial") = oParameter.BC3MaterialPredeterminado
                End If
                'cargamos también el resto del registro
                data.Current = ProcessServer.ExecuteTask(Of IPropertyAccessor, IPropertyAccessor)(AddressOf Business.Negocio.Articulo.ObtenerDatosArticulo, data.Current, services)
                ' ObtenerDatosArticulo returned a new accessor, possibly filled from the default
                ' material, so the typed code is written back. The row keeps the user's IDMaterial
                ' even when it is not in the catalog.
                data.Current("IDMaterial") = data.Value
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaCliente, data, services)
            Else
                ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Business.Negocio.Proveedor.ValidaProveedor, CStr(data.Value), services)
            End If


            ' Runs for both columns. For a material it comes after the client tariff, so the
            ' amount below uses both prices.
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaCompra, data, services)

            ''' Mirar descuentos pero eso es un resultado de esta accion como calcular importe 

            Dim oDatos As New DatosCalcularImporte(data.Current, enumTipoImporte.enumPresupuesto)
            ProcessServer.ExecuteTask(Of DatosCalcularImporte)(AddressOf CalcularImporte, oDatos, services)
        Else
            ' An empty material only clears its description. Empty IDMaterial is never written
            ' here.
            If data.ColumnName = "IDMaterial" Then data.Current("DescMaterial") = DBNull.Value
        End If
    End Sub

    <Task()> Public Shared Sub CambioTipoFacturacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Only the Consignacion_Trabajo_Aceptado type changes the row, setting Expedible to True.
        ' Other types leave Expedible as it is.
        If data.Value = BusinessEnum.enumomTipoFacturacion.Consignacion_Trabajo_Aceptado Then
            data.Current("Expedible") = True
        End If
    End Sub

    <Task()> Public Shared Sub CambioDescuentos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                ' A valuation unit of 0 is replaced by 1 before the amount is calculated.
                If data.Current("UDValoracion") = 0 Then data.Current("UDValoracion") = 1
                Dim dato As New DatosCalcularImporte(data.Current, enumTipoImporte.enumPresupuesto)
                ProcessServer.ExecuteTask(Of DatosCalcularImporte)(AddressOf CalcularImporte, dato, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        Else
            ' An empty input resets the field instead of raising an error: UDValoracion to 1,
            ' discounts to 0. This branch does no recalculation.
            If data.ColumnName = "UDValoracion" Then
                data.Current(data.ColumnName) = 1
            Else
                data.Current(data.ColumnName) = 0
            End If
        End If

    End Sub


    <Task()> Public Shared Sub CambioPrecios(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value

                ' Editing the sale price fills a missing or zero cost with the same value. Editing
                ' the cost derives a new sale price from it. In both cases the amount is
                ' recalculated afterwards. An empty price changes nothing.
                If data.ColumnName = "PrecioVentaA" Then
                    ' Si no hay coste se pone el coste igual al precio de venta
                    If Nz(data.Current("PrecioPresupMatA"), 0) = 0 Then data.Current("PrecioPresupMatA") = data.Current("PrecioVentaA")
                Else
                    'Calculamos el precio de venta 
                    Dim datos As New datosCalculoPrecioVentaMateriales(data.Current, enumTipoImporte.enumPresupuesto)
                    ProcessServer.ExecuteTask(Of datosCalculoPrecioVentaMateriales)(AddressOf GeneralObras.CalcularPrecioVentaMateriales, datos, services)
                    data.Current("PrecioVentaA") = datos.PrecioVentaA
                End If
                Dim dato As New datosCalcularImporte(data.Current, enumTipoImporte.enumPresupuesto)
                ProcessServer.ExecuteTask(Of DatosCalcularImporte)(AddressOf CalcularImporte, dato, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub


    <Task()> Public Shared Sub CambioDtosVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                ' Same guard as in CambioDescuentos: a zero UDValoracion becomes 1 before the
                ' amount is calculated.
                If data.Current("UDValoracion") = 0 Then data.Current("UDValoracion") = 1
                Dim dato As New DatosCalcularImporte(data.Current, enumTipoImporte.enumPresupuesto)

                ProcessServer.ExecuteTask(Of DatosCalcularImporte)(AddressOf CalcularImporte, dato, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        Else
            If data.ColumnName = "UDValoracion" Then
                data.Current(data.ColumnName) = 1
            Else
                ' An empty sales discount is stored as 0, with no recalculation.
                data.Current(data.ColumnName) = 0
            End If
        End If
    End Sub


    <Task()> Public Shared Sub CambioMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' The margin is checked against the current cost by ValidarMargen before anything
                ' is written. A rejected margin leaves the row unchanged.
                Dim datosVM As New Business.General.Comunes.DatosValidarMargen(data.Value, Nz(data.Current("PrecioPresupMatA"), 0))

                ProcessServer.ExecuteTask(Of Business.General.Comunes.DatosValidarMargen)(AddressOf Business.General.Comunes.ValidarMargen, datosVM, services)

                data.Current(data.ColumnName) = data.Value
                'cargar precio venta correspondiente
                data.Current("PrecioVentaA") = 0
                Dim datos As New datosCalculoPrecioVentaMateriales(data.Current, enumTipoImporte.enumPresupuesto)
                ProcessServer.ExecuteTask(Of datosCalculoPrecioVentaMateriales)(AddressOf GeneralObras.CalcularPrecioVentaMateriales, datos, services)
                data.Current("PrecioVentaA") = datos.PrecioVentaA

                'cargar importe venta correspondiente
                Dim dtosAplicarDtos As New datosAplicarDtos(CDbl(Nz(data.Current("PrecioPresupMatA"), 0)), CDbl(Nz(data.Current("QUnidad"), 0)), CInt(Nz(data.Current("UdValoracion"), 1)), CDbl(Nz(data.Current("Dto1"), 0)), CDbl(Nz(data.Current("Dto2"), 0)), CDbl(Nz(data.Current("Dto3"), 0)))
                Dim Coste As Double = ProcessServer.ExecuteTask(Of datosAplicarDtos, Double)(AddressOf AplicarDtos, dtosAplicarDtos, services)
                Dim dtosAplicarMargen As New Business.General.Comunes.datosAplicarMargen(Nz(Coste, 0), Nz(data.Current("MargenPresup"), 0))
                ProcessServer.ExecuteTask(Of Business.General.Comunes.datosAplicarMargen)(AddressOf Business.General.Comunes.AplicarMargen, dtosAplicarMargen, services)

                ' AplicarMargen can cancel. In that case ImpPresupMatVentaA keeps its previous
                ' value, but rounding still runs.
                If Not dtosAplicarMargen.Cancel Then
                    data.Current("ImpPresupMatVentaA") = dtosAplicarMargen.Venta
                End If

                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)

            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioManual(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' QPresup is QUnidad times 1 when Manual is on, otherwise times the work's quantity from
        ' the context. For example, with QUnidad 2.5 and QPresupTrabajo 4 it gives 2.5 when manual
        ' and 10 when not. This handler does not store the Manual value itself.
        data.Current("QPresup") = Nz(data.Current("QUnidad"), 0) * IIf(data.Value, 1, data.Context("QPresupTrabajo"))
    End Sub

    <Task()> Public Shared Sub CambioCantidades(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value

                ' Only a QUnidad edit recomputes QPresup, with the same formula as CambioManual. A
                ' direct QPresup edit is kept as typed.
                If data.ColumnName = "QUnidad" Then data.Current("QPresup") = data.Current("QUnidad") * IIf(Nz(data.Current("Manual"), False), 1, data.Context("QPresupTrabajo"))

                ' Tariffs are read again after the quantities are stored, so CalcularImporte works
                ' with the current prices.
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaCliente, data, services)
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaCompra, data, services)

                Dim oDatos As New DatosCalcularImporte(data.Current, enumTipoImporte.enumPresupuesto)
                ProcessServer.ExecuteTask(Of DatosCalcularImporte)(AddressOf CalcularImporte, oDatos, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioCodTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dotrabajo As Integer
        ' The quantity is recomputed only when a code was entered and the row already belongs to a
        ' work. The Integer flag is then tested as a Boolean.
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDTrabajoPresup")) > 0 Then
            dotrabajo = 1
        Else
            dotrabajo = 0
        End If
        If dotrabajo Then
            Dim oTrabajo As New ObraTrabajoPresup
            Dim dt As DataTable = oTrabajo.SelOnPrimaryKey(data.Current("IDTrabajoPresup"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ' This uses the work row's stored QPresup, read by primary key, instead of the
                ' context value. If no row is found, QPresup stays unchanged.
                data.Current("QPresup") = Nz(data.Current("QUnidad"), 0) * IIf(Nz(data.Current("Manual"), False), 1, dt.Rows(0).Item("QPresup"))
            End If
        End If
    End Sub
#End Region

#Region " Validaciones "

    ''' <summary>
    ''' The base validations run first, then the checks on the budget ID and the work ID.
    ''' </summary>
    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDPresup)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDTrabajoPresup)

    End Sub

#End Region

    ''' <summary>
    ''' The selection includes added and modified work rows. Only modified rows whose QPresup
    ''' differs from its original value go further, so newly added works trigger nothing.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularCantidadesMateriales(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim existeCambio As Boolean = False
        For Each r As DataRow In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
            If r.RowState = DataRowState.Modified AndAlso r("QPresup") <> r("QPresup", DataRowVersion.Original) Then
                ' The filter is composed for ADO so it can be used directly in DataTable.Select on
                ' the materials table.
                Dim strF As String = New NumberFilterItem("IDTrabajoPresup", r("IDTrabajoPresup")).Compose(New AdoFilterComposer)
                For Each rPresupMat As DataRow In doc.dtMateriales.Select(strF)
                    ' Manual materials keep their own quantity. Every other material of the work
                    ' gets QUnidad times the work's new QPresup, for example 3 units per work
                    ' times 5 gives 15.
                    If Not rPresupMat("Manual") Then
                        existeCambio = True
                        rPresupMat("QPresup") = rPresupMat("QUnidad") * r("QPresup")
                        ' No UI context exists here, so client and date are taken from the budget
                        ' header for the tariff lookups.
                        Dim context As New BusinessData
                        context("IDCliente") = doc.HeaderRow("IDCliente")
                        context("Fecha") = doc.HeaderRow("FechaPresup")
                        Dim data As New BusinessRuleData
                        data.Current = New Engine.BE.DataRowPropertyAccessor(rPresupMat)
                        data.Context = context
                        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaCliente, data, services)
                        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaCompra, data, services)
                        ' The amount recalculation is configured for each changed material, using
                        ' the work's ID and the materials table name.
                        Dim dc As New DatosRecalcularImportes(doc, doc.dtMateriales.TableName, CInt(r("IDTrabajoPresup")))
                        ProcessServer.ExecuteTask(Of DatosRecalcularImportes)(AddressOf ConfigurarRecalculoImportes, dc, services)
                    End If
                Next
            End If
        Next

    End Sub


End Class
