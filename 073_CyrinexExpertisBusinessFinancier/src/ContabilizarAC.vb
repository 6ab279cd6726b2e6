' Posts purchase delivery-note lines to the ledger. The outer process loads initial data, then
' PrepararDatosContabilizar reads the eligible lines and builds one or two entry headers per line.
' Each header runs through PrcCrearAsientoAlbaranCompra, and the final task gathers the results.
' That child process creates the entry document, fills it with account postings in a fixed order
' and adds it to the result, while CrearAnalitica splits one posting's amount into analytic rows.
' Option Compare Text makes string tests such as "H" and "D" ignore case.
Option Compare Text
#Region " Imports "
Imports System.Data
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
#End Region

Public Class PrcContabilizacionAlbaranCompra
  Inherits Process(Of DataPrcContabilizacionAC, ResultContabilizacion)

  ''' <summary>
  ''' The array returned by PrepararDatosContabilizar feeds AddForEachTask, so each AsientoCab gets
  ''' its own run of the child process before GetResultado.
  ''' </summary>
  Public Overrides Sub RegisterTasks()
    AddTask(Of DataPrcContabilizacionAC)(AddressOf ProcesoContabilizacion.DatosIniciales)

    AddTask(Of DataPrcContabilizacionAC, AsientoCab())(AddressOf PrepararDatosContabilizar)
    AddForEachTask(Of PrcCrearAsientoAlbaranCompra)()

    AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
  End Sub

  <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionAC, ByVal services As ServiceProvider) As AsientoCab()
    Dim asientos As AsientoCab()
    Dim parametro As ParametroContabilidad = services.GetService(Of ParametroContabilidad)
    Dim dtLineasContabilizar As DataTable
    ' The IDs are copied into an Object array for the list filter; an empty input gives an empty
    ' array.
    Dim idLineas(data.IDLineaAlbaran.Length - 1) As Object
    data.IDLineaAlbaran.CopyTo(idLineas, 0)
    Dim ftc As New Filter
    Dim fNivelDep As New Filter(FilterUnionOperator.Or)
    Dim fNivelDepEsp As New Filter
    ftc.Add(New InListFilterItem("IDLineaAlbaran", idLineas))
    ' When multiple entries are not mandatory, lines already marked 1 are taken again; otherwise
    ' only unposted lines (0) qualify.
    If Not data.AsientoMultipleObligatorio Then
      ftc.Add(New NumberFilterItem("Contabilizado", FilterOperator.LessThanOrEqual, 1)) 'Por si se ha realizado un asiento de departamentalizacion
    Else
      ftc.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, 0))
    End If
    ftc.Add(New NumberFilterItem("EstadoFactura", 0))

    'EL estado del ablarán sólo puede ser Facturado (1) o bien (2) Devuelto, no puede llegar otro valor
    'Que establezcan los ficheros de catálogo don los valores válidos.
    fNivelDep.Add(New NumberFilterItem("EstadoStock", 1))  'Facturado
    ' This builds the test (EstadoStock = 1) OR (EstadoStock = 2 AND Especial), which is ANDed
    ' with the other conditions.
    fNivelDepEsp.Add(New NumberFilterItem("EstadoStock", 2))  'devuelto
    fNivelDepEsp.Add(New BooleanFilterItem("Especial", True))
    fNivelDep.Add(fNivelDepEsp)
    ftc.Add(fNivelDep)

    dtLineasContabilizar = New DataEngine().Filter("vNegEnlaceContableMovimientosAC", ftc)

    ' The array starts empty and grows by one slot for each entry created.
    ReDim asientos(-1)

    ' Each distinct line ID is handled once, and only its first row is used.
    Dim idAlb As List(Of Object) = (From cual As DataRow In dtLineasContabilizar _
                              Select cual("IDLineaAlbaran") Distinct).ToList

    If idAlb.Count > 0 Then
      For Each id As Integer In idAlb
        Dim dr As Integer = id ' necesario para el Query
        Dim rows As List(Of DataRow) = (From dtr As DataRow In dtLineasContabilizar _
                                     Where dtr("IDLineaAlbaran") = dr).ToList

        If rows.Count > 0 Then
          Dim row As DataRow
          row = rows(0)
          Dim dFecha As Nullable(Of Date) = Nothing
          Dim tipoAsiento As enumDiarioTipoApunte = enumDiarioTipoApunte.AlbaranCompra
          ' A null delivery date falls back to today, and the date picks the default fiscal year.
          Dim dtFecha As Date = Nz(row("FechaAlbaran"), Today)
          Dim sIDEjercicio As String = String.Empty
          Dim sIDEjercicioMulti As String = String.Empty
          Dim einfo As EjercicioContableInfo
          einfo = ProcessServer.ExecuteTask(Of Date, EjercicioContableInfo)(AddressOf EjercicioContable.PredeterminadoInfo, dtFecha, services)
          ' If the default year is the tax year, it becomes the multiple-accounting year and the
          ' accounting year is the first year that references it. Otherwise the roles are swapped.
          If einfo.EjercicioTributario Then
            If parametro.ContabilidadMultiple Then
              sIDEjercicioMulti = einfo.IDEjercicio
            End If
            Dim dTable As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", einfo.IDEjercicio))
            If dTable.Rows.Count > 0 Then
              sIDEjercicio = dTable.Rows(0)("IDEjercicio")
            End If
          Else
            sIDEjercicio = einfo.IDEjercicio
            If parametro.ContabilidadMultiple Then
              sIDEjercicioMulti = einfo.IDEjercicioTributario
            End If
          End If

          If tipoAsiento <> enumDiarioTipoApunte.AmortizacionIFRS Then
            ' A container or content line drops the multiple-accounting entry, and a container or
            ' already-posted line drops the main one, so a container line yields no entry.
            If Length(row("Contabilizado")) > 0 _
               AndAlso (row("Contabilizado") = enumContabilizado.EsContenedor OrElse row("Contabilizado") = enumContabilizado.EsContenido) Then
              sIDEjercicioMulti = String.Empty
            End If
            If Length(row("Contabilizado")) > 0 _
               AndAlso (row("Contabilizado") = enumContabilizado.EsContenedor OrElse row("Contabilizado") = enumContabilizado.Contabilizado) Then
              sIDEjercicio = String.Empty
            End If

          End If
          Dim importe As Double = Nz(row("Importe"), 0)
          If Length(sIDEjercicio) > 0 Then
            ' ReDim Preserve keeps earlier headers, and both entries for a line carry the same
            ' row.
            ReDim Preserve asientos(asientos.Length)
            asientos(asientos.Length - 1) = New AsientoCab(sIDEjercicio, dtFecha, tipoAsiento)
            Dim ced As New ElementoContabilizar
            ced.DescApunte = asientos(asientos.Length - 1).DescApunte
            ced.IDDocumento = row("IDLineaAlbaran")
            ced.NDocumento = row("NAlbaran") & String.Empty
            ced.Row = row
            asientos(asientos.Length - 1).Add(ced)
          End If
          If Length(sIDEjercicioMulti) > 0 Then
            ReDim Preserve asientos(asientos.Length)
            asientos(asientos.Length - 1) = New AsientoCab(sIDEjercicioMulti, dtFecha, tipoAsiento)
            Dim ced As New ElementoContabilizar
            ced.DescApunte = asientos(asientos.Length - 1).DescApunte
            ced.IDDocumento = row("IDLineaAlbaran")
            ced.NDocumento = row("NAlbaran") & String.Empty
            ced.Row = row
            asientos(asientos.Length - 1).Add(ced)
          End If

        End If
      Next
    End If
    Return asientos
  End Function

End Class

Partial Public Class PrcCrearAsientoAlbaranCompra
  Inherits Process(Of AsientoCab)

  Public Overrides Sub RegisterTasks()

    ' The document must exist before the account tasks add postings to it, and AñadirAResultado
    ' runs last so it sees every posting.
    AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)

    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaMercancia)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaProveedor)

    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaMercanciaEspecial)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaGasto)

    AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
  End Sub

  ''' <summary>
  ''' Leaves the document unchanged when analytics is off, the amount is zero, or the account is not
  ''' analytic under account-based analytics.
  ''' </summary>
  <Task()> Public Shared Sub CrearAnalitica(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)
    Dim parametro As ParametroAnalitica = services.GetService(Of ParametroAnalitica)
    If Not parametro.AplicarAnalitica Then Exit Sub
    If data.Apte.ImporteApunteA = 0 Then Exit Sub

    Dim infocache As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
    Dim pcinfo As PlanContableInfo = infocache.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
    If parametro.AnaliticaTipo = enumGestionAnalitica.Cuenta AndAlso Not pcinfo.Analitica Then Exit Sub
    Dim dr As EnumerableRowCollection(Of DataRow) = From c In data.Doc.dtAnalitica Where c("IDApunte") = data.IDApunte Select c
    ' An entry that already has analytic rows in the document is left as it is.
    If Not dr Is Nothing AndAlso dr.Count > 0 Then Return
    ' This selects analytic article rows that match the posting's line, account, debit/credit side
    ' and work (or no work).
    Dim f As New Filter
    f.Add(New NumberFilterItem("IDLineaAlbaran", CObj(data.Apte.IDDocumento)))
    f.Add(New StringFilterItem("IDCContable", data.Apte.IDCContable))
    f.Add(New StringFilterItem("DH", data.Apte.DH))
    If Length(data.Apte.IDObra) > 0 Then
      f.Add(New NumberFilterItem("IDObra", CObj(data.Apte.IDObra)))
    Else
      f.Add(New IsNullFilterItem("IDObra"))
    End If
    Dim dtArt As DataTable = New DataEngine().Filter("vNegEnlaceContableACArticuloAnalitico", f)

    Dim ImporteNC As Double
    ' ImporteNC is the posting amount not covered by the view rows. It stays 0 when there are no
    ' rows or the sums agree.
    If dtArt.Rows.Count > 0 Then
      ImporteNC = data.Apte.ImporteApunteA - dtArt.Compute("SUM(ImporteA)", f.Compose(New AdoFilterComposer))
    End If
    Dim fila As DataRow
    Dim row As DataRow
    Dim cont As Integer
    Dim porcTot As Double
    For Each fila In dtArt.Rows
      row = data.Doc.dtAnalitica.NewRow

      ' When the amounts agree, each row's amount is copied and its percentage derived. Otherwise
      ' the percentage comes from the row's share of the covered amount, and the amount is taken
      ' from the percentage.
      If ImporteNC = 0 Then
        row("ImporteA") = fila("ImporteA")
        If data.Apte.DH = "H" And fila("DH") = "D" Then
          row("ImporteA") *= -1
        End If

      Else
        If data.Apte.ImporteApunteA - ImporteNC <> 0 Then
          ' For example, a posting of 100 with rows of 30 and 50 gives ImporteNC 20, so the
          ' percentages are 37.5 and 62.5 and the amounts are 37.5 and 62.5.
          row("Porcentaje") = 100 * fila("ImporteA") / (data.Apte.ImporteApunteA - ImporteNC)
        Else
          row("Porcentaje") = 0
        End If
      End If

      ' Every column of the analytic table is filled, but a column computed above is never
      ' overwritten with the source row's value.
      For Each column As DataColumn In data.Doc.dtAnalitica.Columns
        If column.ColumnName = "IDApunte" Then
          row("IDApunte") = data.IDApunte
        ElseIf ImporteNC <> 0 AndAlso column.ColumnName = "ImporteA" Then
          row(column.ColumnName) = data.Apte.ImporteApunteA * row("Porcentaje") / 100
          ' A credit posting built from a debit row gets a negative amount.
          If data.Apte.DH = "H" And fila("DH") = "D" Then
            row(column.ColumnName) *= -1
          End If
        ElseIf ImporteNC = 0 AndAlso column.ColumnName = "Porcentaje" Then
          row(column.ColumnName) = xRound(100 * fila("ImporteA") / data.Apte.ImporteApunteA, 2)
        ElseIf (ImporteNC <> 0 AndAlso column.ColumnName <> "Porcentaje") OrElse (ImporteNC = 0 AndAlso column.ColumnName <> "ImporteA") Then
          ' A column is copied only when it exists in both tables.
          If fila.Table.Columns.Contains(column.ColumnName) AndAlso row.Table.Columns.Contains(column.ColumnName) Then
            row(column.ColumnName) = fila(column.ColumnName)
          End If
        End If
      Next
      If ImporteNC <> 0 Then
        row("Porcentaje") = xRound(row("Porcentaje"), 2)
      End If
      ' The running total uses rounded percentages so the last row can absorb the gap.
      porcTot += row("Porcentaje")
      cont += 1
      ' For example, three rows of 33.33 total 99.99, so the last row becomes 33.34; its amount is
      ' not adjusted.
      If cont = dtArt.Rows.Count AndAlso 100 - porcTot <> 0 Then
        row("Porcentaje") += xRound((100 - porcTot), 2)
      End If
      data.Doc.dtAnalitica.Rows.Add(row)
    Next fila
  End Sub

End Class
