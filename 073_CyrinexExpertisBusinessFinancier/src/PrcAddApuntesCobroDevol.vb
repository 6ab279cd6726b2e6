' Posts the journal entries for returned collections and, when asked, links them to a purchase
' invoice for the return. PrepararInformacionProceso puts the input's invoice flag, invoice data
' and collection rows into the services as ProcessInfoCobroDevol and opens a transaction. The
' later tasks read that shared object. The input becomes an ArrayList of entry documents, which is
' validated and then passed through CrearFacturaDevolucion to fill invoice references. Each
' document is then posted by PrcAddAsientoTx. TratarElementosContabilizadosCorrectamente reads the
' per-entry states from DataResultadoAddApuntes, and GetResultadoAddApuntes builds the output.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE

Public Class PrcAddApuntesCobroDevol
    Inherits Process(Of DataPrcAddApuntesCobroDevol, DataResultadoAddApuntes)

    Public Overrides Sub RegisterTasks()

        ' Must run first: every later task that calls GetService(Of ProcessInfoCobroDevol) depends
        ' on the registration made here, and the transaction begun here is the one committed in
        ' TratarElementosContabilizadosCorrectamente.
        Me.AddTask(Of DataPrcAddApuntesCobroDevol)(AddressOf PrepararInformacionProceso)

        Me.AddTask(Of DataPrcAddApuntesCobroDevol, ArrayList)(AddressOf ProcesoAddApuntes.TransformarEnDocumentos)

        Me.AddTask(Of ArrayList)(AddressOf ProcesoAddApuntes.ValidarAsientosContables)

        Me.AddTask(Of ArrayList)(AddressOf CrearFacturaDevolucion)

        ' Runs PrcAddAsientoTx once per document in the ArrayList with
        ' OnExceptionBehaviour.DoNothing, so the outcome of each entry is read afterwards from the
        ' result states rather than from an exception.
        Me.AddForEachTask(Of PrcAddAsientoTx)(OnExceptionBehaviour.DoNothing)

        Me.AddTask(Of Object)(AddressOf TratarElementosContabilizadosCorrectamente)

        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)

    End Sub



    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesCobroDevol, ByVal services As ServiceProvider)
        services.RegisterService(New ProcessInfoCobroDevol(data.CrearFactura, data.DatosFactura, data.CobrosDevolucion))

        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
    End Sub

    ''' <summary>
    ''' Runs only when the input asked for an invoice. For each document it either inserts the
    ''' invoice through InsertarFraCompra or reuses the document of an existing diary line, then
    ''' stamps that document's ID and number on the document's lines that have none.
    ''' </summary>
    <Task()> Public Shared Sub CrearFacturaDevolucion(ByVal data As ArrayList, ByVal services As ServiceProvider)
        Dim ParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim DatosFactura As DataPrcFacturacionDevolucion
        Dim InfoGeneral As ProcessInfoCobroDevol = services.GetService(Of ProcessInfoCobroDevol)()
        DatosFactura = InfoGeneral.DatosFactura
        Dim ResDocFraCompra As CreateElement
        Dim cEjercicio As String
        Dim cEjercicioFra As String
        Dim dFechaApunte As Date
        Dim ImporteFraCompra As Double
        If InfoGeneral.CrearFactura Then

            Dim dRowFac() As DataRow
            Dim bd1 As Boolean
            Dim DocAsiento As DocumentoAsientoContable

            'Buscamos si ya hemos grabado en esta misma sesión una factura de Compra para este ejercicio
            'para el/los documento/s de apunte/s generado/s en la contabilización
            Dim filtroDocFraCompra As Filter
            Dim cEjercicioTributario As String
            Dim ImpTotal As Double
            Dim cValoresReadOnly As fImporte
            Dim Monedas As MonedaCache
            Dim TipoMoneda As MonedaInfo
            Dim Tipo As TipoIvaInfo


            For Each DocAsiento In data
                If ParamCont.ContabilidadMultiple Then
                    If Not DocAsiento.dtApuntes Is Nothing AndAlso DocAsiento.dtApuntes.Rows.Count > 0 Then
                        cEjercicio = CStr(DocAsiento.dtApuntes.Rows(0).Item("IDEjercicio"))
                        ' Exercise and date are taken from the first line only, so all lines of
                        ' one document are assumed to share them.
                        dFechaApunte = DocAsiento.dtApuntes.Rows(0)("FechaApunte")
                        'Ejercicio de registro  del documento y fecha del apunte generado 
                        Dim EntTipoIva As EntityInfoCache(Of TipoIvaInfo) = services.GetService(Of EntityInfoCache(Of TipoIvaInfo))()
                        Tipo = EntTipoIva.GetEntity(DatosFactura.IDTipoIVA)
                        ' Only the tax share of Precio is taken: Precio 100 with Factor 21 gives
                        ' 21, which is then converted to currency A and used below as the amount
                        ' to match in the diary.
                        ImpTotal = DatosFactura.Precio * Tipo.Factor / 100
                        Monedas = services.GetService(Of MonedaCache)()
                        TipoMoneda = Monedas.MonedaA
                        Dim DatosImporte As New ValoresAyB(ImpTotal, TipoMoneda.ID, TipoMoneda.CambioA, TipoMoneda.CambioB)
                        cValoresReadOnly = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, DatosImporte, services)
                        ImporteFraCompra = cValoresReadOnly.ImporteA
                    End If
                End If

                ' bd1 means "insert a new invoice here". It is true without multiple accounting,
                ' or when the entry's exercise is not a tax exercise. For a tax exercise the
                ' invoice is looked up in the exercise whose IDEjercicioTributario points to it.
                bd1 = Not ParamCont.ContabilidadMultiple
                If ParamCont.ContabilidadMultiple Then
                    If Length(cEjercicio) > 0 Then
                        Dim objEjercicioContableInfo As EjercicioContableInfo
                        Dim EntejercicioInfo As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                        objEjercicioContableInfo = EntejercicioInfo.GetEntity(cEjercicio)
                        If objEjercicioContableInfo.EjercicioTributario Then
                            cEjercicioTributario = cEjercicio
                            bd1 = False
                            ' Finds the ordinary exercise linked to this tax exercise. If none
                            ' exists, cEjercicioFra stays empty and no diary lookup is made.
                            Dim oEjer As DataTable = (New EjercicioContable).Filter(New StringFilterItem("IDEjercicioTributario", cEjercicio), Nothing, Nothing)
                            If oEjer.Rows.Count > 0 Then
                                cEjercicioFra = oEjer.Rows(0).Item("IDEjercicio")
                            End If
                        Else
                            bd1 = True
                            cEjercicioFra = cEjercicio
                            cEjercicioTributario = objEjercicioContableInfo.IDEjercicioTributario
                        End If
                    End If
                End If

                If bd1 Then ResDocFraCompra = ProcessServer.ExecuteTask(Of DataPrcFacturacionDevolucion, CreateElement)(AddressOf ProcesoContabilizacionCobroDevol.InsertarFraCompra, DatosFactura, services)


                ' Looks for a diary line of type 13 in the linked exercise that already carries a
                ' document, with the same date and currency-A amount, and takes its document as
                ' the invoice reference.
                If bd1 = False AndAlso Length(cEjercicioFra) > 0 AndAlso cEjercicioFra <> cEjercicio Then
                    Dim Filtro As New Filter
                    Filtro.Add(New StringFilterItem("IDEjercicio", cEjercicioFra))
                    Filtro.Add(New NumberFilterItem("IDTipoApunte", 13))
                    Filtro.Add(New IsNullFilterItem("IDDocumento", False))
                    ' The date condition is added only when a date was read, because an unset Date
                    ' equals Nothing.
                    If Not dFechaApunte = Nothing Then Filtro.Add(New StringFilterItem("FechaApunte", dFechaApunte))
                    Filtro.Add(New NumberFilterItem("ImpApunteA", ImporteFraCompra))

                    Dim D As DataTable = (New DiarioContable).Filter(Filtro, Nothing, Nothing)
                    If D.Rows.Count > 0 Then
                        ResDocFraCompra = New CreateElement
                        ResDocFraCompra.IDElement = Nz(D.Rows(0).Item("IDDocumento"), 0)
                        ResDocFraCompra.NElement = D.Rows(0).Item("NDocumento") & String.Empty
                    End If
                End If

                'Buscamos si ya hemos generado un apunte de factura de compra para el 
                '  asto de cabecera del documento que estamos trabajando
                filtroDocFraCompra = New Filter(FilterUnionOperator.Or)
                filtroDocFraCompra.Add(New NumberFilterItem("IDDocumento", 0))
                filtroDocFraCompra.Add(New IsNullFilterItem("IDDocumento"))

                Dim vFiltroAlb As String
                vFiltroAlb = filtroDocFraCompra.Compose(New AdoFilterComposer)

                dRowFac = DocAsiento.dtApuntes.Select(vFiltroAlb)

                If Not (dRowFac Is Nothing OrElse dRowFac.Length <= 0) Then
                    For Each rowFac As DataRow In dRowFac
                        ' When no invoice was created or found, the lines are left without a
                        ' document.
                        If Not ResDocFraCompra Is Nothing Then
                            rowFac.Item("IDDocumento") = ResDocFraCompra.IDElement
                            rowFac.Item("NDocumento") = ResDocFraCompra.NElement
                        End If
                    Next
                End If


                'Grabamos el nº de documento de factura para
                'modificar el documento de cobro cargado en la interfaz
                If bd1 AndAlso Not ResDocFraCompra Is Nothing Then
                    ' Every returned collection row gets the invoice ID, but only for an invoice
                    ' inserted here; a document reused from the diary is not written back.
                    For Each cobro As DataRow In InfoGeneral.CobrosDevolucion.Rows
                        cobro("IDFacturaCompra") = ResDocFraCompra.IDElement
                    Next
                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Handles only states marked NoPuedeGrabarCabecera that still have lines in the result. It
    ''' copies that entry's exercise and number onto the collection rows, saves them through
    ''' Cobro.DevolucionCobros, deletes the generated entry and commits. This runs once per matching
    ''' state.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As Object, ByVal services As ServiceProvider)
        Dim JustificantesCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim resultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If Not resultado.Estados Is Nothing Then
            For Each valEst As DataAsientoEstado In resultado.Estados.Items.Values
                'Proceso I
                If valEst.Estado = EnumAsientosEstado.NoPuedeGrabarCabecera Then
                    Dim filtro As New Filter
                    filtro.Add(New StringFilterItem("IDEjercicio", valEst.IDEjercicio))
                    filtro.Add(New NumberFilterItem("NAsiento", valEst.NAsiento))
                    Dim Adofiltro As String = filtro.Compose(New AdoFilterComposer)
                    ' Lines are matched by exercise and entry number, so a state with no lines in
                    ' resultado.Asientos is skipped and nothing is saved or committed for it.
                    Dim rows() As DataRow = resultado.Asientos.Apuntes.Select(Adofiltro)
                    If rows.Length > 0 Then
                        Dim JustificanteInfo As EjercicioContableInfo = JustificantesCache.GetEntity(valEst.IDEjercicio)

                        Dim params As ProcessInfoCobroDevol = services.GetService(Of ProcessInfoCobroDevol)()

                        'Actualizamos los datos en el objeto que teníamos actualizado con la información de Vto
                        For Each row As DataRow In params.CobrosDevolucion.Rows
                            ' The target columns depend on the exercise: a tax exercise writes
                            ' IDEjercicioTributario and NAsientoTributario, and any other exercise
                            ' writes IDEjercicio and NAsiento.
                            If JustificanteInfo.EjercicioTributario Then
                                row("IDEjercicioTributario") = valEst.IDEjercicio
                                row("NAsientoTributario") = valEst.NAsiento
                            Else
                                row("IDEjercicio") = valEst.IDEjercicio
                                row("NAsiento") = valEst.NAsiento
                            End If
                        Next
                        'Actualizamos el objeto del bd
                        ProcessServer.ExecuteTask(Of DataTable, Integer())(AddressOf Cobro.DevolucionCobros, params.CobrosDevolucion, services)
                        Dim dataElm2 As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(rows(0).Item("IDEjercicio")), valEst.NAsiento, resultado.Asientos)

                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dataElm2, services)

                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                    End If
                End If
                'Fin II proceso

            Next
        End If
    End Sub

End Class
