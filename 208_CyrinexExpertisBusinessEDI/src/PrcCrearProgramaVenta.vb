' Builds or refreshes a sales program from an EDI order header as a chain of tasks run in
' registration order. The first task turns the ProgramaCabEDI into a DocumentoProgramaVenta, and
' every later task receives that same document. Defaults and the program identifier are set only
' while the header row is still in Added state. Lines are copied from the order's EDI lines,
' priced in the header currency, saved, and the program ID is added to the EDI log.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine


Public Class PrcCrearProgramaVenta
    Inherits Process

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Order matters: CrearLineas copies IdPrograma from the header, so the identifier task must
    ''' run first, totals need the created lines, and ResultadoLog reads IDPrograma after
    ''' UpdateDocument has saved.
    ''' </summary>
    Public Overrides Sub RegisterTasks()

        AddTask(Of ProgramaCabEDI, DocumentoProgramaVenta)(AddressOf CrearDocumentoProgramaVenta)
        AddTask(Of DocumentoProgramaVenta)(AddressOf AsignarValoresPorDefecto)
        AddTask(Of DocumentoProgramaVenta)(AddressOf AsignarIdentificadorPrograma)
        AddTask(Of DocumentoProgramaVenta)(AddressOf CrearLineas)
        AddTask(Of DocumentoProgramaVenta)(AddressOf CalcularTotales)
        AddTask(Of DocumentoProgramaVenta)(AddressOf Business.General.Comunes.UpdateDocument)
        AddTask(Of DocumentoProgramaVenta)(AddressOf ResultadoLog)

    End Sub

#Region " Creación del Documento"

    ''' <summary>
    ''' Len of Nothing is 0, so a null or empty IDPrograma counts as a new program; otherwise the
    ''' stored program is loaded by key and the EDI header replaces its Cabecera.
    ''' </summary>
    <Task()> Public Shared Function CrearDocumentoProgramaVenta(ByVal data As ProgramaCabEDI, ByVal services As ServiceProvider) As DocumentoProgramaVenta
        Dim CrDevProv As DocumentoProgramaVenta

        If Len(data.IDPrograma) = 0 Then
            ' Si es nuevo, crear el DocumentoVenta
            CrDevProv = New DocumentoProgramaVenta(data, services)
        Else
            ' Si no es nuevo, crear el DocumentoVenta por su clave primaria
            CrDevProv = New DocumentoProgramaVenta(data.IDPrograma)
            CrDevProv.Cabecera = data
        End If

        Return CrDevProv
    End Function

#End Region

#Region " Creación de la cabecera"

    ''' <summary>
    ''' Only a header still in Added state gets defaults, so a loaded program keeps its stored
    ''' values.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPorDefecto(ByVal doc As DocumentoProgramaVenta, ByVal services As ServiceProvider)
        'Asignar Valores por defecto
        If doc.HeaderRow.RowState = DataRowState.Added Then ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProgramaCabecera.FillDefaultValues, doc.HeaderRow, services)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificadorPrograma(ByVal doc As DocumentoProgramaVenta, ByVal services As ServiceProvider)
        'Obtener identificador de programa de venta
        If doc.HeaderRow.RowState = DataRowState.Added Then ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProgramaCabecera.AsignarIdentificador, doc.HeaderRow, services)
    End Sub

#End Region

#Region "Crear lineas"

    ''' <summary>
    ''' Reads only this order's EDI lines with Equivalencia 1 and Procesar True and appends one new
    ''' program line for each; lines already in the document are left as they are.
    ''' </summary>
    <Task()> Public Shared Sub CrearLineas(ByVal doc As DocumentoProgramaVenta, ByVal services As ServiceProvider)
        Dim Cab As ProgramaCabEDI
        Dim dtLinea As DataTable = doc.dtLineas
        Dim dr As DataRow, dr1 As DataRow
        Dim Lin As New Negocio.ProgramaLinea
        Dim dtDatos As DataTable
        Dim fDatos As Filter

        fDatos = New Filter
        Cab = doc.Cabecera

        fDatos.Add(New NumberFilterItem("IDPedidoEDI", Cab.IDPedidoEDI))
        fDatos.Add(New NumberFilterItem("Equivalencia", 1))
        fDatos.Add(New BooleanFilterItem("Procesar", True))
        dtDatos = New BE.DataEngine().Filter("VCTLCIPedidosLineasEDI", fDatos)

        For Each dr In dtDatos.Rows
            dr1 = dtLinea.NewRow
            ' The row is added to the table before the identifier and default-value tasks run on
            ' it.
            dtLinea.Rows.Add(dr1)
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf Negocio.ProgramaLinea.AsignarIdentificador, dr1, services)
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf Negocio.ProgramaLinea.AsignarValoresPredeterminados, dr1, services)

            ' The header's customer is passed in the context given to each business rule applied
            ' below.
            Dim ctx As New BusinessData
            ctx.Add("IDCLiente", doc.HeaderRow("IDCliente"))
            dr1("IdPrograma") = doc.HeaderRow("IdPrograma")
            dr1("IDArticulo") = dr("IDArticulo")
            dr1("FechaEntrega") = dr("FechaEntrega")
            Lin.ApplyBusinessRule("IDArticulo", dr("IDArticulo"), dr1, ctx)
            ' These discounts and the EDI price are written after the IDArticulo rule, so they
            ' override whatever that rule put in those columns.
            dr1("Dto1") = 0
            dr1("Dto2") = 0
            dr1("Dto3") = 0
            dr1("Precio") = dr("Precio")
            dr1("QPrevista") = dr("QProgramada")
            Lin.ApplyBusinessRule("QPrevista", dr("QProgramada"), dr1, ctx)
            dr1("RefCliente") = dr("RefCliente")
            Lin.ApplyBusinessRule("RefCliente", dr("RefCliente"), dr1, ctx)
            ' Written again after the rules so the EDI delivery date wins over any value a rule
            ' set.
            dr1("FechaEntrega") = dr("FechaEntrega")
            dr1("Muelle") = dr("Muelle")
            dr1("PuntoDescarga") = dr("PuntoDescarga")
            dr1("Revision") = dr("Revision")
            dr1("Eliminar") = False
        Next
    End Sub

#End Region

#Region "Totales"

    ''' <summary>
    ''' Does nothing when the header has no currency or the lookup returns Nothing.
    ''' </summary>
    <Task()> Public Shared Sub CalcularTotales(ByVal doc As DocumentoProgramaVenta, ByVal services As ServiceProvider)
        Dim moneda As MonedaInfo
        If Length(doc.HeaderRow("IDMoneda")) > 0 Then
            Dim datos As New Moneda.DatosObtenerMoneda
            datos.IDMoneda = doc.HeaderRow("IDMoneda")
            moneda = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Business.General.Moneda.ObtenerMoneda, datos, services)

            If Not moneda Is Nothing Then
                Dim LinDto As DataRow
                For Each LinDto In doc.dtLineas.Rows
                    LinDto("Precio") = xRound(Nz(LinDto("Precio"), 0), moneda.NDecimalesPrecio)

                    'Calcular el importe
                    If Nz(LinDto("UdValoracion"), 0) > 0 Then

                        ' Example: Precio 10, QPrevista 100, UdValoracion 10 and all discounts 0
                        ' give 10 × 10 × 1 × 1 × 1 = 100; when UdValoracion is 0 or null, Importe
                        ' keeps its previous value.
                        LinDto("Importe") = LinDto("Precio") * (LinDto("QPrevista") / LinDto("UdValoracion")) * (1 - LinDto("Dto1") / 100) * (1 - LinDto("Dto2") / 100) * (1 - LinDto("Dto3") / 100)

                    End If

                    ' Each line goes to MantenimientoValoresAyB together with the currency ID and
                    ' its A and B exchange rates.
                    Dim tr As New Negocio.ValoresAyB(New BE.DataRowPropertyAccessor(LinDto), moneda.ID, moneda.CambioA, moneda.CambioB)
                    ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Engine.IPropertyAccessor)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresAyB, tr, services)
                Next
            End If
        End If
    End Sub

#End Region

#Region "Resultado Log"

    <Task()> Public Shared Sub ResultadoLog(ByVal doc As DocumentoProgramaVenta, ByVal services As ServiceProvider)
        ' When no log service is registered, a local log is created, so the entry is added there
        ' but never reaches a shared log.
        Dim log As LogProcessEDI = services.GetService(Of LogProcessEDI)()
        If log Is Nothing Then
            log = New LogProcessEDI()
        End If
        Dim Item As New LogProcessEDIItem
        Item.Contador = doc.HeaderRow("IDPrograma")
        Item.TipoDocumento = Business.BusinessEnum.enumTipoDocumentoCreado.Programa_Venta
        log.LogProcessItems.Add(Item)

    End Sub

#End Region

End Class
