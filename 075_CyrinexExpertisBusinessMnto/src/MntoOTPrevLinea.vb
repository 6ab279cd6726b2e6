' Keeps the cost estimate of one planned-maintenance line up to date as its fields are edited, and
' checks before saving that each line names the reference its type requires. The rule table sends
' each column edit to a handler that stores the new value in the working record and runs any
' lookups that column triggers. Most handlers then call RecalcularImportes, which picks an amount
' calculation by the line's Tipo and writes ImporteA. Material lines take an extra route through
' ArticuloProveedor, CalcularPrecioArticuloProveedorAlmacen and, when no purchase price is found,
' PrecioArticuloAlmacen. Every step reads and writes the same data.Current record, so later steps
' see the values earlier ones set, and Option Compare Text makes the column-name comparisons
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' All rule and validation handlers are shared and hold no instance state; they work only on the
''' record and services passed in.
''' </summary>
Public Class MntoOTPrevLinea
    Inherits BusinessHelper

#Region " Constructor de la clase "

    ''' <summary>
    ''' Entity name handed to the base constructor.
    ''' </summary>
    Private Const cnEntidad As String = "tbMntoOTPrevLinea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Business Rules "

    ''' <summary>
    ''' Several columns share a handler, so a handler that must act differently per column reads
    ''' data.ColumnName, as CambioTiempos and CambioArtProveedor do.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules

        Dim BRs As New Engine.BE.BusinessRules

        BRs.Add("IDCategoria", AddressOf CambioCategoriaHora)
        BRs.Add("IDOficio", AddressOf CambioOficio)
        BRs.Add("TasaPrevMatA", AddressOf CambioTasas)
        BRs.Add("TasaPrevOtrosA", AddressOf CambioTasas)
        BRs.Add("TiempoOperario", AddressOf CambioTiempos)
        BRs.Add("TiempoParada", AddressOf CambioTiempos)
        BRs.Add("UDTiempo", AddressOf CambioTiempos)
        BRs.Add("TasaPrevModA", AddressOf CambioTiempos)
        BRs.Add("QPrev", AddressOf CambioArtProveedor)
        BRs.Add("IDArticulo", AddressOf CambioArtProveedor)
        BRs.Add("IDProveedor", AddressOf CambioArtProveedor)
        BRs.Add("Dto1", AddressOf CambioDescuentos)
        BRs.Add("Dto2", AddressOf CambioDescuentos)
        BRs.Add("Dto3", AddressOf CambioDescuentos)
        BRs.Add("UDValoracion", AddressOf CambioDescuentos)
        BRs.Add("IDContrata", AddressOf CambioContrata)
        BRs.Add("IDGasto", AddressOf CambioGasto)

        Return BRs

    End Function

    ''' <summary>
    ''' Stores the category first because Comunes.Categoria and the rate lookup read it from the
    ''' record. The rate found then replaces TasaPrevModA before the amount is recalculated.
    ''' Concatenating String.Empty turns a missing IDCategoria or IDHora into an empty string for
    ''' the lookup.
    ''' </summary>
    <Task()> Public Shared Sub CambioCategoriaHora(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Categoria, data.Current, services)

        ' Recuperamos la tasa previsional de la categoría y hora
        Dim oDataTasa As New Comunes.DataRecupTasaCategoriaHora(data.Current("IDCategoria") & String.Empty, data.Current("IDHora") & String.Empty, Date.MinValue)
        data.Current("TasaPrevModA") = ProcessServer.ExecuteTask(Of Comunes.DataRecupTasaCategoriaHora, Double)(AddressOf Comunes.RecuperarTasaCategoriaHora, oDataTasa, services)

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)

    End Sub

    ''' <summary>
    ''' Only the trade data is refreshed, with no recalculation; none of the amount calculations
    ''' below reads IDOficio.
    ''' </summary>
    <Task()> Public Shared Sub CambioOficio(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Oficio, data.Current, services)

    End Sub

    ''' <summary>
    ''' A non-empty, non-numeric value is rejected and never stored, while an empty value is stored
    ''' as is. The amount is recalculated only when the rule context carries FechaSolicitud, so an
    ''' edit made without that context changes the rate but leaves ImporteA as it was.
    ''' </summary>
    <Task()> Public Shared Sub CambioTasas(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        If Length(data.Value) > 0 AndAlso Not IsNumeric(data.Value) Then
            Engine.BE.ApplicationService.GenerateError("Campo no numérico.")
        Else
            data.Current(data.ColumnName) = data.Value

            If Not IsNothing(data.Context) AndAlso data.Context.ContainsKey("FechaSolicitud") Then _
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
        End If

    End Sub

    ''' <summary>
    ''' TiempoOperario, UDTiempo and TasaPrevModA feed the labour and subcontract amounts.
    ''' TiempoParada is read by neither calculation, yet it still triggers a recalculation.
    ''' </summary>
    <Task()> Public Shared Sub CambioTiempos(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' Only the two time columns are checked for negatives, so a negative UDTiempo or
        ' TasaPrevModA passes. The Length test keeps an empty value away from the comparison:
        ' TiempoOperario = -2 raises the error, while an empty TiempoOperario is accepted.
        If (data.ColumnName = "TiempoOperario" Or data.ColumnName = "TiempoParada") AndAlso Length(data.Value) > 0 AndAlso data.Value < 0 Then _
            Engine.BE.ApplicationService.GenerateError("El tiempo no puede ser negativo.")

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)

    End Sub

    <Task()> Public Shared Sub CambioArtProveedor(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' Only QPrev is checked for being numeric; IDArticulo and IDProveedor are codes.
        If Length(data.Value) > 0 AndAlso data.ColumnName = "QPrev" AndAlso Not IsNumeric(data.Value) Then _
            Engine.BE.ApplicationService.GenerateError("Campo no numérico.")

        ' Every line type stores the new value, so its amount is recalculated below from it; only
        ' material lines get the article description and supplier lookup.
        data.Current(data.ColumnName) = data.Value

        ' Supplier and price lookups run for material lines only; other types go straight to the
        ' recalculation.
        If data.Current("Tipo") = BusinessEnum.enumOTTipoLineasPrev.Material Then

            ' The article description is refreshed only when the article itself changed, not on
            ' quantity or supplier edits.
            If data.ColumnName = "IDArticulo" Then
                ' Obtenemos la descripción del artículo
                ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Articulo, data.Current, services)
            End If

            ' Si no hay proveedor, buscamos el proveedor principal
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ArticuloProveedor, data, services)

        End If

        ' For material lines this is a second recalculation, since ArticuloProveedor already ends
        ' with one; nothing in the record changes between the two.
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)

    End Sub

    <Task()> Public Shared Sub CambioDescuentos(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)

    End Sub

    <Task()> Public Shared Sub CambioContrata(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        Dim oDataContrata As New Comunes.DataContrata(data.Current, Nothing)
        ProcessServer.ExecuteTask(Of Comunes.DataContrata)(AddressOf Comunes.Contrata, oDataContrata, services)

    End Sub

    <Task()> Public Shared Sub CambioGasto(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Gasto, data.Current, services)

    End Sub

    ''' <summary>
    ''' Fills in the main supplier when an article has none, refreshes the supplier name, then
    ''' prices the line and recalculates. An existing supplier is never replaced, so changing the
    ''' article keeps the supplier already on the line.
    ''' </summary>
    <Task()> Public Shared Sub ArticuloProveedor(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        If Length(data.Current("IDArticulo")) > 0 AndAlso Length(data.Current("IDProveedor")) = 0 Then

            Dim oFil As New Filter
            oFil.Add(New StringFilterItem("IDArticulo", data.Current("IDArticulo")))
            ' Restricting to Principal = True targets the article's main supplier; if several rows
            ' match, the first one returned is taken.
            oFil.Add(New BooleanFilterItem("Principal", True))

            ' Si no está informado el proveedor, buscamos el principal para el artículo
            Dim dt As DataTable
            Dim oArtProv As New Negocio.ArticuloProveedor
            dt = oArtProv.Filter(oFil, Nothing, Nothing)

            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then _
                data.Current("IDProveedor") = dt.Rows(0).Item("IDProveedor")

        End If

        ' DescProveedor is written only when the record already has that column, so a record
        ' without it skips the supplier query entirely.
        If data.Current.ContainsKey("DescProveedor") AndAlso Length(data.Current("IDProveedor")) > 0 Then

            Dim ofilProv As New Filter
            ofilProv.Add(New StringFilterItem("IDProveedor", data.Current("IDProveedor")))
            Dim oProv As New Negocio.Proveedor
            Dim dtProv As DataTable
            dtProv = oProv.Filter(ofilProv, Nothing, Nothing)

            If Not IsNothing(dtProv) AndAlso dtProv.Rows.Count > 0 Then _
                data.Current("DescProveedor") = dtProv.Rows(0).Item("DescProveedor")

        End If

        ' Runs after the supplier is settled, so the tariff lookup uses a supplier filled in just
        ' above.
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularPrecioArticuloProveedorAlmacen, data, services)

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)

    End Sub

    ''' <summary>
    ''' Needs both article and supplier. If either is missing nothing changes, and the warehouse
    ''' fallback does not run either.
    ''' </summary>
    <Task()> Public Shared Sub CalcularPrecioArticuloProveedorAlmacen(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data.Current("IDArticulo")) > 0 AndAlso Length(data.Current("IDProveedor")) > 0 Then

            Dim oTarifa As Negocio.DataTarifaCompra
            ' A missing QPrev is priced as quantity 0.
            Dim oDocumento As New Negocio.DataCalculoTarifaCompra(data.Current("IDArticulo"), data.Current("IDProveedor"), Nz(data.Current("QPrev"), 0))
            If Length(data.Context("FechaSolicitud")) > 0 Then
                oDocumento.Fecha = data.Context("FechaSolicitud")
            End If

            oTarifa = ProcessServer.ExecuteTask(Of Negocio.DataCalculoTarifaCompra, Negocio.DataTarifaCompra)(AddressOf Negocio.ProcesoCompra.TarifaCompra, oDocumento, services)

            ' A tariff that is found overwrites the price, all three discounts and the valuation
            ' unit at once. When none is found, the previous values stay.
            If Not oTarifa Is Nothing Then
                data.Current("TasaPrevMatA") = oTarifa.Precio
                data.Current("Dto1") = oTarifa.Dto1
                data.Current("Dto2") = oTarifa.Dto2
                data.Current("Dto3") = oTarifa.Dto3
                data.Current("UDValoracion") = oTarifa.UDValoracion
            End If

            ' A zero price, whether it came from the tariff or was left over from before, falls
            ' back to the warehouse price.
            If data.Current("TasaPrevMatA") = 0 Then ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf PrecioArticuloAlmacen, data, services)

        End If
    End Sub

    ''' <summary>
    ''' Looks up the article's default warehouse and prices one unit as an entry movement dated
    ''' today, taking PrecioA from the returned table.
    ''' </summary>
    <Task()> Public Shared Sub PrecioArticuloAlmacen(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        Dim oDArtAlm As New Negocio.DataArtAlm(data.Current("IDArticulo"))
        Dim idAlm As String = ProcessServer.ExecuteTask(Of Negocio.DataArtAlm, String)(AddressOf Negocio.ArticuloAlmacen.AlmacenPredeterminadoArticulo, oDArtAlm, services)

        If Length(data.Current("IDArticulo")) > 0 AndAlso Length(idAlm) > 0 Then
            Dim oTarifa As New Negocio.ProcesoStocks.DataPrecioMovimiento(data.Current("IDArticulo"), idAlm, Date.Today, 1, BusinessEnum.enumtpmTipoMovimiento.TipoEntrada, 0)
            Dim hsTarifa As Hashtable = ProcessServer.ExecuteTask(Of Negocio.ProcesoStocks.DataPrecioMovimiento, Hashtable)(AddressOf Negocio.ProcesoStocks.PrecioMovimiento, oTarifa, services)

            ' If no table comes back, TasaPrevMatA keeps its current value; on the path from
            ' CalcularPrecioArticuloProveedorAlmacen that value is 0.
            If Not IsNothing(hsTarifa) Then data.Current("TasaPrevMatA") = hsTarifa("PrecioA")
        Else
            ' Estos datos, si no están informados, no podemos calcular nada
            data.Current("TasaPrevMatA") = 0
        End If
    End Sub

    ''' <summary>
    ''' Dispatches by Tipo to the amount calculation for that line type; a Tipo outside the four
    ''' cases leaves ImporteA as it was. Before dispatching, an empty or zero UDValoracion becomes
    ''' 1, so the materials calculation receives a non-zero valuation unit.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularImportes(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' Si la unidad de valoración es 0, lo ponemos a 1
        If Nz(data.Current("UDValoracion"), 0) = 0 Then data.Current("UDValoracion") = 1

        Select Case CType(data.Current("Tipo"), BusinessEnum.enumOTTipoLineasPrev)

            Case BusinessEnum.enumOTTipoLineasPrev.ManoObra
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporteMOD, data, services)

            Case BusinessEnum.enumOTTipoLineasPrev.Subcontratas
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporteContratas, data, services)

            Case BusinessEnum.enumOTTipoLineasPrev.Gastos
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporteGastos, data, services)

            Case BusinessEnum.enumOTTipoLineasPrev.Material
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporteMateriales, data, services)

        End Select

    End Sub

    ''' <summary>
    ''' Quantity defaults to 1 and the time unit to Unidades unless the record carries other values.
    ''' The amount then comes from operator time, rate, quantity and unit.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporteMOD(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        Dim nQ As Integer = 1
        Dim nUdTiempo As BusinessEnum.enumorTiempo = BusinessEnum.enumorTiempo.Unidades

        ' Because nQ is an Integer, a fractional QPrev is rounded to even on assignment: 2.5
        ' becomes 2 and 3.5 becomes 4. A QPrev of 0.4 passes the zero test and then becomes 0, so
        ' the calculation receives quantity 0.
        If data.Current.ContainsKey("QPrev") AndAlso Length(data.Current("QPrev")) > 0 AndAlso data.Current("QPrev") <> 0 Then nQ = data.Current("QPrev")
        ' An empty UDTiempo and one equal to Unidades both leave Unidades.
        If data.Current.ContainsKey("UDTiempo") AndAlso Length(data.Current("UDTiempo")) > 0 AndAlso data.Current("UDTiempo") <> BusinessEnum.enumorTiempo.Unidades Then nUdTiempo = data.Current("UDTiempo")

        Dim dDoc As New Comunes.DataCalcImpMOD(Nz(data.Current("TiempoOperario"), 0), Nz(data.Current("TasaPrevModA"), 0), nQ, nUdTiempo)
        data.Current("ImporteA") = ProcessServer.ExecuteTask(Of Comunes.DataCalcImpMOD, Double)(AddressOf Comunes.CalcularImporteMOD, dDoc, services)

    End Sub

    <Task()> Public Shared Sub CalcularImporteMateriales(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' Empty fields default to 0, except UDValoracion, which defaults to 1.
        Dim dDoc As New Comunes.DataCalcImpMat(Nz(data.Current("QPrev"), 0), Nz(data.Current("TasaPrevMatA"), 0), Nz(data.Current("Dto1"), 0), Nz(data.Current("Dto2"), 0), Nz(data.Current("Dto3"), 0), Nz(data.Current("UDValoracion"), 1))
        data.Current("ImporteA") = ProcessServer.ExecuteTask(Of Comunes.DataCalcImpMat, Double)(AddressOf Comunes.CalcularImporteMateriales, dDoc, services)

    End Sub

    <Task()> Public Shared Sub CalcularImporteContratas(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' Unlike the labour calculation, an empty UDTiempo is passed as 0 here rather than
        ' Unidades. The other-costs, labour and material rates are all handed over together.
        Dim dDoc As New Comunes.DataCalcImpContratas(Nz(data.Current("TasaPrevOtrosA"), 0), Nz(data.Current("TiempoOperario"), 0), Nz(data.Current("UDTiempo"), 0), Nz(data.Current("TasaPrevModA"), 0), Nz(data.Current("TasaPrevMatA"), 0))
        data.Current("ImporteA") = ProcessServer.ExecuteTask(Of Comunes.DataCalcImpContratas, Double)(AddressOf Comunes.CalcularImporteContratas, dDoc, services)

    End Sub

    <Task()> Public Shared Sub CalcularImporteGastos(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        ' Expense lines take the other-costs rate directly as their amount, with no quantity, so
        ' an empty rate leaves ImporteA empty too.
        data.Current("ImporteA") = data.Current("TasaPrevOtrosA")

    End Sub

#End Region

#Region " Validaciones "

    ''' <summary>
    ''' Base validations are registered first, then ValidarDatos is added after them.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Each line type requires its own reference: trade for labour, article for material,
        ' contractor for subcontract and expense code for expenses. A Tipo outside these cases
        ' passes with no check.
        Select Case CType(data("Tipo"), BusinessEnum.enumOTTipoLineasPrev)

            Case BusinessEnum.enumOTTipoLineasPrev.ManoObra
                If Length(data("IDOficio")) = 0 Then Engine.BE.ApplicationService.GenerateError("El Oficio es un dato obligatorio.")

            Case BusinessEnum.enumOTTipoLineasPrev.Material
                If Length(data("IDArticulo")) = 0 Then Engine.BE.ApplicationService.GenerateError("El Artículo es un dato obligatorio.")

            Case BusinessEnum.enumOTTipoLineasPrev.Subcontratas
                If Length(data("IDContrata")) = 0 Then Engine.BE.ApplicationService.GenerateError("La Contrata es un dato obligatorio.")

            Case BusinessEnum.enumOTTipoLineasPrev.Gastos
                If Length(data("IDGasto")) = 0 Then Engine.BE.ApplicationService.GenerateError("El Gasto es un dato obligatorio.")

        End Select
    End Sub

#End Region

End Class
