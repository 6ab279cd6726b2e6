' Applies percentage changes to the amounts or margins of selected "varios" lines in works
' documents, and works out material cost and sale prices from several sources.
' ActualizarPreciosObraVarios first turns the user percentage into a multiplier with
' CalcularPorcentaje. For each selected line it takes the works document from the shared
' DocumentInfoCache and rewrites one value through IncrementarImporte or IncrementarMargen. It
' then reapplies business rules and queues a job recalculation, and after the loop it refreshes
' and recalculates every cached document. CalcularPrecioCoste and CalcularPrecioVenta pick one
' price source by enum and fall back to 0. The nested serializable classes carry the parameters
' for these tasks, and Option Compare Text makes string comparisons case-insensitive.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class ActualizarPrecios

    ''' <summary>
    ''' Only IncrementoImportes and IncrementoMargenes do anything; any other action, or a Nothing
    ''' TipoAccion, leaves everything unchanged.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPreciosObraVarios(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider)
        If data.TipoAccion = enumTipoAccionPreciosObras.IncrementoImportes _
           OrElse data.TipoAccion = enumTipoAccionPreciosObras.IncrementoMargenes Then
            ' Porcentaje is overwritten in place with its multiplier form, so 10 with Incrementar
            ' True becomes 110. Every later task in the loop reads this converted value, and
            ' passing the same data object again would convert the already converted value.
            data.Porcentaje = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf CalcularPorcentaje, data, services)

            Dim f As New ObraVarios
            ' Reads the selected lines by their IDLineaVarios values to obtain each line's IDObra
            ' and IDTrabajo; the edits are made on the in-memory document, not on these rows.
            Dim dt As DataTable = f.Filter(New InListFilterItem("IDLineaVarios", data.IDRegistrosActualizacion))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' Lines that belong to the same works are edited in a single cached document, so
                ' their changes accumulate before the final recalculation.
                Dim dic As DocumentInfoCache(Of DocumentoObra) = services.GetService(Of DocumentInfoCache(Of DocumentoObra))()
                Dim r As DataRow
                For Each r In dt.Select
                    Dim doc As DocumentoObra = dic.GetDocument(r("IDObra"))

                    'Filtrado de las líneas correspondientes
                    Dim strFilter As String = New NumberFilterItem("IDLineaVarios", r("IDLineaVarios")).Compose(New AdoFilterComposer())
                    ' drLinVar(0) is used without a count check, so the line must exist in the
                    ' document's dtVarios table.
                    Dim drLinVar() As DataRow = doc.dtVarios.Select(strFilter)

                    ' IncrementoImportes chooses which field to scale from TipoActualizacion; a
                    ' TipoActualizacion matching no case leaves the line unchanged, although the
                    ' job recalculation still runs.
                    If data.TipoAccion = enumTipoAccionPreciosObras.IncrementoImportes Then
                        Select Case data.TipoActualizacion
                            Case enumTipoActualizacionPreciosObras.Coste
                                ' Importe must be loaded into data before the call, because
                                ' IncrementarImporte reads it from there.
                                data.Importe = CType(drLinVar(0)("ImpPrevVariosA"), Double)
                                drLinVar(0)("ImpPrevVariosA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                                ' ApplyBusinessRule returns the row with its dependent fields
                                ' recalculated, and that row replaces the array entry.
                                drLinVar(0) = f.ApplyBusinessRule("ImpPrevVariosA", drLinVar(0)("ImpPrevVariosA"), drLinVar(0))
                            Case enumTipoActualizacionPreciosObras.Venta
                                ' When the cost amount is zero, the sale amount is forced to 0
                                ' instead of being scaled.
                                If drLinVar(0)("ImpPrevVariosA") = 0 Then
                                    drLinVar(0)("ImpPrevVariosVentaA") = 0
                                Else
                                    data.Importe = CType(drLinVar(0)("ImpPrevVariosVentaA"), Double)
                                    drLinVar(0)("ImpPrevVariosVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                                End If
                                drLinVar(0) = f.ApplyBusinessRule("ImpPrevVariosVentaA", drLinVar(0)("ImpPrevVariosVentaA"), drLinVar(0))
                            ' MargenBeneficio follows exactly the same steps as Venta: it scales
                            ' the sale amount and zeroes it when there is no cost.
                            Case enumTipoActualizacionPreciosObras.MargenBeneficio
                                If drLinVar(0)("ImpPrevVariosA") = 0 Then
                                    drLinVar(0)("ImpPrevVariosVentaA") = 0
                                Else
                                    data.Importe = CType(drLinVar(0)("ImpPrevVariosVentaA"), Double)
                                    drLinVar(0)("ImpPrevVariosVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                                End If
                                drLinVar(0) = f.ApplyBusinessRule("ImpPrevVariosVentaA", drLinVar(0)("ImpPrevVariosVentaA"), drLinVar(0))
                            Case enumTipoActualizacionPreciosObras.ActualizacionPvP
                                ' The margin moves by percentage points. For example, MargenPrev
                                ' 20 with a multiplier of 105 gives 20 + 105 - 100 = 25.
                                data.Margen = CType(drLinVar(0)("MargenPrev"), Double)
                                drLinVar(0)("MargenPrev") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarMargen, data, services)
                                drLinVar(0) = f.ApplyBusinessRule("MargenPrev", drLinVar(0)("MargenPrev"), drLinVar(0))
                        End Select
                    Else
                        ' IncrementoMargenes ignores the percentage and sets the margin to the
                        ' value supplied in data.Margen.
                        drLinVar(0)("MargenPrev") = data.Margen
                        drLinVar(0) = f.ApplyBusinessRule("MargenPrev", drLinVar(0)("MargenPrev"), drLinVar(0))
                    End If

                    'Invocación del proceso de actualización de precios del trabajo
                    Dim drData As New GeneralObras.DatosRecalcularImportes(doc, doc.dtVarios.TableName, CType(r("IDTrabajo"), Integer))
                    ' Queues the price recalculation of the line's job, identified by the
                    ' document, the varios table name and IDTrabajo.
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, drData, services)
                Next

                'Recálculo de importes automáticos en la obra
                For Each idObra As Integer In dic.Keys
                    ' Runs once for each document held in the cache, after all lines have been
                    ' edited, so that every works is recalculated only once.
                    Dim doc As DocumentoObra = dic.GetDocument(idObra)
                    ' SetData is called before RecalcularImportes on each document.
                    doc.SetData()
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes, doc, services)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts the user percentage into a multiplier over 100. For example, 15 gives 115 when
    ''' increasing and 85 when decreasing.
    ''' </summary>
    <Task()> Public Shared Function CalcularPorcentaje(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider) As Double
        If data.Incrementar Then
            Return (100 + data.Porcentaje)
        Else
            Return (100 - data.Porcentaje)
        End If
    End Function

    ''' <summary>
    ''' Applies the multiplier without rounding. For example, Importe 200 with Porcentaje 110 gives
    ''' 220.
    ''' </summary>
    <Task()> Public Shared Function IncrementarImporte(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider) As Double
        Return (data.Importe * data.Porcentaje / 100)
    End Function

    ''' <summary>
    ''' Adds the multiplier's excess over 100 to the margin and rounds to 2 decimals. For example,
    ''' 30 with 90 gives 20.
    ''' </summary>
    <Task()> Public Shared Function IncrementarMargen(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider) As Double
        Return xRound((data.Margen + data.Porcentaje) - 100, 2)
    End Function

    ''' <summary>
    ''' Returns 0 whenever the chosen source has no matching data, so callers cannot tell a real
    ''' zero price from a missing one.
    ''' </summary>
    <Task()> Public Shared Function CalcularPrecioCoste(ByVal data As datosCalculoPrecioCoste, ByVal services As ServiceProvider) As Double
        Dim f As New Filter
        Dim dt As DataTable
        Dim dtMat As DataTable
        Dim Stock As Double

        If data.Coste = enumOMPrecioCoste.CosteDesdePresupuestoPorMaterial Then
            ' The budget source needs both a budget ID and a material; without them the result is
            ' 0.
            If Length(data.IDPresupCoste) > 0 AndAlso Length(data.IDMaterial) > 0 Then
                f.Add(New NumberFilterItem("IDPresup", data.IDPresupCoste))
                f.Add(New StringFilterItem("IDMaterial", data.IDMaterial))
                dt = New ObraPresupMaterial().Filter(f)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    Return CType(dt.Rows(0)("PrecioPresupMatA"), Double)
                End If
            End If
        Else
            ' Any source other than the budget per material goes through this branch.
            f.Clear()
            f.Add(New StringFilterItem("IDArticulo", data.IDMaterial))
            f.Add(New StringFilterItem("IDAlmacen", data.IDAlmacen))
            dt = New Negocio.ArticuloAlmacen().Filter(f)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' Stock stays 0 when the material has no row for the warehouse. It is only used by
                ' the two FIFO valuations.
                Stock = CType(dt.Rows(0)("StockFisico"), Double)
            End If

            ' Every source in this branch, including the supplier price, needs the article to
            ' exist; otherwise the result is 0.
            dtMat = New Negocio.Articulo().SelOnPrimaryKey(data.IDMaterial)
            If Not dtMat Is Nothing AndAlso dtMat.Rows.Count > 0 Then

                Dim dataValor As New Negocio.ValoracionPreciosInfo
                Select Case data.Coste
                    Case enumOMPrecioCoste.CostePresupuesto
                        Return CType(dtMat.Rows(0)("PrecioEstandarA"), Double)
                    Case enumOMPrecioCoste.UltimoPrecioCompra
                        Return CType(dtMat.Rows(0)("PrecioUltimaCompraA"), Double)
                    Case enumOMPrecioCoste.PrecioMedio
                        ' Values at the weighted average price as of today, passing Date.MinValue
                        ' as the second date.
                        Dim d As New Negocio.ProcesoStocks.DataValoracionPrecioMedio(data.IDMaterial, data.IDAlmacen, Today, Date.MinValue)
                        dataValor = ProcessServer.ExecuteTask(Of Negocio.ProcesoStocks.DataValoracionPrecioMedio, Negocio.ValoracionPreciosInfo) _
                                    (AddressOf Negocio.ProcesoStocks.ValoracionPrecioMedio, d, services)
                        Return dataValor.PrecioA
                    Case enumOMPrecioCoste.PrecioValorFIFO
                        ' Both FIFO cases value the current physical stock and differ only in the
                        ' ConValoracion or SinValoracion flag.
                        Dim d As New Negocio.ProcesoStocks.DataValoracionFIFO(data.IDMaterial, data.IDAlmacen, Stock, enumstkValoracionFIFO.ConValoracion)
                        dataValor = ProcessServer.ExecuteTask(Of Negocio.ProcesoStocks.DataValoracionFIFO, Negocio.ValoracionPreciosInfo) _
                                    (AddressOf Negocio.ProcesoStocks.ValoracionFIFO, d, services)
                        Return dataValor.PrecioA
                    Case enumOMPrecioCoste.PrecioValorUVFIFO
                        Dim d As New Negocio.ProcesoStocks.DataValoracionFIFO(data.IDMaterial, data.IDAlmacen, Stock, enumstkValoracionFIFO.SinValoracion)
                        dataValor = ProcessServer.ExecuteTask(Of Negocio.ProcesoStocks.DataValoracionFIFO, Negocio.ValoracionPreciosInfo) _
                                    (AddressOf Negocio.ProcesoStocks.ValoracionFIFO, d, services)
                        Return dataValor.PrecioA
                    Case enumOMPrecioCoste.PrecioProveedor
                        ' The supplier price needs IDProveedor; the price is looked up by the
                        ' supplier and material key.
                        If Length(data.IDProveedor) > 0 Then
                            dt = New Negocio.ArticuloProveedor().SelOnPrimaryKey(data.IDProveedor, data.IDMaterial)
                            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                Return CType(dt.Rows(0)("Precio"), Double)
                            End If
                        End If
                End Select
            End If

        End If
        Return 0
    End Function

    ''' <summary>
    ''' Chooses a sale price by Venta and returns 0 when nothing matches.
    ''' </summary>
    <Task()> Public Shared Function CalcularPrecioVenta(ByVal data As datosCalculoPrecioVenta, ByVal services As ServiceProvider) As Double
        Dim dt As DataTable

        Select Case data.Venta
            Case enumOMPrecioVenta.CondicionCliente
                ' The customer condition passes IDProveedor as the second key of ArticuloCliente,
                ' together with the material.
                dt = New Negocio.ArticuloCliente().SelOnPrimaryKey(data.IDMaterial, data.IDProveedor)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    Return CType(dt.Rows(0)("Precio"), Double)
                End If

            Case enumOMPrecioVenta.CondicionTarifa
                Dim f As New Negocio.DataCalculoTarifaComercial
                f.IDTarifa = data.IDTarifa
                f.IDArticulo = data.IDMaterial
                f.Cantidad = data.Cantidad
                ' RecuperarDatosTarifa fills f.DatosTarifa, and the price is read from there after
                ' the call.
                ProcessServer.ExecuteTask(Of Negocio.DataCalculoTarifaComercial)(AddressOf Negocio.ProcesoComercial.RecuperarDatosTarifa, f, services)
                Return f.DatosTarifa.Precio

            Case enumOMPrecioVenta.PrecioVentaPresupuesto
                ' The budget sale price needs both a budget ID and a material.
                If Length(data.IDPresupVenta) > 0 AndAlso Length(data.IDMaterial) > 0 Then
                    Dim f As New Filter
                    f.Add(New NumberFilterItem("IDPresup", data.IDPresupVenta))
                    f.Add(New StringFilterItem("IDMaterial", data.IDMaterial))
                    dt = New ObraPresupMaterial().Filter(f)
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                        Return CType(dt.Rows(0)("PrecioVentaA"), Double)
                    End If
                End If
        End Select
        Return 0
    End Function

#Region "Copiar Presupuestos"

    ''' <summary>
    ''' Input for ActualizarPreciosObraVarios. Porcentaje holds the user's percentage on entry and
    ''' the multiplier after processing.
    ''' </summary>
    <System.Serializable()> _
    Public Class datosActualizacionPrecios
        ''' <summary>
        ''' Holds the IDLineaVarios values of the lines to update.
        ''' </summary>
        Public IDRegistrosActualizacion() As Object
        Public TipoActualizacion As enumTipoActualizacionPreciosObras?
        Public Porcentaje As Double
        Public Incrementar As Boolean
        Public Margen As Double
        Public EntityName As String
        Public TipoAccion As enumTipoAccionPreciosObras?
        Public IDTarifa As String

        ' Presupuesto(Previos) 
        Public Coste As enumOMPrecioCoste?
        Public Venta As enumOMPrecioVenta?
        Public IDPresupCoste As String
        Public IDPresupVenta As String

        ''' <summary>
        ''' Friend scratch value that is set to each line's current amount just before
        ''' IncrementarImporte reads it.
        ''' </summary>
        Friend Importe As Double
    End Class

    ''' <summary>
    ''' Identifies a labour-category rate in a budget, and whether the cost or the sale rate is
    ''' wanted.
    ''' </summary>
    <System.Serializable()> _
    Public Class datosRecuperarTasaMOD
        Public Enum enumTipoImporte
            Coste
            Venta
        End Enum

        Public IDPresup As Integer
        Public IDCategoria As String
        Public TipoImporte As enumTipoImporte

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDPresup As Integer, ByVal IDCategoria As String, ByVal TipoImporte As enumTipoImporte)
            Me.IDPresup = IDPresup
            Me.IDCategoria = IDCategoria
            Me.TipoImporte = TipoImporte
        End Sub
    End Class

    ''' <summary>
    ''' Identifies a cost-centre rate in a budget, and whether the cost or the sale rate is wanted.
    ''' </summary>
    <System.Serializable()> _
    Public Class datosRecuperarTasaCentro
        Public Enum enumTipoImporte
            Coste
            Venta
        End Enum

        Public IDPresup As Integer
        Public IDCentro As String
        Public TipoImporte As enumTipoImporte

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDPresup As Integer, ByVal IDCentro As String, ByVal TipoImporte As enumTipoImporte)
            Me.IDPresup = IDPresup
            Me.IDCentro = IDCentro
            Me.TipoImporte = TipoImporte
        End Sub
    End Class

    ''' <summary>
    ''' Input for CalcularPrecioCoste. Coste selects the source, and IDAlmacen matters for the stock
    ''' and valuation sources.
    ''' </summary>
    <System.Serializable()> _
    Public Class datosCalculoPrecioCoste
        Public IDMaterial As String
        Public IDProveedor As String
        Public IDAlmacen As String
        ' Presupuestos
        Public Coste As enumOMPrecioCoste
        Public IDPresupCoste As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDMaterial As String, ByVal IDProveedor As String, ByVal IDAlmacen As String, ByVal Coste As enumOMPrecioCoste)
            Me.IDMaterial = IDMaterial
            Me.IDProveedor = IDProveedor
            Me.IDAlmacen = IDAlmacen
            Me.Coste = Coste
        End Sub

        ''' <summary>
        ''' This overload also sets IDPresupCoste, which the budget-per-material source requires.
        ''' </summary>
        Public Sub New(ByVal IDMaterial As String, ByVal IDProveedor As String, ByVal IDAlmacen As String, ByVal Coste As enumOMPrecioCoste, ByVal IDPresupCoste As String)
            Me.IDMaterial = IDMaterial
            Me.IDProveedor = IDProveedor
            Me.IDAlmacen = IDAlmacen
            Me.Coste = Coste
            Me.IDPresupCoste = IDPresupCoste
        End Sub
    End Class

    ''' <summary>
    ''' Input for CalcularPrecioVenta. IDProveedor acts as the customer key for the
    ''' customer-condition price.
    ''' </summary>
    <System.Serializable()> _
    Public Class datosCalculoPrecioVenta
        Public IDMaterial As String
        Public IDProveedor As String
        ' Tarifa
        Public Cantidad As Double
        Public Venta As enumOMPrecioVenta
        Public IDTarifa As String
        Public IDPresupVenta As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDMaterial As String, ByVal IDProveedor As String, ByVal Cantidad As Double, ByVal Venta As enumOMPrecioVenta, Optional ByVal IDTarifa As String = Nothing, Optional ByVal IDPresupVenta As String = Nothing)
            Me.IDMaterial = IDMaterial
            Me.IDProveedor = IDProveedor
            Me.Cantidad = Cantidad
            Me.Venta = Venta
            ' Omitted optional arguments leave IDTarifa and IDPresupVenta as Nothing, which makes
            ' the budget source return 0.
            If Not IDTarifa Is Nothing Then Me.IDTarifa = IDTarifa
            If Not IDPresupVenta Is Nothing Then Me.IDPresupVenta = IDPresupVenta
        End Sub
    End Class

#End Region

End Class
