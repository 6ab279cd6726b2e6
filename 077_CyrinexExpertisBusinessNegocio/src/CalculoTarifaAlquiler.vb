''' <summary>
''' The rental price of an article on a project (a rental: tbObraCabecera with TipoMnto rental), from
''' the project's rental conditions (the project part's ObraTarifaAlquiler lines, read through its
''' entity): the project's own price for the article; else the first of the project's tariffs, in
''' their order, that prices it; else the customer's commercial price (ProcesoComercial.TarifaComercial).
''' A price found in a tariff takes the project's discounts for the article's type and family (its
''' family's line, else its type's, else the general one) when the project has any.
''' </summary>
Public Class CalculoTarifaAlquiler

    ' Kinds of line of the rental conditions (tbObraTarifaAlquiler.Tipo: otaTipo) and levels of a
    ' discount line (TipoDato: otaTipoDtos).
    Private Const TipoArticulo As Integer = BusinessEnum.otaTipo.otaPrecioArticulo
    Private Const TipoDtos As Integer = BusinessEnum.otaTipo.otaDescuentoPorFamilia
    Private Const TipoTarifa As Integer = BusinessEnum.otaTipo.otaTarifa

    <Serializable()> Public Class DataCalculoTarifaAlquiler
        Public IDObra As Integer
        Public IDArticulo As String
        Public IDCliente As String
        Public Cantidad As Double
        Public Fecha As Date
        ''' <summary>The price found: price, discounts, valuation unit and where it came from.</summary>
        Public DatosTarifa As New DataTarifaComercial

        Public Sub New(ByVal IDObra As Integer, ByVal IDArticulo As String, ByVal IDCliente As String, ByVal Cantidad As Double, ByVal Fecha As Date)
            Me.IDObra = IDObra
            Me.IDArticulo = IDArticulo
            Me.IDCliente = IDCliente
            Me.Cantidad = Cantidad
            Me.Fecha = Fecha
        End Sub
    End Class

    <Task()> Public Shared Sub TarifaAlquiler(ByVal data As DataCalculoTarifaAlquiler, ByVal services As ServiceProvider)
        Dim t As New DataTarifaComercial
        data.DatosTarifa = t
        If Length(data.IDArticulo) = 0 Then Exit Sub

        Dim condiciones As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraTarifaAlquiler")
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", data.IDObra))
        Dim dtCond As DataTable = condiciones.Filter(f, "Tipo, Orden")

        ' 1. The project's price for the article.
        For Each dr As DataRow In dtCond.Select("Tipo = " & TipoArticulo)
            If dr("IDArticulo") & String.Empty = data.IDArticulo Then
                t.Precio = Nz(dr("Precio"), 0)
                t.Dto1 = Nz(dr("Dto1"), 0) : t.Dto2 = Nz(dr("Dto2"), 0) : t.Dto3 = Nz(dr("Dto3"), 0)
                t.UDValoracion = IIf(Nz(dr("UDValoracion"), 0) > 0, Nz(dr("UDValoracion"), 1), 1)
                t.SeguimientoTarifa = "Condiciones de alquiler del proyecto: Artículo"
                Exit Sub
            End If
        Next

        ' 2. The project's tariffs, in their order.
        Dim enTarifa As Boolean = False
        For Each dr As DataRow In dtCond.Select("Tipo = " & TipoTarifa, "Orden")
            If Length(dr("IDTarifa")) = 0 Then Continue For
            Dim dt As New DataCalculoTarifaComercial(data.IDArticulo, data.Cantidad, data.Fecha)
            dt.IDTarifa = dr("IDTarifa")
            ProcessServer.ExecuteTask(Of DataCalculoTarifaComercial)(AddressOf ProcesoComercial.RecuperarDatosTarifa, dt, services)
            If dt.DatosTarifa.Precio > 0 Then
                t.Precio = dt.DatosTarifa.Precio
                t.Dto1 = dt.DatosTarifa.Dto1 : t.Dto2 = dt.DatosTarifa.Dto2 : t.Dto3 = dt.DatosTarifa.Dto3
                t.UDValoracion = dt.DatosTarifa.UDValoracion
                t.IDMoneda = dt.DatosTarifa.IDMoneda
                t.IDTarifa = dt.IDTarifa
                t.SeguimientoTarifa = "Condiciones de alquiler del proyecto: " & dt.DatosTarifa.SeguimientoTarifa
                enTarifa = True
                Exit For
            End If
        Next

        ' 3. The customer's commercial price.
        If Not enTarifa Then
            Dim dc As New DataCalculoTarifaComercial(data.IDArticulo, data.IDCliente, data.Cantidad, data.Fecha)
            Dim tc As DataTarifaComercial = ProcessServer.ExecuteTask(Of DataCalculoTarifaComercial, DataTarifaComercial)(AddressOf ProcesoComercial.TarifaComercial, dc, services)
            If Not tc Is Nothing Then
                t = tc
                data.DatosTarifa = t
            End If
        End If

        ' The project's discounts for the article's type and family.
        Dim art As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(data.IDArticulo)
        Dim fila As DataRow = Nothing
        For Each dr As DataRow In dtCond.Select("Tipo = " & TipoDtos)
            Dim tipo As String = dr("IDTipo") & String.Empty
            Dim familia As String = dr("IDFamilia") & String.Empty
            If Length(tipo) > 0 AndAlso tipo = art.IDTipo AndAlso Length(familia) > 0 AndAlso familia = art.IDFamilia Then
                fila = dr
                Exit For
            ElseIf Length(tipo) > 0 AndAlso tipo = art.IDTipo AndAlso Length(familia) = 0 Then
                fila = dr
            ElseIf Length(tipo) = 0 AndAlso Length(familia) = 0 AndAlso fila Is Nothing Then
                fila = dr
            End If
        Next
        If Not fila Is Nothing Then
            t.Dto1 = Nz(fila("Dto1"), 0) : t.Dto2 = Nz(fila("Dto2"), 0) : t.Dto3 = Nz(fila("Dto3"), 0)
            t.SeguimientoTarifa &= ", descuentos de las condiciones de alquiler del proyecto"
        End If
    End Sub

End Class
