''' <summary>
''' The lines of the postings of treasury documents (collections, payments, bills, remittances),
''' each written from its posting template (tbPlantillaContabilizacion, Tipo and IDMetodo), and the
''' headers those postings are built on.
''' </summary>
Friend Class ApunteTesoreria

    ''' <summary>
    ''' Writes the line of a step for an item: the account given (the template's when none), the
    ''' amount in currency A (the currency B amount at the rates of currency A, or the item's
    ''' CambioB), the template's side (the other side when Contrapartida), the header's description
    ''' followed by the template's, with the item's fields put in. Without a template, or with a
    ''' zero amount, nothing is written. Returns the line's data (its IDApunte), or Nothing.
    ''' </summary>
    Friend Shared Function Crear(ByVal Doc As DocumentoAsientoContable, ByVal Tipo As String, ByVal Metodo As String, _
                                 ByVal item As ElementoContabilizar, ByVal Cuenta As Object, ByVal ImporteA As Double, _
                                 ByVal services As ServiceProvider, Optional ByVal Contrapartida As Boolean = False) As ProcesoContabilizacion.DataCrearApunteEnDocumento
        If ImporteA = 0 Then Return Nothing
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, New ProcesoContabilizacion.DataGetInfoPlantilla(Metodo, Tipo), services)
        If plantilla Is Nothing Then Return Nothing

        Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
        item.IDCContable = CStr(IIf(Length(Cuenta) > 0, Cuenta, plantilla.IDCContable))
        item.DescApunte = Doc.AsientoCabecera.DescApunte & plantilla.DescApunte
        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

        Dim cambioB As Object = monedaA.CambioB
        If Not item.Row Is Nothing AndAlso item.Row.Table.Columns.Contains("CambioB") Then cambioB = Nz(item.Row("CambioB"), monedaA.CambioB)
        Dim valores As New ValoresAyB(ImporteA, monedaA.ID, monedaA.CambioA, cambioB)
        Dim importe As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

        Dim apte As New Apunte(item)
        apte.ImporteApunteA = importe.ImporteA
        apte.ImporteApunteB = importe.ImporteB
        apte.DH = plantilla.DH
        If Contrapartida Then apte.DH = IIf(plantilla.DH = "D", "H", "D")
        If Not item.Row Is Nothing AndAlso item.Row.Table.Columns.Contains("FechaValor") AndAlso Length(item.Row("FechaValor")) > 0 Then apte.FechaValor = item.Row("FechaValor")
        Dim datos As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apte)
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datos, services)
        Return datos
    End Function

    ''' <summary>A column of the item's row as an amount (0 when the row lacks it or it is empty).</summary>
    Friend Shared Function Importe(ByVal item As ElementoContabilizar, ByVal Columna As String) As Double
        If item.Row Is Nothing OrElse Not item.Row.Table.Columns.Contains(Columna) Then Return 0
        Return CDbl(Nz(item.Row(Columna), 0))
    End Function

    ''' <summary>A column of the item's row as text (empty when the row lacks it).</summary>
    Friend Shared Function Texto(ByVal item As ElementoContabilizar, ByVal Columna As String) As String
        If item.Row Is Nothing OrElse Not item.Row.Table.Columns.Contains(Columna) Then Return String.Empty
        Return item.Row(Columna) & String.Empty
    End Function

    ''' <summary>The sum of a column over the items of a header.</summary>
    Friend Shared Function Suma(ByVal Cabecera As AsientoCab, ByVal Columna As String) As Double
        Dim total As Double
        For Each item As ElementoContabilizar In Cabecera.Items
            total += Importe(item, Columna)
        Next
        Return total
    End Function

    ''' <summary>The ledger account of the bank of a header: the header's, else the own bank's.</summary>
    Friend Shared Function CuentaBanco(ByVal Cabecera As AsientoCab, ByVal item As ElementoContabilizar, ByVal services As ServiceProvider) As String
        If TypeOf Cabecera Is AsientoCabDatosBanco AndAlso Length(CType(Cabecera, AsientoCabDatosBanco).IDCContableBanco) > 0 Then
            Return CType(Cabecera, AsientoCabDatosBanco).IDCContableBanco
        End If
        If TypeOf Cabecera Is AsientoCabRemesa AndAlso Length(CType(Cabecera, AsientoCabRemesa).IDCContableBanco) > 0 Then
            Return CType(Cabecera, AsientoCabRemesa).IDCContableBanco
        End If
        If TypeOf Cabecera Is AsientoCabTalon AndAlso Length(CType(Cabecera, AsientoCabTalon).IDCContableBanco) > 0 Then
            Return CType(Cabecera, AsientoCabTalon).IDCContableBanco
        End If
        Dim IDBanco As String = Texto(item, "IDBancoPropio")
        If Length(IDBanco) > 0 Then Return services.GetService(Of EntityInfoCache(Of BancoPropioInfo))().GetEntity(IDBanco).CContable
        Return String.Empty
    End Function

    ''' <summary>
    ''' The headers of a treasury posting run: the documents of the run (its simulation rows, by
    ''' IDProcess, or the IDs given when there is no run) in one header per bank when grouped by
    ''' bank, else one per document; each in the exercise given (the one of the entry date when
    ''' none) and, with multiple accounting, again in its tax exercise. The bank, its account,
    ''' the commission and the bank amount go into the header.
    ''' </summary>
    Friend Shared Function Preparar(ByVal Vista As String, ByVal data As DataPrcContabilizacion, ByVal IDs() As Integer, _
                                    ByVal TipoApunte As enumDiarioTipoApunte, ByVal AgruparBanco As Boolean, ByVal IDBancoPropio As String, _
                                    ByVal Comision As Double, ByVal ImporteBanco As Double, ByVal GenerarDiferenciaCambio As Boolean, _
                                    ByVal ConciliacionAutomatica As Boolean, ByVal FechaValor As Date?, ByVal services As ServiceProvider) As AsientoCab()
        Dim f As New Filter
        If data.IDProcess.Equals(Guid.Empty) AndAlso Not IDs Is Nothing AndAlso IDs.Length > 0 Then
            Dim lista(IDs.Length - 1) As Object
            IDs.CopyTo(lista, 0)
            f.Add(New InListFilterItem("IDDocumento", lista, FilterType.Numeric))
        Else
            f.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        End If
        Dim dt As DataTable = New DataEngine().Filter(Vista, f, Nothing, "IDDocumento")

        Dim param As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        Dim ejercicios As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim bancos As EntityInfoCache(Of BancoPropioInfo) = services.GetService(Of EntityInfoCache(Of BancoPropioInfo))()

        Dim cabeceras As New List(Of AsientoCab)
        Dim porBanco As New Dictionary(Of String, AsientoCabDatosBanco)(StringComparer.OrdinalIgnoreCase)
        For Each row As DataRow In dt.Rows
            Dim IDBanco As String = IDBancoPropio
            If Length(IDBanco) = 0 AndAlso dt.Columns.Contains("IDBancoPropio") Then IDBanco = row("IDBancoPropio") & String.Empty
            Dim clave As String = IIf(AgruparBanco, IDBanco, CStr(row("IDDocumento")))
            Dim cab As AsientoCabDatosBanco = Nothing
            If Not porBanco.TryGetValue(clave, cab) Then
                Dim IDEjercicio As String = data.IDEjercicio
                If Length(IDEjercicio) = 0 Then IDEjercicio = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, data.FechaApunte, services)
                cab = New AsientoCabDatosBanco(IDEjercicio, data.FechaApunte, TipoApunte, AgruparBanco)
                cab.DescApunte = data.DescApunte
                cab.IDBanco = IDBanco
                If Length(IDBanco) > 0 Then
                    Dim banco As BancoPropioInfo = bancos.GetEntity(IDBanco)
                    cab.DescBanco = banco.DescBancoPropio
                    cab.IDCContableBanco = banco.CContable
                    cab.IDCContableAnticipoBanco = banco.IDCContableAnticipo
                End If
                cab.Comision = Comision
                cab.ImporteBanco = ImporteBanco
                cab.GenerarDiferenciaCambio = GenerarDiferenciaCambio
                cab.ConciliacionAutomatica = ConciliacionAutomatica
                If FechaValor.HasValue Then cab.FechaValor = FechaValor.Value
                porBanco(clave) = cab
                cabeceras.Add(cab)
            End If
            Dim elem As New ElementoContabilizar
            elem.IDDocumento = CInt(row("IDDocumento"))
            elem.NDocumento = IIf(dt.Columns.Contains("NDocumento"), row("NDocumento") & String.Empty, data.NDocumento)
            elem.Row = row
            cab.Add(elem)
            cab.ImporteTotal += Importe(elem, "ImporteA")
            cab.ImporteVencimientosA += Importe(elem, "ImporteA")
        Next

        If param.ContabilidadMultiple Then
            ' The same documents are posted again in the tax exercise linked to each header's one.
            For Each cab As AsientoCabDatosBanco In cabeceras.ToArray
                Dim IDTributario As String = ejercicios.GetEntity(cab.IDEjercicio).IDEjercicioTributario
                If Length(IDTributario) = 0 Then Continue For
                Dim trib As New AsientoCabDatosBanco(IDTributario, cab.FechaApunte, cab.IDTipoApunte, cab.AgruparPorBanco)
                trib.DescApunte = cab.DescApunte
                trib.IDBanco = cab.IDBanco
                trib.DescBanco = cab.DescBanco
                trib.IDCContableBanco = cab.IDCContableBanco
                trib.IDCContableAnticipoBanco = cab.IDCContableAnticipoBanco
                trib.Comision = cab.Comision
                trib.ImporteBanco = cab.ImporteBanco
                trib.GenerarDiferenciaCambio = cab.GenerarDiferenciaCambio
                trib.ConciliacionAutomatica = cab.ConciliacionAutomatica
                trib.FechaValor = cab.FechaValor
                For Each item As ElementoContabilizar In cab.Items
                    Dim elem As New ElementoContabilizar
                    elem.IDDocumento = item.IDDocumento
                    elem.NDocumento = item.NDocumento
                    elem.Row = item.Row
                    trib.Add(elem)
                Next
                trib.ImporteTotal = cab.ImporteTotal
                trib.ImporteVencimientosA = cab.ImporteVencimientosA
                cabeceras.Add(trib)
            Next
        End If
        Return cabeceras.ToArray
    End Function

    ''' <summary>
    ''' The exchange difference of a header posted with it (GenerarDiferenciaCambio): the amount in
    ''' currency A that went through the bank less that of the dues. 0 when not asked for.
    ''' </summary>
    Friend Shared Function DiferenciaCambio(ByVal Cabecera As AsientoCab) As Double
        If Not TypeOf Cabecera Is AsientoCabDatosBanco Then Return 0
        Dim cab As AsientoCabDatosBanco = CType(Cabecera, AsientoCabDatosBanco)
        If Not cab.GenerarDiferenciaCambio OrElse cab.ImporteBanco = 0 Then Return 0
        Return cab.ImporteBanco - cab.ImporteVencimientosA
    End Function

    ''' <summary>
    ''' The bank line of a header: one line with the total of its dues (the bank amount when an
    ''' exchange difference is posted), written from the first item.
    ''' </summary>
    Friend Shared Sub LineaBanco(ByVal Doc As DocumentoAsientoContable, ByVal Tipo As String, ByVal services As ServiceProvider)
        If Doc.AsientoCabecera.Items.Length = 0 Then Exit Sub
        Dim primero As ElementoContabilizar = Doc.AsientoCabecera.Items(0)
        Dim total As Double = Suma(Doc.AsientoCabecera, "ImporteA") + DiferenciaCambio(Doc.AsientoCabecera)
        Crear(Doc, Tipo, "CuentaBanco", primero, CuentaBanco(Doc.AsientoCabecera, primero, services), total, services)
    End Sub

End Class

''' <summary>Header of the distribution (reparto) entries: the entry whose lines are distributed (AsientoOrigen).</summary>
Public Class AsientoCabReparto
    Inherits AsientoCab

    Public AsientoOrigen As DataTable

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte, ByVal AsientoOrigen As DataTable)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
        Me.AsientoOrigen = AsientoOrigen
    End Sub
End Class
