' Maintains the price-break lines of an offer detail line. It checks that the numeric fields hold
' numbers and that the three discounts are not negative. On save it gives new rows a key and
' rounds their amounts to the decimals of the parent offer's currency. Deletion is refused when
' the offer's state forbids changes or the detail line is flagged as updated. Field rules
' recalculate the sale price, margin and amounts when cost or price change.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Serializable container for a table, a state code and price, hourly price, margin and cost
''' figures.
''' </summary>
<Serializable()> _
Public Class DataPrcComercial
    Public dt As DataTable
    Public Estado As Integer
    Public dblPreciofinal As Double
    Public dblPrecioHora As Double
    Public dblMargen As Double
    Public dblCosteProg As Double
    Public dblMargenSub As Double
End Class

Partial Public Class OfertaComercialDetallePrecio
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to the base helper, which ties this class to that table.
    ''' </summary>
    Private Const cnEntidad As String = "tbOfertaComercialDetallePrecio"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' IsNumeric returns False for DBNull, so an empty field raises an error here just like
        ' text does.
        If Not IsNumeric(data("QDesde")) Then ApplicationService.GenerateError("Valor incorrecto para el campo 'QDesde'")
        If Not IsNumeric(data("Precio")) Then ApplicationService.GenerateError("Valor incorrecto para el campo 'Precio'")
        If Not IsNumeric(data("MargenOfertaTrabajo")) Then ApplicationService.GenerateError("Valor incorrecto para el campo 'MargenOfertaTrabajo'")
        If Not IsNumeric(data("CosteUnitario")) Then ApplicationService.GenerateError("Valor incorrecto para el campo 'CosteUnitario'")
        ' AndAlso makes the negative check run only on numeric values, so a zero discount passes
        ' and -5 fails.
        If Not (IsNumeric(data("Dto1")) AndAlso Not data("Dto1") < 0) Then ApplicationService.GenerateError("Valor incorrecto para el campo 'Dto1'")
        If Not (IsNumeric(data("Dto2")) AndAlso Not data("Dto2") < 0) Then ApplicationService.GenerateError("Valor incorrecto para el campo 'Dto2'")
        If Not (IsNumeric(data("Dto3")) AndAlso Not data("Dto3") < 0) Then ApplicationService.GenerateError("Valor incorrecto para el campo 'Dto3'")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The key is assigned before the amounts are rounded, so later tasks see a row with its
        ' key set.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClave)

        updateProcess.AddTask(Of DataRow)(AddressOf CalcularImportes)
    End Sub

    ''' <summary>
    ''' Reaches the offer header through the parent detail line. It uses the header's currency and
    ''' offer date to round this row's amounts. If the detail line is not found, the row is saved
    ''' unrounded.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImportes(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim cache As EntityInfoCache(Of OfertaComercialCabeceraInfo) = services.GetService(Of EntityInfoCache(Of OfertaComercialCabeceraInfo))()

        Dim oDet As New OfertaComercialDetalle
        Dim dtDet As DataTable = oDet.SelOnPrimaryKey(data("IDLineaOfertaDetalle"))

        If dtDet.Rows.Count > 0 Then
            ' The header comes from the service cache, keyed by the detail line's offer id.
            Dim oCab As OfertaComercialCabeceraInfo = cache.GetEntity(dtDet.Rows(0)("IDOfertaComercial"))
            Dim oDatos As New DataAplicarDecimalesMoneda(oCab.IDMoneda, data, oCab.FechaOferta)
            ProcessServer.ExecuteTask(Of DataAplicarDecimalesMoneda)(AddressOf NegocioGeneral.AplicarDecimalesMoneda, oDatos, services)
        End If

    End Sub

    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows with an empty key get an auto number, so a key that is already set is
        ' kept.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaOfertaDetallePrecio")) = 0 Then
            data("IDLineaOfertaDetallePrecio") = AdminData.GetAutoNumeric
        End If
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarDelEstadoOferta)
    End Sub

    ''' <summary>
    ''' Checks the offer state first, then the detail line's flags. If the detail line no longer
    ''' exists, nothing is checked and the delete goes ahead.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDelEstadoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim oDet As New OfertaComercialDetalle
        Dim dr As DataRow = oDet.GetItemRow(data("IDLineaOfertaDetalle"))
        If Not dr Is Nothing Then
            Dim oEstado As PropiedadesEstadoOferta = ProcessServer.ExecuteTask(Of Integer, PropiedadesEstadoOferta)(AddressOf Datos.fEstadoOferta, CType(dr("IDOfertaComercial"), Integer), services)
            If Not oEstado.ModificarOferta Then
                ApplicationService.GenerateError("El estado de la oferta no permite ejecutar esta acción.")
            ElseIf dr("EstadoCliente") Or dr("EstadoCompra") Or dr("EstadoVenta") Then
                ApplicationService.GenerateError("No se permite eliminar la línea de desglose porque la línea de detalle a la que corresponde está actualizada.")
            End If
        End If

    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oRules As New BusinessRules

        ' Cost and price edits go through CambioPrecios, which also recalculates the margin.
        ' Margin and discount edits go through CalcularPrecioVenta.
        oRules.Add("QDesde", AddressOf ValidarNumerico)
        oRules.Add("CosteUnitario", AddressOf CambioPrecios)
        oRules.Add("MargenOfertaTrabajo", AddressOf CalcularPrecioVenta)
        oRules.Add("Dto1", AddressOf CalcularPrecioVenta)
        oRules.Add("Dto2", AddressOf CalcularPrecioVenta)
        oRules.Add("Dto3", AddressOf CalcularPrecioVenta)
        oRules.Add("Precio", AddressOf CambioPrecios)

        Return oRules
    End Function

    <Task()> Public Shared Sub ValidarNumerico(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then ApplicationService.GenerateError("Campo no numérico.")
    End Sub

    <Task()> Public Shared Sub CambioPrecios(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' An empty value is ignored without error, and nothing is recalculated.
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' The new value is written into the current row first, so the price calculation
                ' that follows works on it.
                data.Current(data.ColumnName) = data.Value
                Dim oDato As New Calculos.datosCalculoPrecioVenta(data.Current)
                ProcessServer.ExecuteTask(Of Calculos.datosCalculoPrecioVenta)(AddressOf Calculos.CalcularPrecioVenta, oDato, services)

                ' A missing price or cost counts as 0. For example, a null cost with price 10
                ' passes 10 and 0 to the margin calculation.
                Dim oDatosCalculoMargen As New Comunes.DatosCalculoMargen(CType(Nz(data.Current("Precio"), 0), Double), CType(Nz(data.Current("CosteUnitario"), 0), Double))
                ' The margin is taken from the price left by the previous step, not from the value
                ' as it was typed.
                data.Current("MargenOfertaTrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, oDatosCalculoMargen, services)

                ' Amounts are recalculated last, after price and margin are settled.
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Datos.CalcularImportesAyB, data, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

End Class
