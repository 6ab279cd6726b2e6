' Wraps journal-entry (apunte) generation for sales invoices in a transaction and reconciles the
' generated entries with each invoice's posting state. Before the shared PrcAddApuntes sub-process
' runs, entries for invoices found as posted, unposted or in draft collections/payments state are
' handed to ProcesoAddApuntes.EliminarAsientosContabilizados according to the fiscal year's
' tributario flag, and recorded in the DataResultadoAddApuntes held by the service provider.
' Afterwards each entry marked NoContabilizar updates its invoices and their collections, has its
' generated entry removed, and the transaction is committed. DataActualizarFacturasCobros carries
' one invoice's id, entry date and fiscal year into ActualizarFacturasCobros. Option Compare Text
' makes = string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio


Public Class PrcAddApuntesFV
    Inherits Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

    ''' <summary>
    ''' The order matters: the transaction opens before any entry is removed, validation runs on the
    ''' input rows before PrcAddApuntes generates entries, and the post-processing reads the states
    ''' that validation and the sub-process left in the shared result before GetResultadoAddApuntes
    ''' builds the output.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAddApuntes)(AddressOf Comunes.BeginTransaction)
        Me.AddTask(Of DataPrcAddApuntes)(AddressOf ValidarEstadoElementosContabilizados)
        Me.AddProcess(Of PrcAddApuntes)()
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)

        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

    ''' <summary>
    ''' Does nothing when data, its Apuntes table or its rows are missing, so an empty request goes
    ''' straight to the sub-process.
    ''' </summary>
    <Task()> Public Shared Sub ValidarEstadoElementosContabilizados(ByVal data As DataPrcAddApuntes, ByVal services As ServiceProvider)
        If Not data Is Nothing AndAlso Not data.Apuntes Is Nothing AndAlso data.Apuntes.Rows.Count > 0 Then

            Dim dvFac As New FacturaVentaCabecera
            Dim dtFac As Data.DataTable
            Dim lst As List(Of DataIDAsiento)
            Dim ejercicioContable As New EjercicioContable
            Dim dtEjer As Data.DataTable
            Dim lstIDApuntes As List(Of Object)
            Dim idApunte As Integer
            Dim Estado As Object
            Dim SAsientosContabilizados As AsientoContabilizado
            Dim resp As DataResultadoAddApuntes

            ' Rows without IDDocumento are ignored, and Distinct makes each invoice's state lookup
            ' run once even when it has many apunte rows.
            lstIDApuntes = (From add In data.Apuntes _
                           Where Not add.IsNull("IDDocumento") _
                           Select add.Item("IDDocumento")).Distinct.ToList

            If Not lstIDApuntes Is Nothing AndAlso lstIDApuntes.Count > 0 Then
                ' El proceso de eliminación de asientos contabilizados debe hacerse una sola vez por asiento
                SAsientosContabilizados = New AsientoContabilizado

                ' The loop variable is Integer while the list holds Object values, so each
                ' IDDocumento is converted implicitly as it is read.
                For Each idApunte In lstIDApuntes

                    Dim fv As New Filter
                    fv.Add(New NumberFilterItem("IDFactura", idApunte))
                    ' Only invoices whose Estado is not NoContabilizado are returned, so an
                    ' invoice never posted leaves dtFac empty and its apuntes untouched.
                    fv.Add(New NumberFilterItem("Estado", FilterOperator.NotEqual, enumContabilizado.NoContabilizado))
                    dtFac = dvFac.Filter(fv)

                    If dtFac.Rows.Count > 0 Then
                        ' destruyo y creo los apuntes
                        Estado = Nz(dtFac.Rows(0).Item("Estado"), enumContabilizado.NoContabilizado)

                        If Estado = enumContabilizado.Contabilizado Then
                            ' Caso A: Intentar generar asientos de una factura ya contabilizada --> NO HACER NADA
                            ' Si hay apuntes a contabilizar es que ya existian o que para una factura ya contabilizada
                            ' se han creado nuevos apuntes sin haberla descontabilizado

                            ' Se recorren las facturas con apuntes relacionados
                            ' Ver qué Facturas son las que no hay que contabilizar y eliminar los apuntes generados
                            lst = (From add In data.Apuntes _
                                   Where Not add.IsNull("IDDocumento") AndAlso add.Item("IDDocumento") = idApunte _
                                   Select New DataIDAsiento(CStr(add.Item("IDEjercicio")), CInt(add.Item("NAsiento")))).Distinct.ToList

                            ' Every branch collects the (IDEjercicio, NAsiento) pairs of this
                            ' invoice's apuntes; SAsientosContabilizados is shared across all
                            ' invoices, so an entry reached again through another invoice is not
                            ' passed on a second time.
                            If lst.Count > 0 Then
                                For Each itm As DataIDAsiento In lst
                                    If Not SAsientosContabilizados.Contains(itm) Then
                                        ' Eliminar los asientos contabilizados por tener ya facturas contabilizadas
                                        Dim dtElim As New ProcesoAddApuntes.DataEliminarAsientosGenerados(itm.IDEjercicio, itm.NAsiento, data)
                                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados) _
                                            (AddressOf ProcesoAddApuntes.EliminarAsientosContabilizados, dtElim, services)
                                        SAsientosContabilizados.Add(itm)
                                    End If
                                Next
                            End If
                        ElseIf Estado = enumContabilizado.Descontabilizado Then
                            '  Generar un asiento sin contabilizar para una factura que ya estaba contabilizada
                            '  y se ha descontabilizado
                            '  Tendrá asientos contabilizados en ambos ejercicios
                            '  verificar qué ejercicio es el contabilizado para generar los asientos en dicho ejercicio

                            lst = (From add In data.Apuntes _
                                   Where Not add.IsNull("IDDocumento") AndAlso add.Item("IDDocumento") = idApunte _
                                   Select New DataIDAsiento(CStr(add.Item("IDEjercicio")), CInt(add.Item("NAsiento")))).Distinct.ToList

                            If lst.Count > 0 Then
                                For Each itm As DataIDAsiento In lst
                                    If Not SAsientosContabilizados.Contains(itm) Then
                                        ' Eliminar los asientos contabilizados en este ejercicio porque solo se deben contabilizar en el ejercicio NO tributario
                                        Dim fc As New Filter
                                        ' With an unposted invoice whose apuntes fall in fiscal
                                        ' years E1 (EjercicioTributario False) and E2 (True), this
                                        ' filter finds E1 only, so only the E1 entry is passed to
                                        ' EliminarAsientosContabilizados and E2 is left as
                                        ' generated.
                                        fc.Add(New StringFilterItem("IDEjercicio", itm.IDEjercicio))
                                        fc.Add(New BooleanFilterItem("EjercicioTributario", False))
                                        dtEjer = ejercicioContable.Filter(fc)

                                        If dtEjer.Rows.Count > 0 Then
                                            Dim dtElim As New ProcesoAddApuntes.DataEliminarAsientosGenerados(itm.IDEjercicio, itm.NAsiento, data)
                                            ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados) _
                                                (AddressOf ProcesoAddApuntes.EliminarAsientosContabilizados, dtElim, services)
                                            SAsientosContabilizados.Add(itm)
                                        End If
                                    End If
                                Next
                            End If
                        ElseIf Estado = enumContabilizado.EcheqBorrador Then
                            '  Generar un asiento sin contabilizar para una factura que se estaba generando apuntes
                            '  pero que ha sido modificado por cobros/pagos en BORRADOR

                            lst = (From add In data.Apuntes _
                                   Where Not add.IsNull("IDDocumento") AndAlso add.Item("IDDocumento") = idApunte _
                                   Select New DataIDAsiento(CStr(add.Item("IDEjercicio")), CInt(add.Item("NAsiento")))).Distinct.ToList

                            If lst.Count > 0 Then
                                For Each itm As DataIDAsiento In lst
                                    If Not SAsientosContabilizados.Contains(itm) Then
                                        ' Eliminar los asientos contabilizados en el ejercicio Tributario ya que se contabilizarán en el NO Tributario
                                        Dim fc As New Filter
                                        ' The reverse of the unposted case: here only entries in a
                                        ' fiscal year flagged tributario are passed on, so for the
                                        ' E1/E2 example only the E2 entry is removed.
                                        fc.Add(New StringFilterItem("IDEjercicio", itm.IDEjercicio))
                                        fc.Add(New BooleanFilterItem("EjercicioTributario", True))
                                        dtEjer = ejercicioContable.Filter(fc)

                                        If dtEjer.Rows.Count > 0 Then
                                            Dim dtElim As New ProcesoAddApuntes.DataEliminarAsientosGenerados(itm.IDEjercicio, itm.NAsiento, data)
                                            ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados) _
                                                (AddressOf ProcesoAddApuntes.EliminarAsientosContabilizados, dtElim, services)
                                            SAsientosContabilizados.Add(itm)
                                        End If
                                    End If
                                Next
                            End If
                        End If  ' Estado=1 (contabilizado)
                    End If  ' dtFac.rows.count>0 
                Next

                ' Al no poderse contabilizar, se indica en el Resultado el estado asiento que indica el error
                If SAsientosContabilizados.Count() > 0 Then

                    ' The result object comes from the service provider, the same source
                    ' TratarElementosContabilizadosCorrectamente reads, and Estados is created on
                    ' first use.
                    resp = services.GetService(Of DataResultadoAddApuntes)()

                    If resp.Estados Is Nothing Then resp.Estados = New EstadosAsiento

                    For Each a As DataIDAsiento In SAsientosContabilizados.Lista
                        ' Only collected entries whose recorded state is already NoContabilizar
                        ' receive the YaContabilizado state and the localised already-posted
                        ' message; other collected entries keep whatever state they had.
                        If resp.Estados.GetEstado(a.IDEjercicio, a.NAsiento).Estado = enumSituacionAsientoControl.NoContabilizar Then
                            resp.NumApuntesGenerados += 0
                            Dim sMsg As String = AdminData.GetMessageText("Ya está contabilizada la Factura en el Ejercicio " & Quoted(a.IDEjercicio) & ".")
                            resp.Estados.AddEstado(a.IDEjercicio, a.NAsiento, New DataAsientoEstado(a.IDEjercicio, a.NAsiento, _
                                ResultadoADDApuntes.YaContabilizado, String.Empty, enumSituacionAsientoControl.NoContabilizar, sMsg))
                        End If
                    Next
                End If

            End If  ' lstIDAps
        End If
    End Sub

    ''' <summary>
    ''' Runs after PrcAddApuntes; data is that sub-process's result, whose Asientos.Apuntes rows are
    ''' searched, while states and the table used for removal come from the provider's
    ''' DataResultadoAddApuntes.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        Dim resInternalAdd As DataResultadoAddApuntes
        resInternalAdd = services.GetService(Of DataResultadoAddApuntes)()

        If Not resInternalAdd.Estados Is Nothing Then

            ' Only entries in the NoContabilizar state are processed; any other state is left for
            ' GetResultadoAddApuntes to report.
            For Each estado As DataAsientoEstado In resInternalAdd.Estados.Items.Values
                If estado.Estado = enumSituacionAsientoControl.NoContabilizar Then
                    Dim f As New Filter
                    Dim si As String
                    Dim s As Data.DataRow()
                    Dim idApunte As Integer

                    f.Add(New StringFilterItem("IDEjercicio", estado.IDEjercicio))
                    f.Add(New NumberFilterItem("NAsiento", estado.NAsiento))
                    ' The filter is composed into an ADO.NET expression so DataTable.Select can
                    ' find every apunte row of one entry, e.g. IDEjercicio E1 and NAsiento 5.
                    si = f.Compose(New AdoFilterComposer)

                    s = data.Asientos.Apuntes.Select(si)

                    If s.Length > 0 Then
                        ' Each invoice in the entry is updated once, using the date and exercise
                        ' of its first line.
                        Dim idsTratados As New List(Of Integer)
                        For Each r As Data.DataRow In s
                            ' With rows for invoices 10, 10 and 12, ActualizarFacturasCobros runs
                            ' for 10 with the first row's FechaApunte and IDEjercicio, then for
                            ' 12; rows without IDDocumento are skipped.
                            If Not r.IsNull("IDDocumento") AndAlso Not idsTratados.Contains(CInt(r.Item("IDDocumento"))) Then
                                idApunte = r.Item("IDDocumento")
                                idsTratados.Add(idApunte)
                                'Actualizar Factura
                                Dim act As New DataActualizarFacturasCobros(idApunte, r.Item("FechaApunte"), r.Item("IDEjercicio"))
                                ProcessServer.ExecuteTask(Of DataActualizarFacturasCobros) _
                                    (AddressOf PrcAddApuntesFV.ActualizarFacturasCobros, act, services)
                            End If
                        Next

                        ' The fiscal year is taken from the first matching row, and the removal
                        ' works on the provider result's Asientos rather than on data.Asientos.
                        Dim dtElimin As New ProcesoAddApuntes.DataEliminarAsientosGenerados(s(0).Item("IDEjercicio"), estado.NAsiento, resInternalAdd.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados) _
                            (AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dtElimin, services)
                        ' CommitTransaction runs inside the loop, once for each NoContabilizar
                        ' entry that had matching rows, after its invoices were updated and its
                        ' entry removed.
                        ProcessServer.ExecuteTask(Of Boolean) _
                            (AddressOf Comunes.CommitTransaction, True, services)

                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads the invoice by primary key and does nothing if it is missing or already Contabilizado;
    ''' otherwise it recalculates the invoice state, restamps its posting date and rewrites its
    ''' collections, saving both in one update package.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarFacturasCobros(ByVal data As DataActualizarFacturasCobros, ByVal services As ServiceProvider)
        Dim dvFactura As New FacturaVentaCabecera
        Dim dtFactura As Data.DataTable = dvFactura.SelOnPrimaryKey(data.IDFactura)
        Dim dvCobros As Data.DataTable
        Dim paramFV As ParametroFacturaVenta
        Dim cobroRem As EntityInfoCache(Of FormaPagoInfo)
        Dim estCobro As EntityInfoCache(Of EstadoCobroInfo)

        If Not dtFactura Is Nothing AndAlso dtFactura.Rows.Count > 0 Then

            ' The estado column is compared directly with the enum, relying on late binding to
            ' convert the stored value.
            If dtFactura.Rows(0).Item("estado") <> enumContabilizado.Contabilizado Then

                ' Esta validación de estado se hace para cubrir el caso en el que en una generación de cartera
                ' se hayan generado varios asientos para la misma factura (= cobros/pagos en borrador)
                Dim dataV As New Comunes.DataValidarEstado(data.IDFactura, enumDiarioTipoApunte.FacturaVenta)
                ' The state is recomputed from the invoice's entries rather than set to posted,
                ' covering a collection run that produced several entries for one invoice.
                dtFactura.Rows(0).Item("estado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dataV, services)

                ' The invoice's posting date is always today, while the exempt collections below
                ' take the entry date carried in data.
                dtFactura.Rows(0).Item("FechaContabilizacion") = Date.Today

                ' Every collection linked to the invoice is loaded; when there are none, only the
                ' invoice itself is saved.
                dvCobros = New Cobro().Filter(New NumberFilterItem("IDFactura", data.IDFactura))

                If Not dvCobros Is Nothing AndAlso dvCobros.Rows.Count > 0 Then
                    paramFV = services.GetService(Of ParametroFacturaVenta)()
                    cobroRem = services.GetService(Of EntityInfoCache(Of FormaPagoInfo))()
                    estCobro = services.GetService(Of EntityInfoCache(Of EstadoCobroInfo))()

                    For Each dr As Data.DataRow In dvCobros.Rows

                        ' For an exempt invoice type each collection is marked exempt and posted,
                        ' dated with the entry's date and moved to the entry's fiscal year, and
                        ' the declaration date and matching payment are then recalculated from the
                        ' row.
                        If dtFactura.Rows(0).Item("IDTipoAsiento") = enumTipoAsientoFV.VT_Exento Then
                            dr.Item("Situacion") = enumCobroSituacion.Exento
                            dr.Item("Contabilizado") = enumContabilizado.Contabilizado

                            dr.Item("FechaCobro") = data.FechaContabilizacion
                            dr.Item("FechaContabilizacion") = Date.Today
                            dr.Item("IDEjercicio") = data.IDEjercicio

                            ProcessServer.ExecuteTask(Of IPropertyAccessor) _
                                (AddressOf Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(dr), services)

                            ProcessServer.ExecuteTask(Of IPropertyAccessor) _
                                (AddressOf Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(dr), services)

                        End If
                        ' The invoice's own bank is copied only into collections without one:
                        ' invoice bank B1 fills an empty collection bank but leaves B2 in place.
                        If Length(dtFactura.Rows(0).Item("IdBancoPropio")) > 0 AndAlso Length(dr.Item("IdBancoPropio")) = 0 Then
                            dr.Item("IdBancoPropio") = dtFactura.Rows(0).Item("IdBancoPropio")
                        End If
                        ' Length returns a number used as a Boolean, so any non-empty client bank
                        ' on the invoice overwrites the collection's value unconditionally.
                        If Length(dtFactura.Rows(0).Item("IdClienteBanco")) Then
                            dr.Item("IdClienteBanco") = dtFactura.Rows(0).Item("IdClienteBanco")
                        End If

                        ' Remittable payment methods take the grouping from the sales-invoice
                        ' parameters; otherwise the grouping of the collection's Situacion is
                        ' used, which for exempt invoices is the Exento situation set above.
                        If cobroRem.GetEntity(dtFactura.Rows(0).Item("IDFormaPago")).CobroRemesable Then
                            dr.Item("IDAgrupacion") = paramFV.AgrupacionCobroRemesable
                        Else
                            dr.Item("IDAgrupacion") = estCobro.GetEntity(dr.Item("Situacion")).IDAgrupacion
                        End If
                    Next
                End If

                ' The invoice and its collections are saved together in one update package inside
                ' the transaction opened by RegisterTasks.
                Dim up As New UpdatePackage
                up.Add(dtFactura)
                up.Add(dvCobros)
                BusinessHelper.UpdatePackage(up)

            End If  'dtFactura.rows(0).item("estado")<>contabilizado
        End If
    End Sub

End Class

''' <summary>
''' Serializable argument for ActualizarFacturasCobros: IDFactura selects the invoice, and
''' FechaContabilizacion and IDEjercicio come from the first apunte row of that invoice within the
''' entry.
''' </summary>
<Serializable()> Public Class DataActualizarFacturasCobros
    Public IDFactura As Integer
    Public FechaContabilizacion As Date
    Public IDEjercicio As String
    Public Sub New(ByVal IDFactura As Integer, ByVal FechaContabilizacion As Date, ByVal IDEjercicio As String)
        Me.IDFactura = IDFactura
        Me.FechaContabilizacion = FechaContabilizacion
        Me.IDEjercicio = IDEjercicio
    End Sub
End Class
