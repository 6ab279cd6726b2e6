' Reverses the accounting of payments and collections. Descontabilizar runs
' PrepararInformacionProceso, RecuperarElementosDescontabilizar and DescontabilizarPagos in that
' order, and all three share the same DataDescontabilizacion and ServiceProvider. The first step
' registers a ProcessInfoContabilizacion holding the requested new situation, which the
' per-payment steps later read back from the services. The second step replaces
' data.ElementosDescontabilizar with the accounted rows to undo. Rows whose IDTipoApunte is Cobro
' go through the compensation path, which clears whole journal entries; every other row is handled
' one payment at a time, depending on whether it unbalances its entry.
Option Compare Text
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes

Namespace Global.Cyrinex.Expertis.Business.Financiero
  ''' <summary>
  ''' The class has only shared task methods and no state of its own, so everything passed between
  ''' steps travels in data or in services.
  ''' </summary>
  Public Class ContabilizacionPago

#Region " Proceso de Descontabilización "

    ''' <summary>
    ''' The order matters: later steps read the ProcessInfoContabilizacion registered first and the
    ''' rows loaded second.
    ''' </summary>
    <Task()> Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)

      ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf PrepararInformacionProceso, data, services)
      ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf RecuperarElementosDescontabilizar, data, services)
      ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarPagos, data, services)

    End Sub

    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
      ' A missing NuevaSituacion becomes -1, which later steps treat as keeping the current
      ' Situacion. For example, Nothing gives -1 and Situacion is left alone, while 2 sets
      ' Situacion to 2 on payments that qualify.
      Dim i As Integer = Nz(data.NuevaSituacion, -1)
      services.RegisterService(New ProcessInfoContabilizacion(i))
    End Sub

    ''' <summary>
    ''' Payments are selected either by the caller's rows, of which only IDPago is used, or by
    ''' IDProcess; when rows are supplied, they take precedence. The result overwrites
    ''' ElementosDescontabilizar, so later steps see only IDPago, IDEjercicio, IDTipoApunte and
    ''' NAsiento.
    ''' </summary>
    <Task()> Public Shared Sub RecuperarElementosDescontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)

      Dim fDes As New Filter
      ' Fails only when no IDProcess and no row were supplied.
      If data.IDProcess.Equals(Guid.Empty) AndAlso (data.ElementosDescontabilizar Is Nothing OrElse data.ElementosDescontabilizar.Rows.Count = 0) Then
        BE.ApplicationService.GenerateError("Debe indicar algún Pago para Descontabilizar. Revise sus datos.")
      End If
      If Not data.ElementosDescontabilizar Is Nothing AndAlso data.ElementosDescontabilizar.Rows.Count > 0 Then
        Dim fDet As New Filter(FilterUnionOperator.Or)
        For Each oRow As DataRow In data.ElementosDescontabilizar.Rows
          fDet.Add(New NumberFilterItem("IDPago", oRow("IDPago")))
        Next
        fDes.Add(fDet)
      Else
        fDes.Add(New GuidFilterItem("IDProcess", data.IDProcess))
      End If
      ' Payments that are not accounted are excluded, so items already reversed are not picked up
      ' again.
      fDes.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, enumContabilizado.NoContabilizado))
      Dim f As New Filter(FilterUnionOperator.Or)
      f.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Pago))
      f.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Cobro))
      fDes.Add(f)
      data.ElementosDescontabilizar = New BE.DataEngine().Filter("NegDescontabilizarPago", fDes, "IDPago,IDEjercicio,IDTipoApunte,NAsiento")
    End Sub

    ''' <summary>
    ''' Compensation runs first, then the rest. The two paths work on disjoint slices of
    ''' ElementosDescontabilizar, split on IDTipoApunte being Cobro or not.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarPagos(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
      ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarCompensacion, data, services)
      ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarNoCompensacion, data, services)
    End Sub

    ''' <summary>
    ''' Undoes compensation entries: for each distinct exercise and entry it deletes the Cobro-type
    ''' journal lines, then recomputes Contabilizado and resets Situacion on the payments and
    ''' collections those lines point to.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarCompensacion(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
      Dim fDia As New Filter
      Dim iEjercicio As String
      Dim iAsiento As Integer

      Dim oParametro As ParametroContabilizacion
      Dim oEjercicioInfoCache As EntityInfoCache(Of EjercicioContableInfo)

      Dim iPagos(), iCobros() As Integer
      Dim oCobros, oPagos As DataTable
      Dim oValues() As Object
      ReDim iPagos(-1)
      ReDim iCobros(-1)
      ReDim oValues(-1)

      oParametro = services.GetService(Of ParametroContabilizacion)
      oEjercicioInfoCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

      Dim fDiario As New Filter
      Dim f As New Filter(FilterUnionOperator.Or)
      f.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Cobro))
      ' The filter is composed into an ADO expression so that DataTable.Select can keep only the
      ' in-memory Cobro rows.
      Dim StrFil As String = f.Compose(New AdoFilterComposer)

      ' Sorting by exercise and entry puts rows of the same entry next to each other, so the check
      ' below handles each entry once. For example, rows (E1,5),(E1,5),(E1,7) trigger work for
      ' entries 5 and 7 only.
      For Each dr As DataRow In data.ElementosDescontabilizar.Select(StrFil, "IDEjercicio,NAsiento")

        If iEjercicio <> dr("IDEjercicio") OrElse iAsiento <> dr("NAsiento") Then


          fDia.Clear()
          fDiario.Clear()

          fDiario.Add(New StringFilterItem("IDEjercicio", dr("IDEjercicio")))
          fDiario.Add(New NumberFilterItem("NAsiento", dr("NAsiento")))
          fDia.Add(fDiario)
          fDia.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Cobro))

          ' These lists are reset for each entry so that IDs from the previous entry are not
          ' deleted or updated again.
          ReDim iPagos(-1)
          ReDim iCobros(-1)
          ReDim oValues(-1)

          Dim oDiario As New DiarioContable
          Dim dt As DataTable = oDiario.Filter(fDia)
          If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
              ' Debit lines identify payments and all other lines identify collections. Under
              ' Option Compare Text, a lowercase "d" also counts as a debit.
              If row("DH") = "D" Then
                ReDim Preserve iPagos(iPagos.Length)
                iPagos(iPagos.Length - 1) = row("IDDocumento")
              Else
                ReDim Preserve iCobros(iCobros.Length)
                iCobros(iCobros.Length - 1) = row("IDDocumento")
              End If
              ReDim Preserve oValues(oValues.Length)
              oValues(oValues.Length - 1) = row("IDDocumento")
            Next
          End If

          ' Deletes the Cobro-type lines of these documents in the row's exercise before the
          ' source documents are reset.
          If oValues.Length > 0 Then
            Dim fd As New Filter
            fd.Add(New InListFilterItem("IDDocumento", oValues, FilterType.String))
            fd.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Cobro))
            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, New DiarioContable.DataDeleteWhereFilter(dr("IDEjercicio"), fd), services)
          End If

          ' Actualizar el Cobro.
          If Not iCobros Is Nothing AndAlso iCobros.Length > 0 Then
            Dim p(iCobros.Length - 1) As Object
            iCobros.CopyTo(p, 0)
            oCobros = New Negocio.Cobro().Filter(New InListFilterItem("IDCobro", p, FilterType.String))
            If Not oCobros Is Nothing AndAlso oCobros.Rows.Count > 0 Then
              For Each rCobro As DataRow In oCobros.Rows
                ' ValidarEstado, with Descontabilizar set, computes the new Contabilizado value,
                ' and the collection goes back to NoConciliado.
                Dim cro As New DataValidarEstado(rCobro("IDCobro"), enumDiarioTipoApunte.Cobro)
                cro.Descontabilizar = True
                rCobro("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, cro, services)
                rCobro("Situacion") = enumCobroSituacion.NoConciliado
              Next
            End If

          End If

          ' Actualizar el Pago.
          If Not iPagos Is Nothing AndAlso iPagos.Length > 0 Then
            Dim p(iPagos.Length - 1) As Object
            iPagos.CopyTo(p, 0)
            oPagos = New Negocio.Pago().Filter(New InListFilterItem("IDPago", p, FilterType.String))
            If Not oPagos Is Nothing AndAlso oPagos.Rows.Count > 0 Then
              For Each rPago As DataRow In oPagos.Rows
                ' Each payment gets its Contabilizado recomputed through ValidarEstado and its
                ' Situacion set to NoConciliado.
                Dim pgo As New DataValidarEstado(rPago("IDPago"), enumDiarioTipoApunte.Cobro)
                pgo.Descontabilizar = True
                rPago("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, pgo, services)
                rPago("Situacion") = enumPagoSituacion.NoConciliado
              Next
            End If
          End If


          ' Collections and payments are saved together in one package for each entry.
          Dim up As New BE.UpdatePackage
          up.Add(oCobros)
          up.Add(oPagos)
          BE.BusinessHelper.UpdatePackage(up)

          ' Remembers the entry just handled so that the following rows of the same entry are
          ' skipped.
          iEjercicio = dr("IDEjercicio")
          iAsiento = dr("NAsiento")


        End If

      Next

    End Sub

    ''' <summary>
    ''' Handles every non-compensation row. It asks ProcesoContabilizacion which payment IDs to
    ''' load, then routes each payment to either the unbalanced reset or the full journal deletion,
    ''' as ProvocaDescuadre decides.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarNoCompensacion(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
      Dim fDes As New Filter(FilterUnionOperator.Or)
      fDes.Add(New NumberFilterItem("IDTipoApunte", FilterOperator.NotEqual, enumDiarioTipoApunte.Cobro))
      fDes.Add(New IsNullFilterItem("IDTipoApunte", True))
      Dim StrFil As String = fDes.Compose(New AdoFilterComposer)
      ' Includes rows with no IDTipoApunte as well as every type other than Cobro.
      Dim drPD() As DataRow = data.ElementosDescontabilizar.Select(StrFil, "IDEjercicio,NAsiento")
      If Not drPD Is Nothing AndAlso drPD.Length > 0 Then
        Dim vDevs() As Object
        ' Recuperar los Pagos
        ReDim vDevs(-1)
        For Each dr As DataRow In drPD
          ReDim Preserve vDevs(vDevs.Length)
          vDevs(vDevs.Length - 1) = dr("IDPago")
        Next
        ' fDes was built with the Or operator, so after clearing, the two items below mean Pago or
        ' Remesa journal lines.
        fDes.Clear()
        fDes.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Pago))
        fDes.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Remesa))

        Dim fDef As New Filter
        fDef.Add(New InListFilterItem("IDDocumento", vDevs, FilterType.String))
        fDef.Add(fDes)
        ' ComprobarDescuadreAsiento returns an Integer array, which is copied into vDevs and used
        ' as the list of IDs for loading Pago rows.
        Dim vDescuadres() As Integer = ProcessServer.ExecuteTask(Of Filter, Integer())(AddressOf ProcesoContabilizacion.ComprobarDescuadreAsiento, fDef, services)
        ReDim vDevs(vDescuadres.Length - 1)
        vDescuadres.CopyTo(vDevs, 0)
        Dim btvDevs As DataTable
        ' Recuperar los Pagos
        If Not vDescuadres Is Nothing AndAlso vDescuadres.Length > 0 Then _
            btvDevs = New Negocio.Pago().Filter(New InListFilterItem("IDPago", vDevs, FilterType.String))

        ' One shared DataProvocaDescuadre carries the loaded table, and only IDDescuadra changes
        ' from row to row.
        Dim oFiDes As New ProcesoContabilizacion.DataProvocaDescuadre(btvDevs, "IDPago")

        For Each dr As DataRow In drPD
          oFiDes.IDDescuadra = dr("IDPago")
          If ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre, Boolean)(AddressOf ProcesoContabilizacion.ProvocaDescuadre, oFiDes, services) Then
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre)(AddressOf DescontabilizarPagoDescuadrado, oFiDes, services)
          Else
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf DescontabilizarPagoNoDescuadrado, dr, services)
          End If
        Next
      End If

    End Sub

    ''' <summary>
    ''' Resets a payment held in the shared table without deleting any journal lines. Contabilizado
    ''' is set directly to NoContabilizado, FechaContabilizacion is cleared, and the table is saved.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarPagoDescuadrado(ByVal data As ProcesoContabilizacion.DataProvocaDescuadre, ByVal services As ServiceProvider)

      Dim oProgressInfo As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)

      ' Recuperar el Registro y ponerlo DesContabilizado.
      Dim f As New Filter
      f.Add(New NumberFilterItem("IDPago", data.IDDescuadra))
      Dim StrFil As String = f.Compose(New AdoFilterComposer)
      ' Finds the row for IDDescuadra in the shared table.
      Dim drPagos() As DataRow = data.ElementosDescuadrados.Select(StrFil)

      If drPagos.Length > 0 Then

        ' Ponerlo sin contabilizar
          drPagos(0)("Contabilizado") = enumContabilizado.NoContabilizado

          ' Situacion is changed only when no cheque entry (GeneradoAsientoTalon) was generated
          ' and a new situation was requested.
          If drPagos(0)("GeneradoAsientoTalon") = enumContabilizado.NoContabilizado Then
            ' Actualizaremos el estado del PAGO segun la nueva situacion al des-contabilizar
            If oProgressInfo.NuevaSituacion >= 0 Then
              drPagos(0)("Situacion") = oProgressInfo.NuevaSituacion
            End If
          End If

          drPagos(0)("FechaContabilizacion") = DBNull.Value

          ' Dates are cleared only when neither a cheque entry nor a remittance entry exists. The
          ' two follow-up tasks then receive the row with FechaPago already cleared.
          If drPagos(0)("GeneradoAsientoTalon") = enumContabilizado.NoContabilizado AndAlso drPagos(0)("GeneradoAsientoRemesa") = enumContabilizado.NoContabilizado Then
            drPagos(0)("FechaPago") = DBNull.Value
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaParaDeclaracionFactura, New BE.DataRowPropertyAccessor(drPagos(0)), services)
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaCobroDesdePago, New BE.DataRowPropertyAccessor(drPagos(0)), services)
          End If

      End If
      ' Saves the whole shared table, so changes made to it earlier in the same loop are saved
      ' again with it.
      BE.BusinessHelper.UpdatePackage(New BE.UpdatePackage(drPagos(0).Table))
    End Sub

    ''' <summary>
    ''' Deletes the payment's Pago journal lines in its exercise, and in the linked tax exercise
    ''' when needed. It then reloads the payment, recomputes Contabilizado through ValidarEstado,
    ''' clears its dates and saves it.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarPagoNoDescuadrado(ByVal data As DataRow, ByVal services As ServiceProvider)
      Dim oPCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
      Dim Rpago As DataRow
      Dim oProgressInfo As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)

      ' Journal lines are deleted only when the row names an exercise.
      If Length(data("IDEjercicio")) > 0 Then
        Dim IDEjercicioTributario As String

        ' With ContabilidadMultiple, the Pago lines are also deleted in the IDEjercicioTributario
        ' linked to the accounting exercise.
        If oPCont.ContabilidadMultiple Then
          Dim oEjerciciosCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
          Dim oInfoEjercicio As EjercicioContableInfo = oEjerciciosCache.GetEntity(data("IDEjercicio"))
          IDEjercicioTributario = oInfoEjercicio.IDEjercicioTributario

        End If

        ' Eliminar el Asiento en los Ejercicios correspondientes
        Dim fDiario As New Filter
        fDiario.Add(New NumberFilterItem("IDDocumento", data("IDPago")))
        fDiario.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Pago))

        Dim dw As New DiarioContable.DataDeleteWhereFilter(data("IDEjercicio"), fDiario)
        ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dw, services)
        If Length(IDEjercicioTributario) > 0 Then
          dw = New DiarioContable.DataDeleteWhereFilter(IDEjercicioTributario, fDiario)
          ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dw, services)

        End If

      End If
      ' Recuperar el Registro y ponerlo DesContabilizado.
      Rpago = New Pago().GetItemRow(data("IDPago"))
      If Not IsNothing(Rpago) Then
        Dim p As New DataValidarEstado(Rpago("IDPago"), enumDiarioTipoApunte.Pago)
        p.Descontabilizar = True
        Rpago("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, p, services)

        ' Unlike the unbalanced path, the Situacion reset here also requires that no remittance
        ' entry exists.
        If Rpago("GeneradoAsientoTalon") = enumContabilizado.NoContabilizado AndAlso Rpago("GeneradoAsientoRemesa") = enumContabilizado.NoContabilizado Then
          ' Ponerlo sin contabilizar
          If oProgressInfo.NuevaSituacion >= 0 Then
            'reestablecer la Situacion.
            Rpago("Situacion") = oProgressInfo.NuevaSituacion
          End If
        End If

        Rpago("FechaContabilizacion") = DBNull.Value

        If Rpago("GeneradoAsientoTalon") = enumContabilizado.NoContabilizado AndAlso Rpago("GeneradoAsientoRemesa") = enumContabilizado.NoContabilizado Then
          Rpago("FechaPago") = DBNull.Value
          ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaParaDeclaracionFactura, New BE.DataRowPropertyAccessor(Rpago), services)
          ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaCobroDesdePago, New BE.DataRowPropertyAccessor(Rpago), services)
        End If

        BE.BusinessHelper.UpdatePackage(New BE.UpdatePackage(Rpago.Table))
      End If

    End Sub


#End Region

  End Class
End Namespace
