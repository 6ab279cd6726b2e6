' Holds the shared tasks for project (IDObra) and budget (IDPresup) records. They check required
' keys and dates, renumber Secuencia, and fetch purchase, sales and rental tariffs and category
' hourly rates. They also compute line amounts with cascading discounts and margins, round prices
' and amounts to each currency's decimals, build work codes and apply VAT. Callers run each task
' through ProcessServer.ExecuteTask, and most tasks change the accessor passed in rather than
' return a value. CalcularImporte takes a DatosCalcularImporte snapshot, runs AplicarDtos twice,
' writes the results back, and wraps this in price rounding before and amount rounding after.
' Option Compare Text makes every string comparison in this file ignore case, including the
' unit-code checks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.Negocio


Public Class GeneralObras

#Region " Clases privadas "

    ''' <summary>
    ''' Input for RecalcularSecuencia and GetSecuencia. ID is the parent budget or project key, and
    ''' Tipo picks which child table is renumbered.
    ''' </summary>
    <Serializable()> _
    Public Class datosRecalcularSecuencia
        Public Tipo As TipoSecuencia
        Public Delete As Boolean
        Public ID As Integer

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Leaves Delete False, so callers who do not pass the flag get False.
        ''' </summary>
        Public Sub New(ByVal ID As Integer, ByVal Tipo As TipoSecuencia)
            Me.ID = ID
            Me.Tipo = Tipo
            Me.Delete = False
        End Sub

        Public Sub New(ByVal ID As Integer, ByVal Tipo As TipoSecuencia, ByVal Delete As Boolean)
            Me.ID = ID
            Me.Tipo = Tipo
            Me.Delete = Delete
        End Sub

    End Class

    ''' <summary>
    ''' GetSecuencia filters the Presup values by IDPresup and the Obra values by IDObra. Any other
    ''' value makes it return Nothing.
    ''' </summary>
    Public Enum TipoSecuencia
        PresupTrabajo
        PresupMaterial
        PresupMod
        PresupCentro
        ObraTrabajo
        ObraMaterial
        ObraMod
        ObraCentro
    End Enum

#End Region

#Region "Tipos"

    ''' <summary>
    ''' Define los parámetros que han de tenerse en cuenta en el cálculo del Vencimiento de los Hitos
    ''' </summary>
    Public Enum enumTipoImporte
        ''' <summary>
        ''' Elaboracion Presupuesto
        ''' </summary>
        enumPresupuesto
        ''' <summary>
        ''' Planificación de Previstos
        ''' </summary>
        enumPrevisto
        ''' <summary>
        ''' Control de Costes
        ''' </summary>
        enumControl
        ''' <summary>
        ''' Calendario de Hitos
        ''' </summary>
        enumHitos
    End Enum

    ''' <summary>
    ''' Clase usada por la tarea que calcula el importe(Obras, Presupuestos y Previstos)
    ''' </summary>
    <Serializable()> _
    Public Class DatosCalcularImporte

        ''' <summary>
        ''' The same accessor is read by the constructor and later written by CalcularImporte and
        ''' the rounding tasks, so changes made after construction reach Current but not the copied
        ''' numeric fields.
        ''' </summary>
        Public Current As IPropertyAccessor


        ''' <summary>
        ''' Picks which source fields the constructor copies and which target fields CalcularImporte
        ''' writes.
        ''' </summary>
        Public TipoImporte As enumTipoImporte
        Public Cantidad As Double
        Public Precio As Double
        Public Importe As Double
        Public Margen As Double
        Public ImporteVenta As Double
        ''' <summary>
        ''' Not set by any constructor, so it stays 0 unless the caller assigns it. CalcularImporte
        ''' multiplies the due-date amount by it to get ImpIva, so with 0 the VAT is 0 and the total
        ''' equals the base.
        ''' </summary>
        Public Factor As Double
        ''' <summary>
        ''' Stays 0 unless the accessor has a PrecioVentaA key. CalcularImporte prices the sale side
        ''' from this field, so a record without the key gets a sale amount of 0.
        ''' </summary>
        Public PrecioVentaA As Double = 0
        Public Dto1 As Double
        Public Dto2 As Double
        Public Dto3 As Double
        Public DtoVenta1 As Double
        Public DtoVenta2 As Double
        Public DtoVenta3 As Double

        ''' <summary>
        ''' Variable para calcular el precio del Hito de Facturación según Moneda
        ''' </summary>
        Public UDValoracion As Integer

        ''' <summary>
        ''' Indica si el Hito de facturación 
        ''' </summary>
        Public HitosEnMonedaCliente As Boolean

        ''' <summary>
        ''' Copies the fields for the chosen TipoImporte into plain Doubles, with Nz turning nulls
        ''' into 0. After this the numbers are a snapshot: later edits to Current, including the
        ''' rounding CalcularImporte runs first, do not change them.
        ''' </summary>
        Public Sub New(ByVal Current As IPropertyAccessor, ByVal TipoImporte As enumTipoImporte)
            Me.Current = Current
            Me.TipoImporte = TipoImporte
            Select Case TipoImporte
                Case enumTipoImporte.enumPresupuesto
                    Me.Cantidad = Nz(Current("QUnidad"), 0)
                    Me.Precio = Nz(Current("PrecioPresupMatA"), 0)
                    Me.Importe = Nz(Current("ImpPresupMatA"), 0)
                    Me.ImporteVenta = Nz(Current("ImpPresupMatVentaA"), 0)
                    Me.Margen = Nz(Current("MargenPresup"), 0)
                    Me.DtoVenta1 = Nz(Current("DtoVenta1"), 0)
                    Me.DtoVenta2 = Nz(Current("DtoVenta2"), 0)
                    Me.DtoVenta3 = Nz(Current("DtoVenta3"), 0)
                Case enumTipoImporte.enumPrevisto
                    Me.Cantidad = Nz(Current("QUnidad"), 0)
                    Me.Precio = Nz(Current("PrecioPrevMatA"), 0)
                    Me.Importe = Nz(Current("ImpPrevMatA"), 0)
                    Me.ImporteVenta = Nz(Current("ImpPrevMatVentaA"), 0)
                    Me.Margen = Nz(Current("MargenPrev"), 0)
                    Me.DtoVenta1 = Nz(Current("DtoVenta1"), 0)
                    Me.DtoVenta2 = Nz(Current("DtoVenta2"), 0)
                    Me.DtoVenta3 = Nz(Current("DtoVenta3"), 0)
                ' Control and due-date rows load only cost-side values. ImporteVenta, Margen and
                ' the DtoVenta fields stay 0, so their sale amount works out to 0.
                Case enumTipoImporte.enumControl
                    Me.Cantidad = Nz(Current("QReal"), 0)
                    Me.Precio = Nz(Current("PrecioRealMatA"), 0)
                    Me.Importe = Nz(Current("ImpRealMatA"), 0)
                Case enumTipoImporte.enumHitos
                    ' A due date is always one unit, so AplicarDtos gives PrecioVtoA less
                    ' discounts as the amount.
                    Me.Cantidad = 1
                    Me.Precio = Nz(Current("PrecioVtoA"), 0)
                    Me.Importe = Nz(Current("ImpVencimientoA"), 0)
            End Select

            If Current.ContainsKey("PrecioVentaA") Then Me.PrecioVentaA = Nz(Current("PrecioVentaA"), 0)

            If Current.ContainsKey("UDValoracion") Then
                ' A missing, null or zero unit becomes 1, so AplicarDtos never divides by zero.
                ' For example, a stored 0 becomes 1, and 100 stays 100, meaning the price is per
                ' 100 units.
                Me.UDValoracion = IIf(Nz(Current("UDValoracion"), 0) <> 0, Current("UDValoracion"), 1)
            Else
                Me.UDValoracion = 1
            End If

            ' The cost discounts are read for every TipoImporte, so the accessor is indexed with
            ' Dto1 to Dto3 even for due dates.
            Me.Dto1 = Nz(Current("Dto1"), 0)
            Me.Dto2 = Nz(Current("Dto2"), 0)
            Me.Dto3 = Nz(Current("Dto3"), 0)

        End Sub

    End Class

    ''' <summary>
    ''' Clase usada por la tarea que calcula el precio de venta
    ''' </summary>
    Public Class datosCalculoPrecioVentaMateriales : Inherits DatosCalcularImporte

        ''' <summary>
        ''' Adds no fields. It passes both arguments to the DatosCalcularImporte constructor, so it
        ''' loads exactly the same values.
        ''' </summary>
        Public Sub New(ByVal Current As IPropertyAccessor, ByVal tipoImporte As enumTipoImporte)
            MyBase.New(Current, tipoImporte)
        End Sub

    End Class

    ''' <summary>
    ''' Clase usada por la tarea que calcula el importe(Obras, Presupuestos y Previstos)
    ''' </summary>
    Public Class datosCalculoPrecioVenta : Inherits Cyrinex.Expertis.Business.General.Comunes.datosAplicarMargen

        ''' <summary>
        ''' Forwards price and margin unchanged. CalcularPrecioVenta then hands this object to
        ''' AplicarMargen as its datosAplicarMargen base.
        ''' </summary>
        Public Sub New(ByVal Precio As Double, ByVal Margen As Double)
            MyBase.New(Precio, Margen)
        End Sub

    End Class

    ''' <summary>
    ''' Clase usada por la tarea que aplica DTOS
    ''' </summary>
    Public Class datosAplicarDtos
        ''' <summary>
        ''' These fields are Friend and set only through the constructors below. AplicarDtos reads
        ''' them as read-only inputs.
        ''' </summary>
        Friend Precio As Double
        Friend Cantidad As Double
        Friend UDValoracion As Integer
        Friend Dto1 As Double
        Friend Dto2 As Double
        Friend Dto3 As Double
        ''' <summary>
        ''' Defaults to 1 so that the two constructors without a time factor leave the amount
        ''' unscaled.
        ''' </summary>
        Friend QTiempo As Double = 1

        ''' <summary>
        ''' Called by CalcularImporte with an Integer unit, so overload resolution picks this form
        ''' and not the QTiempo form. A zero unit is replaced by 1 to guard the division in
        ''' AplicarDtos.
        ''' </summary>
        Public Sub New(ByVal Precio As Double, ByVal Cantidad As Double, ByVal UDValoracion As Integer, ByVal Dto1 As Double, ByVal Dto2 As Double, ByVal Dto3 As Double)
            Me.Precio = Precio
            Me.Cantidad = Cantidad
            Me.UDValoracion = IIf(UDValoracion = 0, 1, UDValoracion)
            Me.Dto1 = Dto1
            Me.Dto2 = Dto2
            Me.Dto3 = Dto3
        End Sub

        ''' <summary>
        ''' Single-unit form. The amount is just Precio with the three discounts applied, for
        ''' example 100 with 10, 0, 0 gives 90.
        ''' </summary>
        Public Sub New(ByVal Precio As Double, ByVal Dto1 As Double, ByVal Dto2 As Double, ByVal Dto3 As Double)
            Me.Precio = Precio
            Me.Cantidad = 1
            Me.UDValoracion = 1
            Me.Dto1 = Dto1
            Me.Dto2 = Dto2
            Me.Dto3 = Dto3
        End Sub

        ''' <summary>
        ''' Time-based form. The third argument, a Double, multiplies the amount instead of dividing
        ''' it, and UDValoracion is fixed at 1. A zero QTiempo becomes 1, so for example Cantidad 2,
        ''' Precio 30, QTiempo 0 gives 60.
        ''' </summary>
        Public Sub New(ByVal Precio As Double, ByVal Cantidad As Double, ByVal QTiempo As Double, ByVal Dto1 As Double, ByVal Dto2 As Double, ByVal Dto3 As Double)
            Me.Cantidad = Cantidad
            If QTiempo = 0 Then
                Me.QTiempo = 1
            Else
                Me.QTiempo = QTiempo
            End If
            Me.Precio = Precio
            Me.UDValoracion = 1
            Me.Dto1 = Dto1
            Me.Dto2 = Dto2
            Me.Dto3 = Dto3
        End Sub

    End Class

    ''' <summary>
    ''' Clase usada por las tareas que recalculan los importes CEC
    ''' </summary>
    <Serializable()> _
    Public Class DatosRecalcularImportes

        ''' <summary>
        ''' Carries the forecast document plus the work and entity to recalculate. This file only
        ''' defines the class, so the CEC tasks that read it lie outside these methods.
        ''' </summary>
        Public doc As DocumentoPrevistos
        Public IDTrabajo As Integer
        ''' <summary>
        ''' Nullable so that 'no project' is Nothing rather than 0. The first constructor never sets
        ''' it, and the second sets it only for IDs above 0.
        ''' </summary>
        Public IDObra As Nullable(Of Integer)
        Public EntityName As String


        Public Sub New(ByVal doc As DocumentoPrevistos, ByVal EntityName As String, ByVal IDTrabajo As Integer)
            Me.doc = doc
            Me.EntityName = EntityName
            Me.IDTrabajo = IDTrabajo
        End Sub

        Public Sub New(ByVal doc As DocumentoPrevistos, ByVal EntityName As String, ByVal IDObra As Integer, ByVal IDTrabajo As Integer)
            Me.doc = doc
            Me.EntityName = EntityName
            ' A zero or negative IDObra leaves the field Nothing, so consumers can test HasValue
            ' instead of comparing with 0.
            If IDObra > 0 Then Me.IDObra = IDObra
            Me.IDTrabajo = IDTrabajo
        End Sub

    End Class


#End Region


    ''' <summary>
    ''' Stops the save with an error when IDPresup has zero length. The message names the budget as
    ''' a required field.
    ''' </summary>
    <Task()> Public Shared Sub ValidarIDPresup(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPresup")) = 0 Then
            ApplicationService.GenerateError("El Presupuesto es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' Same check for the budget work key IDTrabajoPresup.
    ''' </summary>
    <Task()> Public Shared Sub ValidarIDTrabajoPresup(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTrabajoPresup")) = 0 Then
            ApplicationService.GenerateError("El Trabajo es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' Same check for the project key IDObra. Its message refers to the field as the project.
    ''' </summary>
    <Task()> Public Shared Sub ValidarIDObra(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDObra")) = 0 Then
            ApplicationService.GenerateError("El Proyecto es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' Same check for the project work key IDTrabajo.
    ''' </summary>
    <Task()> Public Shared Sub ValidarIDTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTrabajo")) = 0 Then
            ApplicationService.GenerateError("El Trabajo es un dato obligatorio.")
        End If
    End Sub

    ' En base al trabajo / presupuesto debemos configurar el trabajo como facturable
    <Task()> Public Shared Sub EvaluarFacturable(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)

        ' Records without a work key keep whatever Facturable they already had.
        If Length(data("IDTrabajo")) > 0 Then

            Dim tTrabajo As EntityInfoCache(Of ObraTrabajoInfo) = services.GetService(Of EntityInfoCache(Of ObraTrabajoInfo))()
            ' Reads from the service-provided entity cache rather than querying the table each
            ' time.
            Dim trabajo As ObraTrabajoInfo = tTrabajo.GetEntity(data("IDTrabajo"))

            ' tipofacturacion es fijosdengual, por lo que se evalua la propiedad facturable
            If trabajo.TipoFacturacion = enumObraTrabajoTipoFacturacion.FijoSingular Then
                ' Only single fixed-billing work passes on its own Facturable flag. Any other
                ' billing type forces the record to not billable.
                data("Facturable") = trabajo.Facturable
            Else
                data("Facturable") = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rewrites Secuencia for every child row of one budget or project. Runs GetSecuencia first to
    ''' load the rows already ordered by their current Secuencia.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularSecuencia(ByVal data As datosRecalcularSecuencia, ByVal services As ServiceProvider)
        ' Antes de actualizar los precios debemos forzar la generación de las secuencias
        Dim dt As DataTable = ProcessServer.ExecuteTask(Of datosRecalcularSecuencia, DataTable)(AddressOf GetSecuencia, data, services)

        ' A Nothing table, from an unknown Tipo, or an empty one leaves the database untouched.
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            ' Numbers go up in steps of 10 in the loaded order. Rows stored as 5, 7, 40 become 10,
            ' 20, 30, so only their relative order is kept.
            Dim Sec As Integer = 10
            For Each dr As DataRow In dt.Rows
                dr("Secuencia") = Sec : Sec += 10
            Next
            ' Writes the renumbered rows back in one update.
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub

    ''' <summary>
    ''' Sorting by Secuencia is what lets RecalcularSecuencia keep the existing order while
    ''' replacing the values.
    ''' </summary>
    <Task()> Public Shared Function GetSecuencia(ByVal data As datosRecalcularSecuencia, ByVal services As ServiceProvider) As DataTable
        Select Case data.Tipo
            Case TipoSecuencia.PresupTrabajo
                Return New ObraTrabajoPresup().Filter(New NumberFilterItem("IDPresup", data.ID), "Secuencia")
            Case TipoSecuencia.PresupMaterial
                Return New ObraPresupMaterial().Filter(New NumberFilterItem("IDPresup", data.ID), "Secuencia")
            Case TipoSecuencia.PresupMod
                Return New ObraPresupMOD().Filter(New NumberFilterItem("IDPresup", data.ID), "Secuencia")
            Case TipoSecuencia.PresupCentro
                Return New ObraPresupCentro().Filter(New NumberFilterItem("IDPresup", data.ID), "Secuencia")
            Case TipoSecuencia.ObraTrabajo
                Return New ObraTrabajo().Filter(New NumberFilterItem("IDObra", data.ID), "Secuencia")
            Case TipoSecuencia.ObraMaterial
                Return New ObraMaterial().Filter(New NumberFilterItem("IDObra", data.ID), "Secuencia")
            Case TipoSecuencia.ObraMod
                Return New ObraMOD().Filter(New NumberFilterItem("IDObra", data.ID), "Secuencia")
            Case TipoSecuencia.ObraCentro
                Return New ObraCentro().Filter(New NumberFilterItem("IDObra", data.ID), "Secuencia")
            Case Else
                Return Nothing
        End Select
    End Function

#Region "Obtener precios de coste"

    ''' <summary>
    ''' Fills the purchase price and discounts for a budget line (QPresup key) or a forecast line
    ''' (QPrev key), then copies the price into that line's own price field. Lines with neither key
    ''' get quantity 0 and are left unchanged.
    ''' </summary>
    <Task()> Public Shared Sub GetTarifaCompra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim NonMaterial As Boolean = False
        Dim Cantidad As Double = 0

        ' Only budget lines check that IDMaterial is an Articulo. Forecast lines skip this check
        ' and go straight to the tariff.
        If data.Current.ContainsKey("QPresup") Then
            Cantidad = Nz(data.Current("QPresup"), 0)
            ' Si el elemento es distinto a material...
            Dim dtArticulo As DataTable = New Articulo().SelOnPrimaryKey(data.Current("IDMaterial"))
            ' No article row means the budget line is not a material, so nothing is priced.
            If dtArticulo.Rows.Count = 0 Then
                NonMaterial = True
            End If
        ElseIf data.Current.ContainsKey("QPrev") Then
            Cantidad = Nz(data.Current("QPrev"), 0)
        End If

        If Not NonMaterial Then
            ' A line needs both a material and a positive quantity. A quantity of 0 or less leaves
            ' every price field as it was.
            If Length(data.Current("IDMaterial")) > 0 And Cantidad > 0 Then

                ' Obtener tarifa de compra
                If Length(data.Current("IDProveedor")) > 0 Then

                    Dim dataTarifa As New DataCalculoTarifaCompra(data.Current("IDMaterial"), data.Current("IDProveedor"), Cantidad)
                    ' TarifaCompra fills dataTarifa.DatosTarifa in place, and the code below reads
                    ' prices from that object rather than from a return value.
                    ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)(AddressOf ProcesoCompra.TarifaCompra, dataTarifa, services)

                    ' The tariff overwrites price, discounts and valuation unit even when its
                    ' price is 0.
                    data.Current("Precio") = dataTarifa.DatosTarifa.Precio
                    data.Current("Dto1") = dataTarifa.DatosTarifa.Dto1
                    data.Current("Dto2") = dataTarifa.DatosTarifa.Dto2
                    data.Current("Dto3") = dataTarifa.DatosTarifa.Dto3
                    data.Current("UDValoracion") = dataTarifa.DatosTarifa.UDValoracion

                    ' Converts only a positive tariff price, because a zero price has nothing to
                    ' scale.
                    If data.Current("Precio") > 0 Then
                        ' The line's purchase unit is swapped for the tariff's unit only while
                        ' AplicarFactorConversionCoste runs, so the price is scaled from the
                        ' tariff unit. It is then restored, and the line keeps its own unit.
                        Dim StrUDOriginal As String = data.Current("IDUDCompra")
                        If data.Current("IDUDCompra") <> dataTarifa.DatosTarifa.IDUDCompra Then
                            data.Current("IDUDCompra") = dataTarifa.DatosTarifa.IDUDCompra
                        End If
                        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarFactorConversionCoste, data, services)
                        data.Current("IDUDCompra") = StrUDOriginal
                    End If

                ElseIf data.Current("Precio") = 0 Then

                    Dim tArticulo As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
                    ' No supplier and no price yet: falls back to the article's standard price
                    ' from the cache. A price already set is kept as is.
                    Dim infoArt As ArticuloInfo = tArticulo.GetEntity(data.Current("IDMaterial"))
                    data.Current("Precio") = infoArt.PrecioEstandarA

                End If

                ' Only a positive price is copied, into PrecioPresupMatA for budgets or
                ' PrecioPrevMatA for forecasts. A zero leaves the previous line price.
                If data.Current("Precio") > 0 Then
                    If data.Current.ContainsKey("QPresup") Then
                        data.Current.Item("PrecioPresupMatA") = data.Current("Precio")
                    ElseIf data.Current.ContainsKey("QPrev") Then
                        data.Current.Item("PrecioPrevMatA") = data.Current("Precio")
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Scales Precio from the purchase unit to the internal unit when the two differ. Appending
    ''' String.Empty turns a null unit into an empty string so the comparison works, and Option
    ''' Compare Text makes it ignore case.
    ''' </summary>
    <Task()> Public Shared Sub AplicarFactorConversionCoste(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If (data.Current("IDUDInterna") & String.Empty <> data.Current("IDUDCompra") & String.Empty) Then ' Converirlas
            Dim DatosFactor As New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDMaterial"), data.Current("IDUDInterna") & String.Empty, data.Current("IDUDCompra") & String.Empty, True)
            ' For example, Precio 10 and a factor of 12 give 120. A factor of 0 or less leaves
            ' Precio unchanged.
            Dim Factor As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, DatosFactor, services)
            If Factor > 0 Then
                data.Current("Precio") = data.Current("Precio") * Factor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the sale price and sale discounts from the commercial tariff. The quantity comes from
    ''' the first key present among QPresup, QPrev and QReal, and 0 when none is there.
    ''' </summary>
    <Task()> Public Shared Sub GetTarifaCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim Cantidad As Double = 0

        If data.Current.ContainsKey("QPresup") Then
            Cantidad = Nz(data.Current("QPresup"), 0)
        ElseIf data.Current.ContainsKey("QPrev") Then
            Cantidad = Nz(data.Current("QPrev"), 0)
        ElseIf data.Current.ContainsKey("QReal") Then
            Cantidad = Nz(data.Current("QReal"), 0)
        End If

        If Length(data.Current("IDMaterial")) > 0 And Cantidad > 0 Then

            ' Unlike GetTarifaCompra, every line type here must match an Articulo, and no row
            ' means nothing is changed.
            Dim dtArticulo As DataTable = New Articulo().SelOnPrimaryKey(data.Current("IDMaterial"))
            If Not IsNothing(dtArticulo) AndAlso dtArticulo.Rows.Count > 0 Then

                ' Obtener tarifa Comercial
                Dim dataTarifa As New DataCalculoTarifaComercial(data.Current("IDMaterial"), Nz(data.Context("IDCliente"), Nothing), Cantidad, Nz(data.Current("Fecha"), Today))

                Dim dTarifa As DataTarifaComercial = ProcessServer.ExecuteTask(Of DataCalculoTarifaComercial, DataTarifaComercial)(AddressOf ProcesoComercial.TarifaComercial, dataTarifa, services)

                ' Only a positive tariff price replaces PrecioVentaA. A missing tariff or a zero
                ' price keeps the line's current sale price.
                If Not dTarifa Is Nothing AndAlso dTarifa.Precio > 0 Then

                    ' Same swap-and-restore as the purchase path. The tariff's sale unit drives
                    ' the conversion, and then the line's original unit is put back.
                    Dim StrUdOriginal As String = data.Current("IDUDVenta")
                    If data.Current("IDUDVenta") <> dTarifa.IDUDVenta Then
                        data.Current("IDUDVenta") = dTarifa.IDUDVenta
                    End If
                    data.Current("PrecioVentaA") = dTarifa.Precio
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarFactorConversionVenta, data, services)
                    data.Current("IDUDVenta") = StrUdOriginal

                End If

                ' Discounts are taken whenever a tariff object came back, even one with a zero
                ' price. So a zero-price tariff can still reset DtoVenta1 to DtoVenta3.
                If Not dTarifa Is Nothing Then
                    data.Current("DtoVenta1") = dTarifa.Dto1
                    data.Current("DtoVenta2") = dTarifa.Dto2
                    data.Current("DtoVenta3") = dTarifa.Dto3
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sale-side twin of AplicarFactorConversionCoste. It scales PrecioVentaA by the factor from
    ''' the internal unit to IDUDVenta, and only for a positive factor.
    ''' </summary>
    <Task()> Public Shared Sub AplicarFactorConversionVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If (data.Current("IDUDInterna") & String.Empty <> data.Current("IDUDVenta") & String.Empty) Then ' Converirlas
            Dim DatosFactor As New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDMaterial"), data.Current("IDUDInterna") & String.Empty, data.Current("IDUDVenta") & String.Empty, True)
            Dim Factor As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, DatosFactor, services)
            If Factor > 0 Then
                data.Current("PrecioVentaA") = data.Current("PrecioVentaA") * Factor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prices a rental line from CalculoTarifaAlquiler and writes the result into cost, forecast
    ''' and sale price alike.
    ''' </summary>
    <Task()> Public Shared Sub GetTarifaAlquiler(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim IDMaterial As String = String.Empty
        ' Accepts either IDMaterial or IDArticulo as the item key. With neither, an empty code is
        ' passed to the tariff.
        If data.Current.ContainsKey("IDMaterial") Then
            IDMaterial = data.Current("IDMaterial") & String.Empty
        ElseIf data.Current.ContainsKey("IDArticulo") Then
            IDMaterial = data.Current("IDArticulo") & String.Empty
        End If

        ' Project and quantity come from the line, while customer and date come from the rule
        ' context.
        Dim DT As New CalculoTarifaAlquiler.DataCalculoTarifaAlquiler(data.Current("IDObra"), IDMaterial, data.Context("IDCliente"), data.Current("Cantidad"), data.Context("Fecha"))
        ' TarifaAlquiler fills DT.DatosTarifa in place, and all values below are read from it.
        ProcessServer.ExecuteTask(Of CalculoTarifaAlquiler.DataCalculoTarifaAlquiler)(AddressOf CalculoTarifaAlquiler.TarifaAlquiler, DT, services)

        ' There is no positive-price check here, unlike the purchase and sales tariffs, so a zero
        ' tariff price overwrites whatever was there.
        data.Current("Precio") = DT.DatosTarifa.Precio


        data.Current("PrecioPrevMatA") = DT.DatosTarifa.Precio


        ' The rental price is used as both cost and sale price, so before discounts the margin
        ' between them starts at zero.
        data.Current("PrecioVentaA") = DT.DatosTarifa.Precio


        data.Current("Dto1") = DT.DatosTarifa.Dto1
        data.Current("Dto2") = DT.DatosTarifa.Dto2
        data.Current("Dto3") = DT.DatosTarifa.Dto3
        data.Current("UdValoracion") = DT.DatosTarifa.UDValoracion
        data.Current("SeguimientoTarifa") = DT.DatosTarifa.SeguimientoTarifa
    End Sub

    ''' <summary>
    ''' Runs HoraCategoria.ObtenerPrecioHoraCategoria on the record but keeps earlier non-zero
    ''' values that the call would blank. Every saved value is put back only when the call left it
    ''' at zero.
    ''' </summary>
    <Task()> Public Shared Sub GetPrecioHoraCategoria(ByVal Data As IPropertyAccessor, ByVal services As ServiceProvider)

        ' An unknown category skips the lookup and leaves all rates untouched.
        Dim dtCategoria As DataTable = New Categoria().SelOnPrimaryKey(Data("IDCategoria"))
        If Not IsNothing(dtCategoria) AndAlso dtCategoria.Rows.Count > 0 Then

            Dim PrecioVentaA As Double = Nz(Data("PrecioVentaA"), 0)

            Dim PresupModificado As Boolean
            Dim TasaPresupModA As Double
            ' The flag records only that the key exists, so a record with no TasaPresupModA key is
            ' never written below.
            If Data.ContainsKey("TasaPresupModA") Then
                PresupModificado = True
                TasaPresupModA = Nz(Data("TasaPresupModA"), 0)
            End If
            Dim PrevModificado As Boolean
            Dim TasaPrevModA As Double
            If Data.ContainsKey("TasaPrevModA") Then
                PrevModificado = True
                TasaPrevModA = Nz(Data("TasaPrevModA"), 0)
            End If
            Dim RealModificado As Boolean
            Dim TasaRealModA As Double
            If Data.ContainsKey("TasaRealModA") Then
                RealModificado = True
                TasaRealModA = Nz(Data("TasaRealModA"), 0)
            End If
            ' This call can overwrite the rates and PrecioVentaA, which is why they were saved
            ' first.
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf HoraCategoria.ObtenerPrecioHoraCategoria, Data, services)

            ' For example, a saved TasaPrevModA of 25 is restored if the lookup returned 0. A
            ' lookup result of 30 is kept.
            If PresupModificado AndAlso Nz(Data("TasaPresupModA"), 0) = 0 Then Data("TasaPresupModA") = TasaPresupModA
            If PrevModificado AndAlso Nz(Data("TasaPrevModA"), 0) = 0 Then Data("TasaPrevModA") = TasaPrevModA
            If RealModificado AndAlso Nz(Data("TasaRealModA"), 0) = 0 Then Data("TasaRealModA") = TasaRealModA

            ' Restores the sale price the same way, but without a key check, so the record must
            ' expose PrecioVentaA.
            If Data("PrecioVentaA") = 0 Then Data("PrecioVentaA") = PrecioVentaA

        End If

    End Sub

#End Region

#Region "Control de fechas"

    ''' <summary>
    ''' The check runs only when FechaFin is set. Equal dates pass, and an end before the start
    ''' raises the error.
    ''' </summary>
    <Task()> Public Shared Sub ValidaFechas(ByVal current As IPropertyAccessor, ByVal service As ServiceProvider)
        If Length(current("FechaFin")) > 0 Then
            If current("FechaFin") < current("FechaInicio") Then
                ApplicationService.GenerateError("La Fecha Final ha de ser mayor o igual que la Fecha Inicial.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the context carries both header date keys. Only the work's start date is
    ''' compared with the header dates.
    ''' </summary>
    <Task()> Public Shared Sub ValidaFechasTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If data.Context.ContainsKey("FechaIniCab") AndAlso data.Context.ContainsKey("FechaFinCab") Then
            ' An empty end date or Date.MinValue is treated as 'no end date', so the
            ' start-versus-end check is skipped.
            If Length(data.Current("FechaFin")) > 0 AndAlso data.Current("FechaFin") <> Date.MinValue Then
                ' With an end date set, a missing start date is an error too, not just a start
                ' that falls after the end.
                If Length(data.Current("FechaInicio")) = 0 OrElse data.Current("FechaInicio") > data.Current("FechaFin") Then
                    ApplicationService.GenerateError("La Fecha Inicial ha de ser menor o igual que la Fecha Final.")
                End If
            End If
            If data.Context.ContainsKey("FechaIniCab") AndAlso Length(data.Context("FechaIniCab")) > 0 Then
                ' A start before the project start is rejected. An empty header start skips this
                ' check.
                If data.Current("FechaInicio") < data.Context("FechaIniCab") Then
                    ApplicationService.GenerateError("La Fecha Inicio de un trabajo ha de ser mayor o igual que la Fecha Inicial del Proyecto.")
                End If
            End If
            If data.Context.ContainsKey("FechaFinCab") AndAlso Length(data.Context("FechaFinCab")) > 0 Then
                ' A start after the project end is rejected. The work's own end date is not
                ' compared with the header end.
                If data.Current("FechaInicio") > data.Context("FechaFinCab") Then
                    ApplicationService.GenerateError("La Fecha Inicio de un trabajo ha de ser menor o igual que la Fecha Final del Proyecto.")
                End If
            End If
        End If
    End Sub

#End Region

#Region "Calcular Importes/Precios"

    ''' <summary>
    ''' Writes cost, sale and margin (or due-date base, VAT and total) back into data.Current for
    ''' the chosen TipoImporte. The numbers come from the snapshot taken when data was built.
    ''' HitosEnMonedaCliente and Factor are not set by the constructor and must be assigned first.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporte(ByVal data As DatosCalcularImporte, ByVal services As ServiceProvider)

        'Siempre actualizamos importes, recalculamos margen y precio venta
        Dim ImporteVentaA As Double
        Dim ImporteA As Double


        ' This rounding applies to the prices in data.Current. The data.Precio and
        ' data.PrecioVentaA fields used below keep their values from construction.
        If data.HitosEnMonedaCliente Then
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf RedondeoPreciosHitosMonedaCliente, data.Current, services)
        Else
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf RedondeoPreciosA, data.Current, services)
        End If

        ' Sale amount, for example PrecioVentaA 12, Cantidad 10, UDValoracion 1, DtoVenta1 10
        ' gives 120 minus 12, which is 108. UDValoracion is an Integer, so the unit-dividing
        ' constructor is chosen.
        Dim DatosDtoVenta As New datosAplicarDtos(data.PrecioVentaA, data.Cantidad, data.UDValoracion, data.DtoVenta1, data.DtoVenta2, data.DtoVenta3)
        ImporteVentaA = ProcessServer.ExecuteTask(Of datosAplicarDtos, Double)(AddressOf AplicarDtos, DatosDtoVenta, services)

        ' Cost amount with the same quantity and unit but the purchase price and Dto1 to Dto3.
        Dim datosDto As New datosAplicarDtos(data.Precio, data.Cantidad, data.UDValoracion, data.Dto1, data.Dto2, data.Dto3)
        ImporteA = ProcessServer.ExecuteTask(Of datosAplicarDtos, Double)(AddressOf AplicarDtos, datosDto, services)
        Select Case data.TipoImporte

            Case enumTipoImporte.enumPresupuesto

                data.Current("ImpPresupMatA") = ImporteA
                data.Current("ImpPresupMatVentaA") = ImporteVentaA
                ' Puts the snapshot sale price back into the record, replacing the value
                ' RedondeoPreciosA just rounded there.
                data.Current("PrecioVentaA") = data.PrecioVentaA

                ' The margin is built from the amounts just written, before the final rounding
                ' step, so it uses unrounded figures.
                Dim datosMarg2 As New DatosCalculoMargen(Nz(data.Current("ImpPresupMatVentaA"), 0), Nz(data.Current("ImpPresupMatA"), 0))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of DatosCalculoMargen, Double)(AddressOf CalcularMargen, datosMarg2, services)

            Case enumTipoImporte.enumPrevisto

                data.Current("ImpPrevMatA") = ImporteA
                data.Current("ImpPrevMatVentaA") = ImporteVentaA
                data.Current("PrecioVentaA") = data.PrecioVentaA

                Dim datosMarg As New DatosCalculoMargen(Nz(data.Current("ImpPrevMatVentaA"), 0), Nz(data.Current("ImpPrevMatA"), 0))
                data.Current("MargenPrev") = ProcessServer.ExecuteTask(Of DatosCalculoMargen, Double)(AddressOf CalcularMargen, datosMarg, services)

            Case enumTipoImporte.enumControl

                ' Actual-cost rows get only a cost amount, with no sale amount and no margin.
                data.Current("ImpRealMatA") = ImporteA

            Case enumTipoImporte.enumHitos

                ' Client-currency due dates write the plain amounts. RedondeoImportesMonedaCliente
                ' then derives the A and B versions from them.
                If data.HitosEnMonedaCliente Then
                    data.Current("ImpVencimiento") = ImporteA
                    ' For example, a base of 100 and Factor 0.21 give VAT 21 and total 121.
                    data.Current("ImpIva") = data.Current("ImpVencimiento") * data.Factor
                    data.Current("ImpTotal") = data.Current("ImpVencimiento") + data.Current("ImpIva")
                Else
                    data.Current("ImpVencimientoA") = ImporteA
                    ' A-currency due dates write the A amounts. RedondeoImportesA then derives the
                    ' client and B versions from them using CambioA and CambioB.
                    data.Current("ImpIvaA") = data.Current("ImpVencimientoA") * data.Factor
                    data.Current("ImpTotalA") = data.Current("ImpVencimientoA") + data.Current("ImpIvaA")
                End If

        End Select


        If data.HitosEnMonedaCliente Then
            ' Rounding runs after all writes so the margin and VAT steps work on full-precision
            ' values.
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf RedondeoImportesMonedaCliente, data.Current, services)
        Else
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf RedondeoImportesA, data.Current, services)
        End If


    End Sub


    ''' <summary>
    ''' Leaves the margin arithmetic to AplicarMargen. The datosCalculoPrecioVenta instance is
    ''' passed as its datosAplicarMargen base.
    ''' </summary>
    <Task()> Public Shared Sub CalcularPrecioVenta(ByVal data As datosCalculoPrecioVenta, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of datosAplicarMargen)(AddressOf AplicarMargen, data, services)
    End Sub

    ''' <summary>
    ''' The amount is quantity per valuation unit, times price, times time factor, with the three
    ''' discounts applied one after another. For example, Cantidad 10, UDValoracion 1, Precio 5 give
    ''' 50, then 10% gives 45, then 10% gives 40.5. Two 10% discounts take 19%, not 20%.
    ''' </summary>
    <Task()> Public Shared Function AplicarDtos(ByVal data As datosAplicarDtos, ByVal services As ServiceProvider) As Double
        Dim Importe As Double
        Dim DescuentoA As Double

        ' UDValoracion scales the quantity: Cantidad 250 with UDValoracion 100 and Precio 8 gives
        ' 20. The constructors never leave it at 0. Nothing is rounded here.
        Importe = (data.Cantidad / data.UDValoracion) * data.Precio * data.QTiempo

        ' Each percentage applies to the amount left after the previous discount. No range check
        ' is made, so 100 clears the amount and a negative value raises it.
        DescuentoA = Importe * data.Dto1 / 100
        Importe -= DescuentoA

        DescuentoA = Importe * data.Dto2 / 100
        Importe -= DescuentoA

        DescuentoA = Importe * data.Dto3 / 100
        Importe -= DescuentoA

        Return Importe
    End Function

    ''' <summary>
    ''' Treats the client-currency PrecioVto as the source. The A and B prices are the rounded
    ''' client price times CambioA and CambioB. Records without PrecioVto are left alone.
    ''' </summary>
    <Task()> Public Shared Sub RedondeoPreciosHitosMonedaCliente(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)

        Dim Info As MonedaCache = services.GetService(Of MonedaCache)()

        Dim monedaCliente As MonedaInfo = Info.GetMoneda(data("IDMoneda"))
        Dim monedaA As MonedaInfo = Info.MonedaA
        Dim monedaB As MonedaInfo = Info.MonedaB


        If data.ContainsKey("PrecioVto") Then
            ' For example, 10.456 with 2 client decimals gives 10.46. Times CambioA 1.1 that is
            ' 11.506, which becomes 11.51 with 2 A decimals.
            data("PrecioVto") = xRound(Nz(data("PrecioVto"), 0), monedaCliente.NDecimalesPrecio)
            ' Reads back the client price already rounded on the line above, so A and B are
            ' derived from the stored value.
            data("PrecioVtoA") = xRound(data("PrecioVto") * data("CambioA"), monedaA.NDecimalesPrecio)
            data("PrecioVtoB") = xRound(data("PrecioVto") * data("CambioB"), monedaB.NDecimalesPrecio)
        End If


    End Sub

    ''' <summary>
    ''' Amount twin of RedondeoPreciosHitosMonedaCliente. The three client amounts are rounded
    ''' first, then each is converted to A and B.
    ''' </summary>
    <Task()> Public Shared Sub RedondeoImportesMonedaCliente(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)

        Dim Info As MonedaCache = services.GetService(Of MonedaCache)()

        Dim monedaCliente As MonedaInfo = Info.GetMoneda(data("IDMoneda"))
        Dim monedaA As MonedaInfo = Info.MonedaA
        Dim monedaB As MonedaInfo = Info.MonedaB

        ' ImpVencimiento is the guard, and the VAT and total keys are assumed to be there with it.
        If data.ContainsKey("ImpVencimiento") Then

            data("ImpVencimiento") = xRound(Nz(data("ImpVencimiento"), 0), monedaCliente.NDecimalesImporte)
            data("ImpVencimientoA") = xRound(data("ImpVencimiento") * data("CambioA"), monedaA.NDecimalesImporte)
            data("ImpVencimientoB") = xRound(data("ImpVencimiento") * data("CambioB"), monedaB.NDecimalesImporte)

            data("ImpIva") = xRound(Nz(data("ImpIva"), 0), monedaCliente.NDecimalesImporte)
            data("ImpIvaA") = xRound(data("ImpIva") * data("CambioA"), monedaA.NDecimalesImporte)
            data("ImpIvaB") = xRound(data("ImpIva") * data("CambioB"), monedaB.NDecimalesImporte)

            ' The total is converted on its own rather than summed from the converted parts, so
            ' ImpTotalA can differ from ImpVencimientoA plus ImpIvaA by a rounding unit.
            data("ImpTotal") = xRound(Nz(data("ImpTotal"), 0), monedaCliente.NDecimalesImporte)
            data("ImpTotalA") = xRound(data("ImpTotal") * data("CambioA"), monedaA.NDecimalesImporte)
            data("ImpTotalB") = xRound(data("ImpTotal") * data("CambioB"), monedaB.NDecimalesImporte)

        End If


    End Sub

    ''' <summary>
    ''' Prices are rounded before amounts because RedondeoImportesA may read PrecioVto-related
    ''' values. This runs both steps in that order for callers.
    ''' </summary>
    <Task()> Public Shared Sub RedondeoPreciosImportesA(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf RedondeoPreciosA, data, services)
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf RedondeoImportesA, data, services)
    End Sub

    <Task()> Public Shared Sub RedondeoPreciosA(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        'redondeo las propiedades en moneda A en destino y a las demas en fuente ( X con los decimales de la moneda donde estan)
        Dim Info As MonedaCache = services.GetService(Of MonedaCache)()

        ' Every A-suffixed price uses the A currency's price decimals.
        Dim monedaA As MonedaInfo = Info.MonedaA
        ' Set only in the PrecioVtoA branch. There it holds the record's own currency as of
        ' FechaVencimiento, not Info.MonedaB.
        Dim monedaB As MonedaInfo


        ' Each price is rounded only when its key exists, so the same task serves budget,
        ' forecast, actual and due-date records. A null becomes 0.
        If data.ContainsKey("PrecioPresupMatA") Then
            data("PrecioPresupMatA") = xRound(Nz(data("PrecioPresupMatA"), 0), monedaA.NDecimalesPrecio)
        End If
        If data.ContainsKey("PrecioVentaA") Then
            data("PrecioVentaA") = xRound(Nz(data("PrecioVentaA"), 0), monedaA.NDecimalesPrecio)
        End If


        If data.ContainsKey("PrecioPrevMatA") Then
            data("PrecioPrevMatA") = xRound(Nz(data("PrecioPrevMatA"), 0), monedaA.NDecimalesPrecio)
        End If

        If data.ContainsKey("PrecioRealMatA") Then
            data("PrecioRealMatA") = xRound(Nz(data("PrecioRealMatA"), 0), monedaA.NDecimalesPrecio)
        End If

        ' Here the A price is the source. Client price is A divided by CambioA in the record
        ' currency's decimals, and B is the client price times CambioB.
        If data.ContainsKey("PrecioVtoA") Then
            data("PrecioVtoA") = xRound(Nz(data("PrecioVtoA"), 0), monedaA.NDecimalesPrecio)
            ' A null due date uses today's currency data. Only its decimal count is used, while
            ' the rate comes from CambioA on the record.
            monedaB = Info.GetMoneda(data("IDMoneda"), Nz(data("FechaVencimiento"), Today))
            ' A zero CambioA sets the client price to 0 instead of dividing, and so B becomes 0 as
            ' well.
            If (data("CambioA") <> 0) Then
                data("PrecioVto") = xRound(Nz(data("PrecioVtoA"), 0) / data("CambioA"), monedaB.NDecimalesPrecio)
            Else
                data("PrecioVto") = 0
            End If
            ' For example, PrecioVtoA 50 with CambioA 0.5 gives a client price of 100, and with
            ' CambioB 2 that gives B 200.
            data("PrecioVtoB") = xRound(Nz(data("PrecioVto"), 0) * data("CambioB"), Info.MonedaB.NDecimalesPrecio)
        End If

        ' These three prices have no client or B versions, so they are only rounded in A.
        If data.ContainsKey("PrecioViviendaA") Then
            data("PrecioViviendaA") = xRound(Nz(data("PrecioViviendaA"), 0), monedaA.NDecimalesPrecio)
        End If
        If data.ContainsKey("PrecioGarajeA") Then
            data("PrecioGarajeA") = xRound(Nz(data("PrecioGarajeA"), 0), monedaA.NDecimalesPrecio)
        End If
        If data.ContainsKey("PrecioTrasteroA") Then
            data("PrecioTrasteroA") = xRound(Nz(data("PrecioTrasteroA"), 0), monedaA.NDecimalesPrecio)
        End If

    End Sub

    ''' <summary>
    ''' Rounds every known A amount to the A currency's amount decimals, each only if its key is
    ''' present, so one task serves every entity. Nz writes null amounts back as 0. Some keys are
    ''' checked more than once, and each pass uses the same decimals.
    ''' </summary>
    <Task()> Public Shared Sub RedondeoImportesA(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)

        Dim Info As MonedaCache = services.GetService(Of MonedaCache)()

        Dim monedaA As MonedaInfo = Info.MonedaA

        ' Budget totals come first: overall, per work, and per quantity, each with a cost and a
        ' sale version.
        If data.ContainsKey("ImpPresupA") Then
            data("ImpPresupA") = xRound(Nz(data("ImpPresupA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupVentaA") Then
            data("ImpPresupVentaA") = xRound(Nz(data("ImpPresupVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQTrabajoA") Then
            data("ImpPresupQTrabajoA") = xRound(Nz(data("ImpPresupQTrabajoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQTrabajoVentaA") Then
            data("ImpPresupQTrabajoVentaA") = xRound(Nz(data("ImpPresupQTrabajoVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpQPresupA") Then
            data("ImpQPresupA") = xRound(Nz(data("ImpQPresupA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpQPresupVentaA") Then
            data("ImpQPresupVentaA") = xRound(Nz(data("ImpQPresupVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupMatA") Then
            data("ImpPresupMatA") = xRound(Nz(data("ImpPresupMatA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupModA") Then
            data("ImpPresupModA") = xRound(Nz(data("ImpPresupModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupCentrosA") Then
            data("ImpPresupCentrosA") = xRound(Nz(data("ImpPresupCentrosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupGastosA") Then
            data("ImpPresupGastosA") = xRound(Nz(data("ImpPresupGastosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupVariosA") Then
            data("ImpPresupVariosA") = xRound(Nz(data("ImpPresupVariosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupTrabajoA") Then
            data("ImpPresupTrabajoA") = xRound(Nz(data("ImpPresupTrabajoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupMatVentaA") Then
            data("ImpPresupMatVentaA") = xRound(Nz(data("ImpPresupMatVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupModVentaA") Then
            data("ImpPresupModVentaA") = xRound(Nz(data("ImpPresupModVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupCentrosVentaA") Then
            data("ImpPresupCentrosVentaA") = xRound(Nz(data("ImpPresupCentrosVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupGastosVentaA") Then
            data("ImpPresupGastosVentaA") = xRound(Nz(data("ImpPresupGastosVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupVariosVentaA") Then
            data("ImpPresupVariosVentaA") = xRound(Nz(data("ImpPresupVariosVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupTrabajoVentaA") Then
            data("ImpPresupTrabajoVentaA") = xRound(Nz(data("ImpPresupTrabajoVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        ' Per-quantity budget amounts by kind: material, labour, centres, expenses, miscellaneous
        ' and work.
        If data.ContainsKey("ImpPresupQMatA") Then
            data("ImpPresupQMatA") = xRound(Nz(data("ImpPresupQMatA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQModA") Then
            data("ImpPresupQModA") = xRound(Nz(data("ImpPresupQModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQCentrosA") Then
            data("ImpPresupQCentrosA") = xRound(Nz(data("ImpPresupQCentrosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQGastosA") Then
            data("ImpPresupQGastosA") = xRound(Nz(data("ImpPresupQGastosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQVariosA") Then
            data("ImpPresupQVariosA") = xRound(Nz(data("ImpPresupQVariosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQTrabajoA") Then
            data("ImpPresupQTrabajoA") = xRound(Nz(data("ImpPresupQTrabajoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQMatVentaA") Then
            data("ImpPresupQMatVentaA") = xRound(Nz(data("ImpPresupQMatVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQModVentaA") Then
            data("ImpPresupQModVentaA") = xRound(Nz(data("ImpPresupQModVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQCentrosVentaA") Then
            data("ImpPresupQCentrosVentaA") = xRound(Nz(data("ImpPresupQCentrosVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQGastosVentaA") Then
            data("ImpPresupQGastosVentaA") = xRound(Nz(data("ImpPresupQGastosVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQVariosVentaA") Then
            data("ImpPresupQVariosVentaA") = xRound(Nz(data("ImpPresupQVariosVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupQTrabajoVentaA") Then
            data("ImpPresupQTrabajoVentaA") = xRound(Nz(data("ImpPresupQTrabajoVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        ' Budget amounts keyed by single-item names such as ImpPresupCentroA and ImpPresupGastoA.
        ' These sit beside the plural names used above.
        If data.ContainsKey("ImpPresupMatA") Then
            data("ImpPresupMatA") = xRound(Nz(data("ImpPresupMatA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupMatVentaA") Then
            data("ImpPresupMatVentaA") = xRound(Nz(data("ImpPresupMatVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupModA") Then
            data("ImpPresupModA") = xRound(Nz(data("ImpPresupModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupModVentaA") Then
            data("ImpPresupModVentaA") = xRound(Nz(data("ImpPresupModVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupCentroA") Then
            data("ImpPresupCentroA") = xRound(Nz(data("ImpPresupCentroA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupCentroVentaA") Then
            data("ImpPresupCentroVentaA") = xRound(Nz(data("ImpPresupCentroVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupGastoA") Then
            data("ImpPresupGastoA") = xRound(Nz(data("ImpPresupGastoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupGastoVentaA") Then
            data("ImpPresupGastoVentaA") = xRound(Nz(data("ImpPresupGastoVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupVariosA") Then
            data("ImpPresupVariosA") = xRound(Nz(data("ImpPresupVariosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPresupVariosVentaA") Then
            data("ImpPresupVariosVentaA") = xRound(Nz(data("ImpPresupVariosVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        ' Overall forecast, actual and invoiced amounts of the record.
        If data.ContainsKey("ImpPrevA") Then
            data("ImpPrevA") = xRound(Nz(data("ImpPrevA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevVentaA") Then
            data("ImpPrevVentaA") = xRound(Nz(data("ImpPrevVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpRealA") Then
            data("ImpRealA") = xRound(Nz(data("ImpRealA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactA") Then
            data("ImpFactA") = xRound(Nz(data("ImpFactA"), 0), monedaA.NDecimalesImporte)
        End If
        ' Total and Iva have no A suffix but are still rounded to the A currency's decimals.
        If data.ContainsKey("Total") Then
            data("Total") = xRound(Nz(data("Total"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("Iva") Then
            data("Iva") = xRound(Nz(data("Iva"), 0), monedaA.NDecimalesImporte)
        End If

        ' Forecast amounts by kind, each with cost, sale and per-quantity versions.
        If data.ContainsKey("ImpPrevMatA") Then
            data("ImpPrevMatA") = xRound(Nz(data("ImpPrevMatA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevMatVentaA") Then
            data("ImpPrevMatVentaA") = xRound(Nz(data("ImpPrevMatVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevQMatA") Then
            data("ImpPrevQMatA") = xRound(Nz(data("ImpPrevQMatA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevQMatVentaA") Then
            data("ImpPrevQMatVentaA") = xRound(Nz(data("ImpPrevQMatVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevModA") Then
            data("ImpPrevModA") = xRound(Nz(data("ImpPrevModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevModVentaA") Then
            data("ImpPrevModVentaA") = xRound(Nz(data("ImpPrevModVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevQModA") Then
            data("ImpPrevQModA") = xRound(Nz(data("ImpPrevQModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevQModVentaA") Then
            data("ImpPrevQModVentaA") = xRound(Nz(data("ImpPrevQModVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevCentrosA") Then
            data("ImpPrevCentrosA") = xRound(Nz(data("ImpPrevCentrosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevCentrosVentaA") Then
            data("ImpPrevCentrosVentaA") = xRound(Nz(data("ImpPrevCentrosVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevQCentrosA") Then
            data("ImpPrevQCentrosA") = xRound(Nz(data("ImpPrevQCentrosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevQCentrosVentaA") Then
            data("ImpPrevQCentrosVentaA") = xRound(Nz(data("ImpPrevQCentrosVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevGastosA") Then
            data("ImpPrevGastosA") = xRound(Nz(data("ImpPrevGastosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevGastosVentaA") Then
            data("ImpPrevGastosVentaA") = xRound(Nz(data("ImpPrevGastosVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevQGastosA") Then
            data("ImpPrevQGastosA") = xRound(Nz(data("ImpPrevQGastosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevQGastosVentaA") Then
            data("ImpPrevQGastosVentaA") = xRound(Nz(data("ImpPrevQGastosVentaA"), 0), monedaA.NDecimalesImporte)
        End If


        If data.ContainsKey("ImpPrevVariosA") Then
            data("ImpPrevVariosA") = xRound(Nz(data("ImpPrevVariosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevVariosVentaA") Then
            data("ImpPrevVariosVentaA") = xRound(Nz(data("ImpPrevVariosVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevQVariosA") Then
            data("ImpPrevQVariosA") = xRound(Nz(data("ImpPrevQVariosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevQVariosVentaA") Then
            data("ImpPrevQVariosVentaA") = xRound(Nz(data("ImpPrevQVariosVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevTrabajoA") Then
            data("ImpPrevTrabajoA") = xRound(Nz(data("ImpPrevTrabajoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevTrabajoVentaA") Then
            data("ImpPrevTrabajoVentaA") = xRound(Nz(data("ImpPrevTrabajoVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevQTrabajoA") Then
            data("ImpPrevQTrabajoA") = xRound(Nz(data("ImpPrevQTrabajoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevQTrabajoVentaA") Then
            data("ImpPrevQTrabajoVentaA") = xRound(Nz(data("ImpPrevQTrabajoVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        ' Actual cost by kind. These have no sale version.
        If data.ContainsKey("ImpRealMatA") Then
            data("ImpRealMatA") = xRound(Nz(data("ImpRealMatA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpRealModA") Then
            data("ImpRealModA") = xRound(Nz(data("ImpRealModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpRealCentroA") Then
            data("ImpRealCentroA") = xRound(Nz(data("ImpRealCentroA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpRealGastoA") Then
            data("ImpRealGastoA") = xRound(Nz(data("ImpRealGastoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpRealVariosA") Then
            data("ImpRealVariosA") = xRound(Nz(data("ImpRealVariosA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpRealTrabajoA") Then
            data("ImpRealTrabajoA") = xRound(Nz(data("ImpRealTrabajoA"), 0), monedaA.NDecimalesImporte)
        End If


        ' Invoiced amounts by kind.
        If data.ContainsKey("ImpFactMatA") Then
            data("ImpFactMatA") = xRound(Nz(data("ImpFactMatA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactModA") Then
            data("ImpFactModA") = xRound(Nz(data("ImpFactModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactCentroA") Then
            data("ImpFactCentroA") = xRound(Nz(data("ImpFactCentroA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactGastoA") Then
            data("ImpFactGastoA") = xRound(Nz(data("ImpFactGastoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactVariosA") Then
            data("ImpFactVariosA") = xRound(Nz(data("ImpFactVariosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactTrabajoA") Then
            data("ImpFactTrabajoA") = xRound(Nz(data("ImpFactTrabajoA"), 0), monedaA.NDecimalesImporte)
        End If


        ' The forecast, actual and invoiced amounts appear again grouped by kind, with the
        ' single-item names such as ImpPrevCentroA and ImpPrevGastoA.
        If data.ContainsKey("ImpPrevMatA") Then
            data("ImpPrevMatA") = xRound(Nz(data("ImpPrevMatA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevMatVentaA") Then
            data("ImpPrevMatVentaA") = xRound(Nz(data("ImpPrevMatVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpRealMatA") Then
            data("ImpRealMatA") = xRound(Nz(data("ImpRealMatA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpFactMatA") Then
            data("ImpFactMatA") = xRound(Nz(data("ImpFactMatA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevModA") Then
            data("ImpPrevModA") = xRound(Nz(data("ImpPrevModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevModVentaA") Then
            data("ImpPrevModVentaA") = xRound(Nz(data("ImpPrevModVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpRealModA") Then
            data("ImpRealModA") = xRound(Nz(data("ImpRealModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactModA") Then
            data("ImpFactModA") = xRound(Nz(data("ImpFactModA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevCentroA") Then
            data("ImpPrevCentroA") = xRound(Nz(data("ImpPrevCentroA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevCentroVentaA") Then
            data("ImpPrevCentroVentaA") = xRound(Nz(data("ImpPrevCentroVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpRealCentroA") Then
            data("ImpRealCentroA") = xRound(Nz(data("ImpRealCentroA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactCentroA") Then
            data("ImpFactCentroA") = xRound(Nz(data("ImpFactCentroA"), 0), monedaA.NDecimalesImporte)
        End If


        If data.ContainsKey("ImpPrevGastoA") Then
            data("ImpPrevGastoA") = xRound(Nz(data("ImpPrevGastoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevGastoVentaA") Then
            data("ImpPrevGastoVentaA") = xRound(Nz(data("ImpPrevGastoVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpRealGastoA") Then
            data("ImpRealGastoA") = xRound(Nz(data("ImpRealGastoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactGastoA") Then
            data("ImpFactGastoA") = xRound(Nz(data("ImpFactGastoA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpPrevVariosA") Then
            data("ImpPrevVariosA") = xRound(Nz(data("ImpPrevVariosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpPrevVariosVentaA") Then
            data("ImpPrevVariosVentaA") = xRound(Nz(data("ImpPrevVariosVentaA"), 0), monedaA.NDecimalesImporte)
        End If

        If data.ContainsKey("ImpRealVariosA") Then
            data("ImpRealVariosA") = xRound(Nz(data("ImpRealVariosA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactVariosA") Then
            data("ImpFactVariosA") = xRound(Nz(data("ImpFactVariosA"), 0), monedaA.NDecimalesImporte)
        End If


        If data.ContainsKey("ImpRealMatA") Then
            data("ImpRealMatA") = xRound(Nz(data("ImpRealMatA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpRealModA") Then
            data("ImpRealModA") = xRound(Nz(data("ImpRealModA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpRealCentroA") Then
            data("ImpRealCentroA") = xRound(Nz(data("ImpRealCentroA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpRealGastoA") Then
            data("ImpRealGastoA") = xRound(Nz(data("ImpRealGastoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpFactGastoA") Then
            data("ImpFactGastoA") = xRound(Nz(data("ImpFactGastoA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("ImpRealVariosA") Then
            data("ImpRealVariosA") = xRound(Nz(data("ImpRealVariosA"), 0), monedaA.NDecimalesImporte)
        End If

        ' Grand totals for forecast, actual and invoiced values.
        If data.ContainsKey("TotalPrevA") Then
            data("TotalPrevA") = xRound(Nz(data("TotalPrevA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("TotalPrevVentaA") Then
            data("TotalPrevVentaA") = xRound(Nz(data("TotalPrevVentaA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("TotalRealA") Then
            data("TotalRealA") = xRound(Nz(data("TotalRealA"), 0), monedaA.NDecimalesImporte)
        End If
        If data.ContainsKey("TotalFactA") Then
            data("TotalFactA") = xRound(Nz(data("TotalFactA"), 0), monedaA.NDecimalesImporte)
        End If

        ' The A amounts are the source here. The client amounts are A divided by CambioA,
        ' using the currency as of FechaVencimiento, and B is derived from the client amounts.
        ' ImpIvaA and ImpTotalA are rounded only when the row also has ImpVencimientoA.
        ' Only a row in a currency of its own (a due date) has amounts to convert: a labour line has none.
        If data.ContainsKey("ImpVencimientoA") AndAlso data.ContainsKey("IDMoneda") Then

            ' The A values are rounded before conversion, so the client amounts are worked out
            ' from the stored A figures.
            data("ImpVencimientoA") = xRound(Nz(data("ImpVencimientoA"), 0), monedaA.NDecimalesImporte)
            data("ImpIvaA") = xRound(Nz(data("ImpIvaA"), 0), monedaA.NDecimalesImporte)
            data("ImpTotalA") = xRound(Nz(data("ImpTotalA"), 0), monedaA.NDecimalesImporte)

            ' A null due date uses today. Only the decimal count of this currency is used, and the
            ' rate comes from CambioA on the record.
            Dim moneda As MonedaInfo = Info.GetMoneda(data("IDMoneda"), Nz(data("FechaVencimiento"), Today))

            'Si la fecha vencimiento es distinta entonces tomamos el cambio de esa fecha
            If (data("CambioA") <> 0) Then
                ' For example, ImpVencimientoA 100 with CambioA 0.5 gives an ImpVencimiento of
                ' 200. The VAT and total are converted the same way, each on its own.
                data("ImpVencimiento") = xRound(Nz(data("ImpVencimientoA"), 0) / data("CambioA"), moneda.NDecimalesImporte)
                data("ImpIva") = xRound(Nz(data("ImpIvaA"), 0) / data("CambioA"), moneda.NDecimalesImporte)
                data("ImpTotal") = xRound(Nz(data("ImpTotalA"), 0) / data("CambioA"), moneda.NDecimalesImporte)
            Else
                ' A zero rate zeroes the client amounts, which in turn makes every B amount 0.
                data("ImpVencimiento") = 0
                data("ImpIva") = 0
                data("ImpTotal") = 0
            End If

            Dim monedaB As MonedaInfo = Info.MonedaB

            ' B is worked from the rounded client amount, not from A. For example, a client amount
            ' of 200 with CambioB 2 gives 400.
            data("ImpVencimientoB") = xRound(Nz(data("ImpVencimiento"), 0) * data("CambioB"), monedaB.NDecimalesImporte)
            data("ImpIvaB") = xRound(Nz(data("ImpIva"), 0) * data("CambioB"), monedaB.NDecimalesImporte)
            data("ImpTotalB") = xRound(Nz(data("ImpTotal"), 0) * data("CambioB"), monedaB.NDecimalesImporte)

        End If


    End Sub

#End Region

    ' FORMATO NOMBRE DE TRABAJO
    <Task()> Public Shared Function GeneraCodTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider) As String

        ' Builds the next work code by appending a number to a prefix. Context dtTrabajos holds
        ' the codes already in use, and the number starts from the count of siblings plus one.
        Dim dvTrabajos As DataView = New DataView(data.Context("dtTrabajos"))
        Dim EsHijo As Boolean
        Dim f As Filter
        Dim TrabPadre As String
        Dim CodTrabPadre As String
        Dim strFilterPadre As String
        Dim Encontrado As Boolean

        If Not dvTrabajos Is Nothing Then
            ' Project work links to its parent through IDTrabajoPadre. Records without IDTrabajo
            ' are treated as budget work and use IDTrabajoPresupPadre.
            strFilterPadre = "IDTrabajoPadre"
            If Not data.Current.ContainsKey("IDTrabajo") Then
                strFilterPadre = "IDTrabajoPresupPadre"
            End If

            f = New Filter
            ' EsHijo becomes True only when the context has PorNivel and it evaluates to True.
            ' Otherwise the code is built as a top-level code.
            If Not CBool(Not (data.Context.ContainsKey("PorNivel") AndAlso CBool(data.Context("PorNivel")))) Then

                EsHijo = True

            End If
            If EsHijo Then

                ' Child work uses the parent's code as prefix, and only rows under that parent
                ' count as siblings.
                CodTrabPadre = data.Context("CodTrabajoPadre")
                f.Add(New NumberFilterItem(strFilterPadre, data.Context("IDTrabajoPadre")))

            Else

                ' Top-level work uses the type, plus a dot and the subtype when there is one. For
                ' example, type INS and subtype EL give INS.EL, while no type and subtype EL give
                ' just EL. The siblings are the rows with no parent.
                CodTrabPadre = data.Current("IDTipoTrabajo") & String.Empty
                If Length(data.Current("IDSubTipoTrabajo")) > 0 Then

                    If Length(CodTrabPadre) > 0 Then CodTrabPadre &= "."
                    CodTrabPadre &= data.Current("IDSubTipoTrabajo")

                End If

                f.Add(New IsNullFilterItem(strFilterPadre, True))

            End If

            dvTrabajos.RowFilter = f.Compose(New AdoFilterComposer)

            ' The + binds tighter than &, so the count is incremented before concatenation. For
            ' example, three siblings under INS.EL give INS.EL.4.
            TrabPadre = CodTrabPadre & "." & dvTrabajos.Count + 1

            ' Adds a code condition to the sibling filter to see whether the candidate is already
            ' used among the siblings.
            f.Add(New StringFilterItem("CodTrabajo", TrabPadre))
            dvTrabajos.RowFilter = f.Compose(New AdoFilterComposer)

            If dvTrabajos.Count <> 0 Then

                ' Contador starts at the number of rows matching the candidate, usually 1. So the
                ' search tries prefix.2, prefix.3 and so on, not the numbers above the candidate.
                Dim Contador As Integer = dvTrabajos.Count
                Do

                    Contador += 1
                    ' Clearing drops the parent condition, so each later candidate must be unused
                    ' anywhere in dtTrabajos, not just among the siblings. For example, with
                    ' INS.EL.1, .2 and .4 taken, .4 clashes, .2 is tried and taken, and .3 is
                    ' returned.
                    f.Clear()
                    f.Add(New StringFilterItem("CodTrabajo", CodTrabPadre & "." & Contador))
                    dvTrabajos.RowFilter = f.Compose(New AdoFilterComposer)

                    If dvTrabajos.Count = 0 Then Encontrado = True

                Loop Until Encontrado

                TrabPadre = CodTrabPadre & "." & Contador

            End If

            Return TrabPadre
        End If
        Return String.Empty

    End Function


    'Siempre solicita, si el proyecto y el cliente lo requiere, ejecutar la tarea de validación de cuentas contables
    <Task()> Public Shared Sub FormatoCuentaContable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' Gets the accounting parameters from the service provider. With accounting disabled the
        ' task does nothing.
        Dim info As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()

        If Not info.Contabilidad Then
            Exit Sub
        End If

        ' Creates the financial component through Comunes.CreateFinancieroGeneral and leaves the
        ' account formatting to it, passing the same rule data.
        Dim financiero As IFinanciero = ProcessServer.ExecuteTask(Of Object, IFinanciero)(AddressOf Comunes.CreateFinancieroGeneral, Nothing, services)
        financiero.FormatoCuentaContable(data, services)


    End Sub

#Region "Albaranes de compra"

    ''' <summary>
    ''' Turns off GeneradoControl on the purchase delivery-note line that the row points to, then
    ''' saves it. Rows without IDLineaAlbaran are ignored.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarAlbaranCompra(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDLineaAlbaran")) > 0 Then
            Dim dtAlbaran As DataTable = New AlbaranCompraLinea().Filter(New NumberFilterItem("IDLineaAlbaran", data("IDLineaAlbaran")))

            ' Only the first matching line is changed. When no line matches, nothing is saved.
            If dtAlbaran.Rows.Count > 0 Then
                dtAlbaran.Rows(0)("GeneradoControl") = False
                BusinessHelper.UpdateTable(dtAlbaran)
            End If

        End If

    End Sub

#End Region



    ''' <summary>
    ''' <para>Permite para obtener el precio de un trabajo te hace el calculo de añadir el iva.</para>
    ''' </summary>
    <Task()> Public Shared Sub AplicarIva(ByVal current As BusinessData, ByVal services As ServiceProvider)

        ' Without a VAT type the VAT and total fields are left unchanged.
        If Length(current("IDTipoIva")) > 0 Then

            Dim tTipoIva As EntityInfoCache(Of TipoIvaInfo) = services.GetService(Of EntityInfoCache(Of TipoIvaInfo))()
            Dim infoTipoIva As TipoIvaInfo = tTipoIva.GetEntity(current("IDTipoIVA"))

            ' For example, ImpVentaA 200 with a factor of 0.21 gives ImpIvaA 42 and ImpTotalA 242.
            ' A null sale amount counts as 0.
            current("ImpIvaA") = Nz(current("ImpVentaA"), 0) * infoTipoIva.Factor
            ' RedondeoImportesA rounds ImpIvaA and ImpTotalA only inside its due-date block, so
            ' they are rounded here only if the record also has ImpVencimientoA and IDMoneda.
            current("ImpTotalA") = Nz(current("ImpVentaA"), 0) + current("ImpIvaA")


            'Redondeamos los precios
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf RedondeoImportesA, current, services)

        End If

    End Sub

    ''' <summary>
    ''' Obtiene los trabajos que esten en estado distinto a Terminado
    ''' </summary>
    <Task()> Public Shared Function ComprobarTTerminado(ByVal data As DataRow, ByVal services As ServiceProvider) As DataTable

        ' Looks the work up in the vSearchObraTrabajo view by IDTrabajo. An empty result is
        ' returned without any check.
        Dim Resul As DataTable = New DataEngine().Filter("vSearchObraTrabajo", New NumberFilterItem("IDTrabajo", FilterOperator.Equal, data("IDTrabajo")))

        If Not Resul Is Nothing AndAlso Resul.Rows.Count > 0 Then
            ' The double negative means the error is raised exactly when Estado equals Terminado.
            If Not (Resul.Rows(0)("Estado") <> enumotpEstado.Terminado) Then
                Dim str As String = "El trabajo | está terminado"
                ' The work's CodTrabajo is passed along with the message to GenerateError.
                ApplicationService.GenerateError(str, Resul.Rows(0)("CodTrabajo"))
            End If
        End If

        ' For work that is not finished, the lookup table is returned to the caller unchanged.
        Return Resul
    End Function


End Class
