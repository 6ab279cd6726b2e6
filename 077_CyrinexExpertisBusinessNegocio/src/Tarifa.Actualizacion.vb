' The jobs of 059's tariff screens: new tariffs from another one or from the article master,
' changes of a tariff's prices (from its own, or from another tariff's), articles added to a
' tariff, the check of overlapping maximum-priority tariffs, and the tariffs given to customers.
' A price in a tariff is Precio (without VAT) and PVP (with the VAT of the article's type), each
' rounded to the decimals of the tariff's currency; its quantity scales (tbTarifaArticuloLinea)
' follow the article's row.

''' <summary>
''' What the tariff dialogs collect for a change of prices: the tariff to create or change
''' (IDTarifaNew, DescTarifaNew, its header in DtNewTarifa), the tariff the prices come from
''' (IDTarifaOrigen), the articles affected (type, family, subfamily, only active ones), the
''' percentage added to the prices (IncPrecio) and the discounts to put (Dto1-3; -1 keeps the
''' article's own). AñadirRegATarifa: only the articles the tariff lacks are added.
''' </summary>
<Serializable()> Public Class DatosActualizacionTarifa
    Public IDTarifaNew As String
    Public DescTarifaNew As String
    Public IDTarifaOrigen As String
    Public IDTipo As String
    Public IDFamilia As String
    Public IDSubFamilia As String
    Public IncPrecio As Double
    Public Dto1 As Double = -1
    Public Dto2 As Double = -1
    Public Dto3 As Double = -1
    Public Activo As Boolean
    Public AñadirRegATarifa As Boolean
    Public DtNewTarifa As DataTable
End Class

Partial Public Class Tarifa

#Region " Datos "

    ''' <summary>The articles of the master to put in a tariff: by type, family, subfamily and, when Activo, only active ones.</summary>
    <Serializable()> Public Class DataInsertArtTar
        Public IDTarifa As String
        Public IDTipo As String
        Public IDFamilia As String
        Public IDSubFamilia As String
        Public Activo As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDTarifa As String, ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDSubFamilia As String, ByVal Activo As Boolean)
            Me.IDTarifa = IDTarifa
            Me.IDTipo = IDTipo
            Me.IDFamilia = IDFamilia
            Me.IDSubFamilia = IDSubFamilia
            Me.Activo = Activo
        End Sub
    End Class

    ''' <summary>A tariff (none when new) and the period it is to be in force.</summary>
    <Serializable()> Public Class DataGetTarifasMaximaPrioridad
        Public IDTarifa As String
        Public FechaDesde As Date
        Public FechaHasta As Date

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDTarifa As String, ByVal FechaDesde As Date, ByVal FechaHasta As Date)
            Me.IDTarifa = IDTarifa
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
        End Sub
    End Class

    ''' <summary>
    ''' Customers (IDsCliente) and the tariff to give them (IDTarifa); for a replacement, the
    ''' tariff each of them has now (IDsTarifa, the same position as its customer).
    ''' </summary>
    <Serializable()> Public Class DatosClienteTarifa
        Public IDsCliente As List(Of String)
        Public IDTarifa As String
        Public IDsTarifa As List(Of String)

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDsCliente As List(Of String), ByVal IDTarifa As String, Optional ByVal IDsTarifa As List(Of String) = Nothing)
            Me.IDsCliente = IDsCliente
            Me.IDTarifa = IDTarifa
            Me.IDsTarifa = IDsTarifa
        End Sub
    End Class

#End Region

#Region " Cambios de precios "

    ''' <summary>
    ''' Changes a tariff (IDTarifaOrigen) in place: its header as the screen has it (DtNewTarifa)
    ''' with the new description, and the prices of its articles of the type, family and
    ''' subfamily given (active ones only when Activo): Precio plus IncPrecio %, the discounts
    ''' given, today as the date of their last change; their quantity scales alike.
    ''' </summary>
    <Task()> Public Shared Sub ModificaTarifa(ByVal data As DatosActualizacionTarifa, ByVal services As ServiceProvider)
        Dim cabecera As DataRow = GuardarCabecera(data.DtNewTarifa, data.IDTarifaOrigen, data.DescTarifaNew)
        Dim ctx As New ContextoTarifa(cabecera)

        Dim ta As New TarifaArticulo
        Dim articulos As DataTable = ta.Filter(New StringFilterItem("IDTarifa", data.IDTarifaOrigen))
        Dim escalas As New TarifaArticuloLinea
        For Each dr As DataRow In articulos.Rows
            If Not ctx.Incluido(CStr(dr("IDArticulo")), data.IDTipo, data.IDFamilia, data.IDSubFamilia, data.Activo) Then Continue For
            ctx.Precios(dr, dr, CStr(dr("IDArticulo")), data)
            Dim f As New Filter
            f.Add(New StringFilterItem("IDTarifa", data.IDTarifaOrigen))
            f.Add(New StringFilterItem("IDArticulo", dr("IDArticulo")))
            Dim lineas As DataTable = escalas.Filter(f)
            For Each l As DataRow In lineas.Rows
                ctx.Precios(l, l, CStr(dr("IDArticulo")), data)
            Next
            escalas.Update(lineas)
        Next
        ta.Update(articulos)
    End Sub

    ''' <summary>
    ''' Puts in a tariff (IDTarifaNew, whose header is DtNewTarifa; with the new description) the
    ''' articles of another one (IDTarifaOrigen) of the type, family and subfamily given: with
    ''' AñadirRegATarifa only those it lacks, else all of them, replacing its own. Their prices
    ''' are the other tariff's plus IncPrecio %, with the discounts given.
    ''' </summary>
    <Task()> Public Shared Sub ModificaTarifaArticulo(ByVal data As DatosActualizacionTarifa, ByVal services As ServiceProvider)
        Dim cabecera As DataRow = GuardarCabecera(data.DtNewTarifa, data.IDTarifaNew, data.DescTarifaNew)
        CopiarArticulos(data, cabecera, data.AñadirRegATarifa)
    End Sub

    ''' <summary>Overwrites a tariff (IDTarifaNew) with the articles of another one (IDTarifaOrigen), as ModificaTarifaArticulo without AñadirRegATarifa.</summary>
    <Task()> Public Shared Sub SobreescribirTarifas(ByVal data As DatosActualizacionTarifa, ByVal services As ServiceProvider)
        Dim cabecera As DataRow = GuardarCabecera(data.DtNewTarifa, data.IDTarifaNew, data.DescTarifaNew)
        CopiarArticulos(data, cabecera, False)
    End Sub

#End Region

#Region " Tarifas nuevas "

    ''' <summary>
    ''' Creates the tariff of the header DtNewTarifa (IDTarifaNew, DescTarifaNew) as a copy of
    ''' another one (IDTarifaOrigen: its currency, period, states and flags), with the articles of
    ''' that one of the type, family and subfamily given, their prices plus IncPrecio % and the
    ''' discounts given. Its number is taken from its counter when it is the counter's. The new
    ''' tariff's code.
    ''' </summary>
    <Task()> Public Shared Function NuevaTarifa(ByVal data As DatosActualizacionTarifa, ByVal services As ServiceProvider) As String
        Dim origen As DataTable = New Tarifa().SelOnPrimaryKey(data.IDTarifaOrigen)
        If origen.Rows.Count = 0 Then ApplicationService.GenerateError("La Tarifa | no existe.", data.IDTarifaOrigen)
        Dim dt As DataTable = data.DtNewTarifa
        For Each c As String In New String() {"IDMoneda", "FechaDesde", "FechaHasta", "TarifaPVP", "IDEstado"}
            If dt.Columns.Contains(c) AndAlso origen.Columns.Contains(c) AndAlso Length(dt.Rows(0)(c)) = 0 Then dt.Rows(0)(c) = origen.Rows(0)(c)
        Next
        Dim cabecera As DataRow = CrearCabecera(data)
        CopiarArticulos(data, cabecera, False)
        Return CStr(cabecera("IDTarifa"))
    End Function

    ''' <summary>
    ''' Creates the tariff of the header DtNewTarifa (IDTarifaNew, DescTarifaNew, its currency)
    ''' with the articles of the master of the type, family and subfamily given (active ones only
    ''' when Activo): each at its standard price in the tariff's currency, with the discounts
    ''' given (none when -1). The new tariff's code.
    ''' </summary>
    <Task()> Public Shared Function SobreescribirTarifasArticulo(ByVal data As DatosActualizacionTarifa, ByVal services As ServiceProvider) As String
        Dim cabecera As DataRow = CrearCabecera(data)
        InsertarDelMaestro(cabecera, data.IDTipo, data.IDFamilia, data.IDSubFamilia, data.Activo, data.Dto1, data.Dto2, data.Dto3)
        Return CStr(cabecera("IDTarifa"))
    End Function

    ''' <summary>Adds to a tariff the articles of the master of the type, family and subfamily given (active ones only when Activo) that it lacks, at their standard price in its currency.</summary>
    <Task()> Public Shared Sub InsertarArticulosenTarifa(ByVal data As DataInsertArtTar, ByVal services As ServiceProvider)
        Dim dt As DataTable = New Tarifa().SelOnPrimaryKey(data.IDTarifa)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La Tarifa | no existe.", data.IDTarifa)
        InsertarDelMaestro(dt.Rows(0), data.IDTipo, data.IDFamilia, data.IDSubFamilia, data.Activo, -1, -1, -1)
    End Sub

#End Region

#Region " Máxima prioridad "

    ''' <summary>
    ''' The other tariffs of maximum priority (MaxPrioridad) in force on both the first and the
    ''' last day of the period given.
    ''' </summary>
    <Task()> Public Shared Function GetTarifasMaximaPrioridad(ByVal data As DataGetTarifasMaximaPrioridad, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New BooleanFilterItem("MaxPrioridad", True))
        If Length(data.IDTarifa) > 0 Then f.Add(New StringFilterItem("IDTarifa", FilterOperator.NotEqual, data.IDTarifa))
        For Each fecha As Date In New Date() {data.FechaDesde, data.FechaHasta}
            f.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, fecha))
            f.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, fecha))
        Next
        Return New Tarifa().Filter(f)
    End Function

#End Region

#Region " Tarifas de clientes "

    ''' <summary>Gives the tariff to the customers that do not have it yet, after their own ones.</summary>
    <Task()> Public Shared Sub AsignarTarifaCliente(ByVal data As DatosClienteTarifa, ByVal services As ServiceProvider)
        Dim ct As New ClienteTarifa
        For Each IDCliente As String In data.IDsCliente
            If ct.SelOnPrimaryKey(IDCliente, data.IDTarifa).Rows.Count > 0 Then Continue For
            Dim suyas As DataTable = ct.Filter(New StringFilterItem("IDCliente", IDCliente))
            Dim orden As Integer = 0
            For Each dr As DataRow In suyas.Rows
                orden = Math.Max(orden, CInt(Nz(dr("Orden"), 0)))
            Next
            Dim dt As DataTable = ct.AddNew()
            Dim nueva As DataRow = dt.NewRow()
            nueva("IDCliente") = IDCliente
            nueva("IDTarifa") = data.IDTarifa
            nueva("Orden") = IIf(suyas.Rows.Count = 0, 0, orden + 1)
            dt.Rows.Add(nueva)
            ct.Update(dt)
        Next
    End Sub

    ''' <summary>Takes the tariff away from the customers given.</summary>
    <Task()> Public Shared Sub EliminarTarifaCliente(ByVal data As DatosClienteTarifa, ByVal services As ServiceProvider)
        Dim ct As New ClienteTarifa
        For Each IDCliente As String In data.IDsCliente
            Dim dt As DataTable = ct.SelOnPrimaryKey(IDCliente, data.IDTarifa)
            If dt.Rows.Count > 0 Then ct.Delete(dt)
        Next
    End Sub

    ''' <summary>
    ''' Puts the tariff in the place of the one each customer has (IDsTarifa), keeping its order;
    ''' a customer who already has the tariff just loses the one replaced.
    ''' </summary>
    <Task()> Public Shared Sub SustituirTarifaCliente(ByVal data As DatosClienteTarifa, ByVal services As ServiceProvider)
        Dim ct As New ClienteTarifa
        For i As Integer = 0 To data.IDsCliente.Count - 1
            Dim IDCliente As String = data.IDsCliente(i)
            If data.IDsTarifa(i) = data.IDTarifa Then Continue For
            Dim vieja As DataTable = ct.SelOnPrimaryKey(IDCliente, data.IDsTarifa(i))
            If vieja.Rows.Count = 0 Then Continue For
            Dim orden As Object = vieja.Rows(0)("Orden")
            ct.Delete(vieja)
            If ct.SelOnPrimaryKey(IDCliente, data.IDTarifa).Rows.Count > 0 Then Continue For
            Dim dt As DataTable = ct.AddNew()
            Dim nueva As DataRow = dt.NewRow()
            nueva("IDCliente") = IDCliente
            nueva("IDTarifa") = data.IDTarifa
            nueva("Orden") = orden
            dt.Rows.Add(nueva)
            ct.Update(dt)
        Next
    End Sub

#End Region

#Region " Auxiliares "

    ''' <summary>Saves the header of a tariff that exists (the one given, else the stored one) with its new description; the row saved.</summary>
    Private Shared Function GuardarCabecera(ByVal cabecera As DataTable, ByVal IDTarifa As String, ByVal descripcion As String) As DataRow
        Dim t As New Tarifa
        Dim dt As DataTable = cabecera
        If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse CStr(Nz(dt.Rows(0)("IDTarifa"), String.Empty)) <> IDTarifa Then dt = t.SelOnPrimaryKey(IDTarifa)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La Tarifa | no existe.", IDTarifa)
        If Length(descripcion) > 0 Then dt.Rows(0)("DescTarifa") = descripcion
        t.Update(dt)
        Return t.SelOnPrimaryKey(IDTarifa).Rows(0)
    End Function

    ''' <summary>
    ''' Saves the header of a new tariff (DtNewTarifa, with IDTarifaNew and DescTarifaNew); when
    ''' its code is the one its counter (IDContador) gives now, the counter moves on. The row saved.
    ''' </summary>
    Private Shared Function CrearCabecera(ByVal data As DatosActualizacionTarifa) As DataRow
        If Length(data.IDTarifaNew) = 0 Then ApplicationService.GenerateError("La Nueva Tarifa es un dato obligatorio.")
        Dim t As New Tarifa
        If t.SelOnPrimaryKey(data.IDTarifaNew).Rows.Count > 0 Then ApplicationService.GenerateError("La Tarifa | ya existe.", data.IDTarifaNew)
        Dim dt As DataTable = data.DtNewTarifa
        dt.Rows(0)("IDTarifa") = data.IDTarifaNew
        dt.Rows(0)("DescTarifa") = data.DescTarifaNew
        Dim IDContador As String = CStr(Nz(dt.Rows(0)("IDContador"), String.Empty))
        If Length(IDContador) > 0 Then
            Dim c As DataTable = New General.Contador().SelOnPrimaryKey(IDContador)
            If c.Rows.Count > 0 Then
                Dim siguiente As String = General.Contador.FormatCounter(New General.Contador.DatosFormatCounter(c.Rows(0)("Numerico"), CStr(Nz(c.Rows(0)("Contador"), 0)), c.Rows(0)("Longitud"), CStr(Nz(c.Rows(0)("Texto"), String.Empty))), New ServiceProvider)
                If siguiente = data.IDTarifaNew Then General.Contador.CounterValueID(IDContador, New ServiceProvider)
            End If
        End If
        t.Update(dt)
        Return t.SelOnPrimaryKey(data.IDTarifaNew).Rows(0)
    End Function

    ''' <summary>
    ''' Puts the articles of the source tariff (data.IDTarifaOrigen) of the type, family and
    ''' subfamily given in the tariff of the header: with soloNuevos only those it lacks, else all
    ''' (its own replaced, with their scales). Prices plus data.IncPrecio %, discounts as given.
    ''' </summary>
    Private Shared Sub CopiarArticulos(ByVal data As DatosActualizacionTarifa, ByVal cabecera As DataRow, ByVal soloNuevos As Boolean)
        Dim IDTarifa As String = CStr(cabecera("IDTarifa"))
        Dim ctx As New ContextoTarifa(cabecera)
        Dim ta As New TarifaArticulo
        Dim escalas As New TarifaArticuloLinea
        For Each origen As DataRow In ta.Filter(New StringFilterItem("IDTarifa", data.IDTarifaOrigen)).Rows
            Dim IDArticulo As String = CStr(origen("IDArticulo"))
            If Not ctx.Incluido(IDArticulo, data.IDTipo, data.IDFamilia, data.IDSubFamilia, data.Activo) Then Continue For
            Dim destino As DataTable = ta.SelOnPrimaryKey(IDTarifa, IDArticulo)
            If destino.Rows.Count > 0 Then
                If soloNuevos Then Continue For
                escalas.Delete(escalas.Filter(FiltroArticulo(IDTarifa, IDArticulo)))
            Else
                destino = ta.AddNew()
                destino.Rows.Add(destino.NewRow())
                destino.Rows(0)("IDTarifa") = IDTarifa
                destino.Rows(0)("IDArticulo") = IDArticulo
            End If
            Copiar(origen, destino.Rows(0))
            ctx.Precios(origen, destino.Rows(0), IDArticulo, data)
            ta.Update(destino)

            Dim nuevas As DataTable = escalas.AddNew()
            For Each l As DataRow In escalas.Filter(FiltroArticulo(data.IDTarifaOrigen, IDArticulo)).Rows
                Dim n As DataRow = nuevas.NewRow()
                Copiar(l, n)
                n("IDTarifa") = IDTarifa
                n("IDArticulo") = IDArticulo
                ctx.Precios(l, n, IDArticulo, data)
                nuevas.Rows.Add(n)
            Next
            If nuevas.Rows.Count > 0 Then escalas.Update(nuevas)
        Next
    End Sub

    ''' <summary>Adds to the tariff the master's articles it lacks (type, family, subfamily, active) at their standard price in its currency, with the discounts given (none when -1).</summary>
    Private Shared Sub InsertarDelMaestro(ByVal cabecera As DataRow, ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDSubFamilia As String, ByVal Activo As Boolean, ByVal Dto1 As Double, ByVal Dto2 As Double, ByVal Dto3 As Double)
        Dim IDTarifa As String = CStr(cabecera("IDTarifa"))
        Dim ctx As New ContextoTarifa(cabecera)
        Dim f As New Filter
        If Length(IDTipo) > 0 Then f.Add(New StringFilterItem("IDTipo", IDTipo))
        If Length(IDFamilia) > 0 Then f.Add(New StringFilterItem("IDFamilia", IDFamilia))
        If Length(IDSubFamilia) > 0 Then f.Add(New StringFilterItem("IDSubfamilia", IDSubFamilia))
        If Activo Then f.Add(New BooleanFilterItem("Activo", True))
        Dim ta As New TarifaArticulo
        Dim nuevos As DataTable = ta.AddNew()
        For Each art As DataRow In New Articulo().Filter(f, "IDArticulo").Rows
            Dim IDArticulo As String = CStr(art("IDArticulo"))
            If ta.SelOnPrimaryKey(IDTarifa, IDArticulo).Rows.Count > 0 Then Continue For
            Dim n As DataRow = nuevos.NewRow()
            n("IDTarifa") = IDTarifa
            n("IDArticulo") = IDArticulo
            n("UDValoracion") = IIf(Nz(art("UDValoracion"), 0) > 0, Nz(art("UDValoracion"), 1), 1)
            n("Precio") = ctx.EnMonedaTarifa(Nz(art("PrecioEstandarA"), 0))
            n("Dto1") = IIf(Dto1 >= 0, Dto1, 0)
            n("Dto2") = IIf(Dto2 >= 0, Dto2, 0)
            n("Dto3") = IIf(Dto3 >= 0, Dto3, 0)
            n("PVP") = ctx.ConIva(CDbl(n("Precio")), IDArticulo)
            n("FechaUltimaActualizacion") = Today
            nuevos.Rows.Add(n)
        Next
        If nuevos.Rows.Count > 0 Then ta.Update(nuevos)
    End Sub

    Private Shared Function FiltroArticulo(ByVal IDTarifa As String, ByVal IDArticulo As String) As Filter
        Dim f As New Filter
        f.Add(New StringFilterItem("IDTarifa", IDTarifa))
        f.Add(New StringFilterItem("IDArticulo", IDArticulo))
        Return f
    End Function

    ''' <summary>The values of the row's columns that the other row has, but its key and audit ones.</summary>
    Private Shared Sub Copiar(ByVal origen As DataRow, ByVal destino As DataRow)
        For Each c As DataColumn In origen.Table.Columns
            Select Case c.ColumnName.ToLowerInvariant()
                Case "idtarifa", "idarticulo", "fechacreacionaudi", "fechamodificacionaudi", "usuarioaudi"
                Case Else
                    If destino.Table.Columns.Contains(c.ColumnName) Then destino(c.ColumnName) = origen(c)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' What the prices of one tariff need: the decimals of its currency and its rate, and the
    ''' articles' type, family, subfamily, activity and VAT, read once each.
    ''' </summary>
    Private Class ContextoTarifa
        Private ReadOnly mDecPrecio As Integer = 2
        Private ReadOnly mDecImporte As Integer = 2
        Private ReadOnly mCambioA As Double = 1
        Private ReadOnly mArticulos As New Dictionary(Of String, DataRow)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly mIva As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(ByVal cabecera As DataRow)
            If Length(cabecera("IDMoneda")) > 0 Then
                Dim m As DataTable = New General.Moneda().SelOnPrimaryKey(cabecera("IDMoneda"))
                If m.Rows.Count > 0 Then
                    mDecPrecio = CInt(Nz(m.Rows(0)("NDecimalesPrec"), 2))
                    mDecImporte = CInt(Nz(m.Rows(0)("NDecimalesImp"), 2))
                    If Nz(m.Rows(0)("CambioA"), 0) > 0 Then mCambioA = CDbl(m.Rows(0)("CambioA"))
                End If
            End If
        End Sub

        Private Function Articulo(ByVal IDArticulo As String) As DataRow
            If Not mArticulos.ContainsKey(IDArticulo) Then
                Dim dt As DataTable = New Articulo().SelOnPrimaryKey(IDArticulo)
                mArticulos(IDArticulo) = If(dt.Rows.Count > 0, dt.Rows(0), Nothing)
            End If
            Return mArticulos(IDArticulo)
        End Function

        ''' <summary>Whether the article is of the type, family and subfamily given (those given) and, when soloActivos, active.</summary>
        Public Function Incluido(ByVal IDArticulo As String, ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDSubFamilia As String, ByVal soloActivos As Boolean) As Boolean
            Dim art As DataRow = Articulo(IDArticulo)
            If art Is Nothing Then Return False
            If Length(IDTipo) > 0 AndAlso CStr(Nz(art("IDTipo"), String.Empty)) <> IDTipo Then Return False
            If Length(IDFamilia) > 0 AndAlso CStr(Nz(art("IDFamilia"), String.Empty)) <> IDFamilia Then Return False
            If Length(IDSubFamilia) > 0 AndAlso CStr(Nz(art("IDSubfamilia"), String.Empty)) <> IDSubFamilia Then Return False
            If soloActivos AndAlso Not CBool(Nz(art("Activo"), False)) Then Return False
            Return True
        End Function

        ''' <summary>A price in currency A in the tariff's currency, rounded to its price decimals.</summary>
        Public Function EnMonedaTarifa(ByVal precioA As Double) As Double
            Return xRound(precioA / mCambioA, mDecPrecio)
        End Function

        ''' <summary>The price with the VAT of the article's type, rounded to the currency's amount decimals.</summary>
        Public Function ConIva(ByVal precio As Double, ByVal IDArticulo As String) As Double
            If Not mIva.ContainsKey(IDArticulo) Then
                Dim porcentaje As Double = 0
                Dim art As DataRow = Articulo(IDArticulo)
                If Not art Is Nothing AndAlso Length(art("IDTipoIva")) > 0 Then
                    Dim iva As DataTable = New TipoIva().SelOnPrimaryKey(art("IDTipoIva"))
                    If iva.Rows.Count > 0 Then porcentaje = CDbl(Nz(iva.Rows(0)("Factor"), 0))
                End If
                mIva(IDArticulo) = porcentaje
            End If
            Return xRound(precio * (1 + mIva(IDArticulo) / 100), mDecImporte)
        End Function

        ''' <summary>
        ''' The destination row's prices from the source row's: Precio plus data.IncPrecio %, the
        ''' discounts given (the source's when -1), its PVP, and today as its last change.
        ''' </summary>
        Public Sub Precios(ByVal origen As DataRow, ByVal destino As DataRow, ByVal IDArticulo As String, ByVal data As DatosActualizacionTarifa)
            Dim precio As Double = xRound(CDbl(Nz(origen("Precio"), 0)) * (1 + data.IncPrecio / 100), mDecPrecio)
            destino("Precio") = precio
            destino("Dto1") = IIf(data.Dto1 >= 0, data.Dto1, Nz(origen("Dto1"), 0))
            destino("Dto2") = IIf(data.Dto2 >= 0, data.Dto2, Nz(origen("Dto2"), 0))
            destino("Dto3") = IIf(data.Dto3 >= 0, data.Dto3, Nz(origen("Dto3"), 0))
            If destino.Table.Columns.Contains("PVP") Then destino("PVP") = ConIva(precio, IDArticulo)
            If destino.Table.Columns.Contains("FechaUltimaActualizacion") Then destino("FechaUltimaActualizacion") = Today
        End Sub
    End Class

#End Region

End Class

Partial Public Class TarifaArticulo

    ''' <summary>Precio and PVP of a tariff's article follow each other (see TarifaPrecios).</summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Return TarifaPrecios.Reglas()
    End Function

End Class

Partial Public Class TarifaArticuloLinea

    ''' <summary>Precio and PVP of a quantity scale follow each other (see TarifaPrecios).</summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Return TarifaPrecios.Reglas()
    End Function

End Class

''' <summary>
''' The rules of a tariff's prices as its screen edits them: the screen puts in the context the VAT
''' percentage of the article's type (Factor) and the tariff's header (IDMoneda). A new Precio
''' gives PVP = Precio plus VAT; a new PVP (tariffs kept with VAT, TarifaPVP) gives Precio = PVP
''' less VAT; each rounded to the decimals of the tariff's currency.
''' </summary>
Public Class TarifaPrecios

    Public Shared Function Reglas() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("Precio", AddressOf CambioPrecio)
        rules.Add("PVP", AddressOf CambioPVP)
        Return rules
    End Function

    Private Shared Sub Decimales(ByVal data As BusinessRuleData, ByRef precio As Integer, ByRef importe As Integer)
        precio = 2 : importe = 2
        If Not data.Context Is Nothing AndAlso data.Context.ContainsKey("IDMoneda") AndAlso Length(data.Context("IDMoneda")) > 0 Then
            Dim m As DataTable = New General.Moneda().SelOnPrimaryKey(data.Context("IDMoneda"))
            If m.Rows.Count > 0 Then
                precio = CInt(Nz(m.Rows(0)("NDecimalesPrec"), 2))
                importe = CInt(Nz(m.Rows(0)("NDecimalesImp"), 2))
            End If
        End If
    End Sub

    Private Shared Function Iva(ByVal data As BusinessRuleData) As Double
        If Not data.Context Is Nothing AndAlso data.Context.ContainsKey("Factor") Then Return CDbl(Nz(data.Context("Factor"), 0))
        Return 0
    End Function

    <Task()> Public Shared Sub CambioPrecio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim decPrecio, decImporte As Integer
        Decimales(data, decPrecio, decImporte)
        Dim precio As Double = xRound(CDbl(Nz(data.Value, 0)), decPrecio)
        data.Current("Precio") = precio
        If data.Current.ContainsKey("PVP") Then data.Current("PVP") = xRound(precio * (1 + Iva(data) / 100), decImporte)
    End Sub

    <Task()> Public Shared Sub CambioPVP(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim decPrecio, decImporte As Integer
        Decimales(data, decPrecio, decImporte)
        Dim pvp As Double = xRound(CDbl(Nz(data.Value, 0)), decImporte)
        data.Current("PVP") = pvp
        data.Current("Precio") = xRound(pvp / (1 + Iva(data) / 100), decPrecio)
    End Sub

End Class
