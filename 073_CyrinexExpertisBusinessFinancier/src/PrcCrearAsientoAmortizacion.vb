' Builds an amortization accounting entry as a chain of tasks run in order. The first task turns
' the incoming AsientoCab into a DocumentoAsientoContable. Four tasks then walk the same header
' items: each reads its own template and posts one line per item with a non-zero amount, then
' calls a matching analytic task. Each analytic task copies distribution rows from a database view
' into the document's shared dtAnalitica table and calls AjusteAnalitica to absorb rounding.
' Option Compare Text makes every string comparison below case-insensitive, including the
' column-name checks and the DH = "H" tests.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Process over AsientoCab whose task list fixes the order in which the entry's lines and analytic
''' rows are produced.
''' </summary>
Public Class PrcCrearAsientoAmortizacion

  Inherits Process(Of AsientoCab)

  ''' <summary>
  ''' Order matters: the document must exist before any line task runs, and AñadirAResultado runs
  ''' only after all four line tasks have posted.
  ''' </summary>
  Public Overrides Sub RegisterTasks()

    ' Converts the AsientoCab input into the DocumentoAsientoContable that every later task takes
    ' as its argument.
    AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)

    ' Lines are added in this sequence (fund, expense, fund plusvalia, expense plusvalia), so
    ' reordering these calls changes the order of lines in the document.
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaFondo)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaGasto)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaFondoPlusvalia)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaGastoPlusvalia)

    AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)

  End Sub

  ''' <summary>
  ''' Posts one fund-account line per item whose pending amortization plus adjustment is non-zero,
  ''' then distributes it analytically with CrearAnaliticaFondo.
  ''' </summary>
  <Task()> Public Shared Sub CuentaFondo(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
    ' Template entry "CuentaFondo" in group "Amortizacion" supplies the default account, the
    ' debit/credit side and a description suffix.
    Dim oDP As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaFondo", "Amortizacion")
    Dim dbInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, oDP, services)

    ' With no template entry the task posts nothing and leaves the items untouched.
    If Not dbInfo Is Nothing Then
      Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
      Dim monedaA As MonedaInfo = monedas.MonedaA
      Dim apte As Apunte
      ' Items are shared with the other three line tasks, so the description and account set here
      ' are overwritten when the next task loops over them.
      For Each elItem As ElementoContabilizar In Doc.AsientoCabecera.Items

        ' The description is rebuilt from scratch on each pass, header text followed by the
        ' template suffix, so text left by a previous task does not accumulate.
        elItem.DescApunte = Doc.AsientoCabecera.DescApunte
        elItem.DescApunte &= dbInfo.DescApunte

        ' Runs before the zero check, so even items that get no line have their description
        ' substituted.
        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, _
                                                           elItem, services)

        ' Null columns count as 0; for example, pending 1200 and adjustment -200 give 1000 and a
        ' line is posted, while 200 and -200 give 0 and the item is skipped.
        If CDbl(Nz(elItem.Row("AmortizacionPendienteA"), 0) + Nz(elItem.Row("AjusteAmortizacionA"), 0)) <> 0 Then

          ' The item's own fund account wins; the template account is used only when
          ' CCFondoAmortiz is null.
          elItem.IDCContable = Nz(elItem.Row("CCFondoAmortiz"), dbInfo.IDCContable)

          ' IDCContable is set on the item before this constructor runs.
          apte = New Apunte(elItem)
          apte.DH = dbInfo.DH
          apte.IDConcepto = elItem.IDConcepto
          ' The same pending-plus-adjustment sum tested above becomes the amount in currency A,
          ' together with that currency's exchange rates.
          Dim importes As ValoresAyB = New ValoresAyB(Nz(elItem.Row("AmortizacionPendienteA"), 0) + Nz(elItem.Row("AjusteAmortizacionA"), 0), monedaA.ID, monedaA.CambioA, monedaA.CambioB)
          ' Returns the amount in both currency A and currency B, which are stored on the line.
          Dim result As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, importes, services)
          apte.ImporteApunteA = result.ImporteA
          apte.ImporteApunteB = result.ImporteB
          Dim datos As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apte)
          ' The line is added to the document before the analytic step, which then keys its rows
          ' by datos.IDApunte.
          ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datos, services)
          ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaFondo, datos, services)
        End If
      Next
    End If

  End Sub

  ''' <summary>
  ''' Like CuentaFondo, but the amount is PlusvaliaA, the preferred account is
  ''' CCFondoAmortizPlusvalia and the analytic step is CrearAnaliticaFondoPlusvalia.
  ''' </summary>
  <Task()> Public Shared Sub CuentaFondoPlusvalia(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

    Dim oDP As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaFondoPlusvalia", "Amortizacion")
    Dim dbInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, oDP, services)

    If Not dbInfo Is Nothing Then
      Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
      Dim monedaA As MonedaInfo = monedas.MonedaA
      Dim apte As Apunte
      For Each elItem As ElementoContabilizar In Doc.AsientoCabecera.Items

        elItem.DescApunte = Doc.AsientoCabecera.DescApunte
        elItem.DescApunte &= dbInfo.DescApunte

        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, _
                                                           elItem, services)

        ' Only the plusvalia amount decides here; an item with PlusvaliaA null or 0 gets no line
        ' from this task even if it has pending amortization.
        If CDbl(Nz(elItem.Row("PlusvaliaA"), 0)) <> 0 Then

          ' Falls back to the "CuentaFondoPlusvalia" template account when the item has no
          ' plusvalia fund account.
          elItem.IDCContable = Nz(elItem.Row("CCFondoAmortizPlusvalia"), dbInfo.IDCContable)

          apte = New Apunte(elItem)
          apte.DH = dbInfo.DH
          apte.IDConcepto = elItem.IDConcepto
          Dim importes As New ValoresAyB(Nz(elItem.Row("PlusvaliaA"), 0), monedaA.ID, monedaA.CambioA, monedaA.CambioB)
          Dim result As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, importes, services)
          apte.ImporteApunteA = result.ImporteA
          apte.ImporteApunteB = result.ImporteB
          Dim datos As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apte)
          ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datos, services)
          ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaFondoPlusvalia, datos, services)
        End If
      Next
    End If

  End Sub

  ''' <summary>
  ''' Posts the expense counterpart of CuentaFondo: the same pending-plus-adjustment amount, on the
  ''' side the "CuentaGasto" template gives, so each amortized item yields both a fund line and an
  ''' expense line.
  ''' </summary>
  <Task()> Public Shared Sub CuentaGasto(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

    Dim oDP As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaGasto", "Amortizacion")
    Dim dbInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, oDP, services)

    If Not dbInfo Is Nothing Then
      Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
      Dim monedaA As MonedaInfo = monedas.MonedaA
      Dim apte As Apunte
      For Each elItem As ElementoContabilizar In Doc.AsientoCabecera.Items

        elItem.DescApunte = Doc.AsientoCabecera.DescApunte
        elItem.DescApunte &= dbInfo.DescApunte

        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, _
                                                           elItem, services)

        ' Same condition as CuentaFondo, so the fund and expense lines are created for exactly the
        ' same items.
        If CDbl(Nz(elItem.Row("AmortizacionPendienteA"), 0) + Nz(elItem.Row("AjusteAmortizacionA"), 0)) <> 0 Then

          ' Uses the item's CCGastoAmortiz, falling back to the template account when it is null.
          elItem.IDCContable = Nz(elItem.Row("CCGastoAmortiz"), dbInfo.IDCContable)

          apte = New Apunte(elItem)
          apte.DH = dbInfo.DH
          apte.IDConcepto = elItem.IDConcepto
          Dim importes As ValoresAyB = New ValoresAyB(Nz(elItem.Row("AmortizacionPendienteA"), 0) + Nz(elItem.Row("AjusteAmortizacionA"), 0), monedaA.ID, monedaA.CambioA, monedaA.CambioB)
          Dim result As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, importes, services)
          apte.ImporteApunteA = result.ImporteA
          apte.ImporteApunteB = result.ImporteB
          Dim datos As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apte)
          ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datos, services)
          ' Distribution rows for this line come from CrearAnaliticaGasto.
          ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaGasto, datos, services)
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Expense counterpart of CuentaFondoPlusvalia: the PlusvaliaA amount, posted to
  ''' CCGastoAmortizPlusvalia or the "CuentaGastoPlusvalia" template account.
  ''' </summary>
  <Task()> Public Shared Sub CuentaGastoPlusvalia(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

    Dim oDP As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaGastoPlusvalia", "Amortizacion")
    Dim dbInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, oDP, services)

    If Not dbInfo Is Nothing Then
      Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
      Dim monedaA As MonedaInfo = monedas.MonedaA
      Dim apte As Apunte
      For Each elItem As ElementoContabilizar In Doc.AsientoCabecera.Items

        elItem.DescApunte = Doc.AsientoCabecera.DescApunte
        elItem.DescApunte &= dbInfo.DescApunte

        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, _
                                                           elItem, services)

        ' Same condition as CuentaFondoPlusvalia, so both plusvalia lines appear for the same
        ' items.
        If CDbl(Nz(elItem.Row("PlusvaliaA"), 0)) <> 0 Then

          elItem.IDCContable = Nz(elItem.Row("CCGastoAmortizPlusvalia"), dbInfo.IDCContable)

          apte = New Apunte(elItem)
          apte.DH = dbInfo.DH
          apte.IDConcepto = elItem.IDConcepto
          Dim importes As New ValoresAyB(Nz(elItem.Row("PlusvaliaA"), 0), monedaA.ID, monedaA.CambioA, monedaA.CambioB)
          Dim result As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, importes, services)
          apte.ImporteApunteA = result.ImporteA
          apte.ImporteApunteB = result.ImporteB
          Dim datos As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apte)
          ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datos, services)
          ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaGastoPlusvalia, datos, services)
        End If
      Next
    End If

  End Sub

  ''' <summary>
  ''' Copies the non-subsidy analytic distribution of an expense line from the investment view into
  ''' Doc.dtAnalitica, then reconciles amounts and percentages with AjusteAnalitica.
  ''' </summary>
  <Task()> Public Shared Sub CrearAnaliticaGasto(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)

    Dim oParamAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
    Dim oParamConta As ParametroContabilidad
    Dim oEngine As DataEngine
    Dim data2 As DataAjusteAnalitica

    ' Nothing is added when analytic accounting is switched off.
    If Not oParamAnalitica.AplicarAnalitica Then Exit Sub
    ' A zero line has nothing to distribute, and this exit also keeps the percentage division
    ' below from dividing by zero.
    If data.Apte.ImporteApunteA = 0 Then Exit Sub
    Dim oMoneda As MonedaCache = services.GetService(Of MonedaCache)()
    Dim mMonedaA As MonedaInfo = oMoneda.MonedaA
    Dim oPlanCache As EntityInfoCache(Of PlanContableInfo)
    Dim ctaContableInfo As PlanContableInfo

    oParamConta = services.GetService(Of ParametroContabilidad)()
    oPlanCache = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
    ' Looks up the line's account in the chart of accounts for the line's fiscal year.
    ctaContableInfo = oPlanCache.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
    ' Distribution happens when the analytic mode is anything but SinCCentroGestion, or, in that
    ' mode, only when the account itself is flagged analytic; OrElse skips reading the account
    ' flag in the first case.
    If oParamAnalitica.AnaliticaTipo <> enumGestionAnalitica.SinCCentroGestion OrElse ctaContableInfo.Analitica Then
      Dim f As New Filter()

      ' The line's NDocumento is matched against the amortization group or the single element,
      ' depending on how amortization is grouped.
      If oParamConta.AmortizacionPorGrupo Then
        f.Add(New StringFilterItem("IDGrupoAmortizacion", data.Apte.NDocumento))
      Else
        f.Add(New StringFilterItem("IDElemento", data.Apte.NDocumento))
      End If

      ' Only view rows whose expense account equals the account the line was posted to are taken.
      f.Add(New StringFilterItem("IDCContableGasto", data.Apte.IDCContable))
      f.Add(New GuidFilterItem("IDProcess", data.Doc.AsientoCabecera.IDProcess))
      ' Expense lines take rows with Subvencion False, while the fund tasks ask for True.
      f.Add(New BooleanFilterItem("Subvencion", False))

      Dim dtAnal As DataTable
      Dim filtro As String

      filtro = "vNegEnlaceContableFInversionAnalitico"
      ' The grouped view is used exactly when the filter above keys on IDGrupoAmortizacion.
      If oParamConta.AmortizacionPorGrupo Then
        filtro = "vNegEnlaceContableFInversionAnaliticoGrupo"
      End If

      oEngine = New DataEngine
      dtAnal = oEngine.Filter(filtro, f)

      ' Each matching view row becomes one new analytic row; no matches means no rows, and
      ' AjusteAnalitica then returns early.
      For Each drAnalitica As DataRow In dtAnal.Rows
        Dim dr As DataRow = data.Doc.dtAnalitica.NewRow
        For Each c As DataColumn In data.Doc.dtAnalitica.Columns
          ' IDApunte and Porcentaje are skipped in the general copy: the link is set in the Else
          ' branch and the percentage is computed together with ImporteA.
          If c.ColumnName <> "IDApunte" AndAlso c.ColumnName <> "Porcentaje" Then

            If c.ColumnName = "ImporteA" Then

              ' The sign follows the line's side: a view amount of 300 is stored as -300 on a
              ' credit ("H") line and as 300 otherwise.
              If data.Apte.DH = "H" Then
                dr(c.ColumnName) = (-1) * drAnalitica(c.ColumnName)
              Else
                dr(c.ColumnName) = drAnalitica(c.ColumnName)
              End If

              ' A null amount becomes 0, then the value is rounded to currency A's decimal places.
              dr(c.ColumnName) = xRound(Nz(dr(c.ColumnName), 0), mMonedaA.NDecimalesImporte)
              ' Percentage of the line total; for example, 250 of a 1000 line gives 25.
              dr("Porcentaje") = xRound(100 * dr(c.ColumnName) / data.Apte.ImporteApunteA, mMonedaA.NDecimalesImporte)
            ElseIf c.ColumnName = "IDCContable" Then
              ' The target account column is filled from the view's expense account, not from a
              ' column of the same name.
              dr(c.ColumnName) = drAnalitica("IDCContableGasto")
            ElseIf drAnalitica.Table.Columns.Contains(c.ColumnName) AndAlso dr.Table.Columns.Contains(c.ColumnName) Then
              dr(c.ColumnName) = drAnalitica(c.ColumnName)
            End If
          Else
            ' Ties the analytic row to the line just created, which is how AjusteAnalitica picks
            ' out this line's rows.
            If c.ColumnName = "IDApunte" Then dr("IDApunte") = data.IDApunte
          End If
        Next
        data.Doc.dtAnalitica.Rows.Add(dr)
      Next
      ' Passes the shared table, so the adjustment edits the same rows that were just added to the
      ' document.
      data2 = New DataAjusteAnalitica(data.IDApunte, data.Apte.ImporteApunteA, data.Doc.dtAnalitica)

      ProcessServer.ExecuteTask(Of DataAjusteAnalitica)(AddressOf AjusteAnalitica, data2, services)
    End If
  End Sub

  ''' <summary>
  ''' Like CrearAnaliticaGasto, but it matches the view's IDCContableGastoPlus and takes amounts
  ''' from ImportePlusA.
  ''' </summary>
  <Task()> Public Shared Sub CrearAnaliticaGastoPlusvalia(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)

    Dim oParamAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
    Dim oParamConta As ParametroContabilidad
    Dim oEngine As DataEngine
    Dim data2 As DataAjusteAnalitica

    If Not oParamAnalitica.AplicarAnalitica Then Exit Sub
    If data.Apte.ImporteApunteA = 0 Then Exit Sub
    Dim oMoneda As MonedaCache = services.GetService(Of MonedaCache)()
    Dim mMonedaA As MonedaInfo = oMoneda.MonedaA
    Dim oPlanCache As EntityInfoCache(Of PlanContableInfo)
    Dim ctaContableInfo As PlanContableInfo

    oParamConta = services.GetService(Of ParametroContabilidad)()
    oPlanCache = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
    ctaContableInfo = oPlanCache.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
    If oParamAnalitica.AnaliticaTipo <> enumGestionAnalitica.SinCCentroGestion OrElse ctaContableInfo.Analitica Then
      Dim f As New Filter()

      If oParamConta.AmortizacionPorGrupo Then
        f.Add(New StringFilterItem("IDGrupoAmortizacion", data.Apte.NDocumento))
      Else
        f.Add(New StringFilterItem("IDElemento", data.Apte.NDocumento))
      End If

      ' Restricts the rows to those whose plusvalia expense account matches the line's account.
      f.Add(New StringFilterItem("IDCContableGastoPlus", data.Apte.IDCContable))
      f.Add(New GuidFilterItem("IDProcess", data.Doc.AsientoCabecera.IDProcess))
      f.Add(New BooleanFilterItem("Subvencion", False))

      Dim dtAnal As DataTable
      Dim filtro As String

      filtro = "vNegEnlaceContableFInversionAnalitico"
      If oParamConta.AmortizacionPorGrupo Then
        filtro = "vNegEnlaceContableFInversionAnaliticoGrupo"
      End If

      oEngine = New DataEngine
      dtAnal = oEngine.Filter(filtro, f)

      For Each drAnalitica As DataRow In dtAnal.Rows
        Dim dr As DataRow = data.Doc.dtAnalitica.NewRow
        For Each c As DataColumn In data.Doc.dtAnalitica.Columns
          If c.ColumnName <> "IDApunte" AndAlso c.ColumnName <> "Porcentaje" Then

            If c.ColumnName = "ImporteA" Then

              If data.Apte.DH = "H" Then
                ' Reads the plusvalia amount column instead of the ImporteA column used for
                ' ordinary amortization.
                dr(c.ColumnName) = (-1) * drAnalitica("ImportePlusA")
              Else
                dr(c.ColumnName) = drAnalitica("ImportePlusA")
              End If

              dr(c.ColumnName) = xRound(Nz(dr(c.ColumnName), 0), mMonedaA.NDecimalesImporte)
              dr("Porcentaje") = xRound(100 * dr(c.ColumnName) / data.Apte.ImporteApunteA, mMonedaA.NDecimalesImporte)
            ElseIf c.ColumnName = "IDCContable" Then
              ' The target account comes from the view's plusvalia expense account.
              dr(c.ColumnName) = drAnalitica("IDCContableGastoPlus")
            ElseIf drAnalitica.Table.Columns.Contains(c.ColumnName) AndAlso dr.Table.Columns.Contains(c.ColumnName) Then
              dr(c.ColumnName) = drAnalitica(c.ColumnName)
            End If
          Else
            If c.ColumnName = "IDApunte" Then dr("IDApunte") = data.IDApunte
          End If
        Next
        data.Doc.dtAnalitica.Rows.Add(dr)
      Next
      data2 = New DataAjusteAnalitica(data.IDApunte, data.Apte.ImporteApunteA, data.Doc.dtAnalitica)

      ProcessServer.ExecuteTask(Of DataAjusteAnalitica)(AddressOf AjusteAnalitica, data2, services)
    End If
  End Sub

  ''' <summary>
  ''' Makes one line's analytic rows add up to the line amount and their percentages add up to 100,
  ''' putting any remainder on the row with the largest amount.
  ''' </summary>
  <Task()> Public Shared Sub AjusteAnalitica(ByVal data As DataAjusteAnalitica, ByVal services As ServiceProvider)
    ' A missing or empty table means there is nothing to reconcile.
    If data.dtAnalitica Is Nothing OrElse data.dtAnalitica.Rows.Count = 0 Then Exit Sub
    Dim ImporteAnalitica As Double
    ' Sums only non-deleted rows of this line; rows of other lines in the same shared table are
    ' ignored.
    ImporteAnalitica = data.dtAnalitica.AsEnumerable().Where(Function(c As DataRow) c.RowState <> DataRowState.Deleted AndAlso CBool(c("IDApunte") = data.IDApunte)).Sum(Function(c As DataRow) CDbl(c("ImporteA")))
    ' For example, a 100.00 line split into three rows of 33.33 sums to 99.99, leaving a
    ' difference of 0.01 to absorb.
    If data.ImporteApunte - ImporteAnalitica <> 0 Then
      Dim drAjuste As System.Data.DataRow = Nothing

      ' Picks the row with the largest ImporteA among this line's rows; the remainder goes there.
      Dim analiticas As List(Of DataRow) = (From c As DataRow In data.dtAnalitica Where c.RowState <> DataRowState.Deleted AndAlso CBool(c("IDApunte") = data.IDApunte) Order By c("ImporteA") Descending Take 1).ToList
      If Not analiticas Is Nothing AndAlso analiticas.Count > 0 Then
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaA As MonedaInfo = monedas.MonedaA
        drAjuste = analiticas(0)
        ' The difference is rounded to currency A's decimals before being added, so in the example
        ' that row becomes 33.34.
        drAjuste("ImporteA") += xRound(data.ImporteApunte - ImporteAnalitica, monedaA.NDecimalesImporte)
        ' The adjusted row's percentage is recomputed from its new amount: 33.34 of 100.00 gives
        ' 33.34.
        analiticas(0)("Porcentaje") = xRound(100 * (Nz(analiticas(0)("ImporteA"), 0) / data.ImporteApunte), monedaA.NDecimalesImporte)
      End If
    End If

    ' Percentages are checked separately because each was rounded on its own and may still not
    ' reach 100.
    Dim Porcentaje As Double = data.dtAnalitica.AsEnumerable().Where(Function(c As DataRow) c.RowState <> DataRowState.Deleted AndAlso CBool(c("IDApunte") = data.IDApunte)).Sum(Function(c As DataRow) CDbl(c("Porcentaje")))
    ' For example, percentages summing to 99.99 leave 0.01, which is added to the largest-amount
    ' row.
    If 100 - Porcentaje <> 0 Then
      Dim drAjuste As System.Data.DataRow = Nothing
      Dim analiticas As List(Of DataRow) = (From c As DataRow In data.dtAnalitica Where c.RowState <> DataRowState.Deleted AndAlso CBool(c("IDApunte") = data.IDApunte) Order By c("ImporteA") Descending Take 1).ToList
      If Not analiticas Is Nothing AndAlso analiticas.Count > 0 Then
        drAjuste = analiticas(0)
        ' This addition is not rounded again, so the row takes exactly the gap to 100.
        drAjuste("Porcentaje") += 100 - Porcentaje
      End If
    End If
  End Sub

  ''' <summary>
  ''' Copies the subsidy analytic distribution of a fund line into Doc.dtAnalitica, matching rows by
  ''' fund account, then reconciles with AjusteAnalitica.
  ''' </summary>
  <Task()> Public Shared Sub CrearAnaliticaFondo(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)

    Dim oParamAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
    Dim oParamConta As ParametroContabilidad
    Dim oEngine As DataEngine
    Dim data2 As DataAjusteAnalitica

    If Not oParamAnalitica.AplicarAnalitica Then Exit Sub
    ' Skipping zero lines avoids the division by ImporteApunteA further down.
    If data.Apte.ImporteApunteA = 0 Then Exit Sub
    oParamConta = services.GetService(Of ParametroContabilidad)()
    Dim oMoneda As MonedaCache = services.GetService(Of MonedaCache)()
    Dim mMonedaA As MonedaInfo = oMoneda.MonedaA
    Dim oPlanCache As EntityInfoCache(Of PlanContableInfo)
    Dim ctaContableInfo As PlanContableInfo

    oPlanCache = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
    ctaContableInfo = oPlanCache.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
    ' Same rule as the expense tasks: distribute unless the mode is SinCCentroGestion and the
    ' account is not flagged analytic.
    If oParamAnalitica.AnaliticaTipo <> enumGestionAnalitica.SinCCentroGestion OrElse ctaContableInfo.Analitica Then

      Dim f As New Filter()

      If oParamConta.AmortizacionPorGrupo Then
        f.Add(New StringFilterItem("IDGrupoAmortizacion", data.Apte.NDocumento))
      Else
        f.Add(New StringFilterItem("IDElemento", data.Apte.NDocumento))
      End If

      ' Only view rows whose fund account equals the line's account are taken.
      f.Add(New StringFilterItem("IDCContableFondo", data.Apte.IDCContable))
      f.Add(New GuidFilterItem("IDProcess", data.Doc.AsientoCabecera.IDProcess))
      ' Fund lines take rows with Subvencion True, the reverse of the expense tasks.
      f.Add(New BooleanFilterItem("Subvencion", True))

      Dim dtAnal As DataTable
      Dim filtro As String

      filtro = "vNegEnlaceContableFInversionAnalitico"
      If oParamConta.AmortizacionPorGrupo Then
        filtro = "vNegEnlaceContableFInversionAnaliticoGrupo"
      End If

      oEngine = New DataEngine
      dtAnal = oEngine.Filter(filtro, f)

      For Each drAnalitica As DataRow In dtAnal.Rows
        Dim dr As DataRow = data.Doc.dtAnalitica.NewRow
        For Each c As DataColumn In data.Doc.dtAnalitica.Columns
          If c.ColumnName <> "IDApunte" AndAlso c.ColumnName <> "Porcentaje" Then

            If c.ColumnName = "ImporteA" Then

              ' A credit ("H") line negates the view amount; a debit line keeps it.
              If data.Apte.DH = "H" Then
                dr(c.ColumnName) = (-1) * drAnalitica(c.ColumnName)
              Else
                dr(c.ColumnName) = drAnalitica(c.ColumnName)
              End If

              dr(c.ColumnName) = xRound(Nz(dr(c.ColumnName), 0), mMonedaA.NDecimalesImporte)
              ' Percentage of the line total, rounded like the amount; 400 of a 1600 line gives
              ' 25.
              dr("Porcentaje") = xRound(100 * dr(c.ColumnName) / data.Apte.ImporteApunteA, mMonedaA.NDecimalesImporte)
            ElseIf c.ColumnName = "IDCContable" Then
              ' The target account is filled from the view's fund account.
              dr(c.ColumnName) = drAnalitica("IDCContableFondo")
            ElseIf drAnalitica.Table.Columns.Contains(c.ColumnName) AndAlso dr.Table.Columns.Contains(c.ColumnName) Then
              dr(c.ColumnName) = drAnalitica(c.ColumnName)
            End If
          Else
            ' Links the row to the fund line so AjusteAnalitica reconciles it with that line
            ' alone.
            If c.ColumnName = "IDApunte" Then dr("IDApunte") = data.IDApunte
          End If
        Next
        data.Doc.dtAnalitica.Rows.Add(dr)
      Next
      data2 = New DataAjusteAnalitica(data.IDApunte, data.Apte.ImporteApunteA, data.Doc.dtAnalitica)

      ProcessServer.ExecuteTask(Of DataAjusteAnalitica)(AddressOf AjusteAnalitica, data2, services)
    End If
  End Sub

  ''' <summary>
  ''' Like CrearAnaliticaFondo, but it matches the view's IDCContableFondoPlus and takes amounts
  ''' from ImportePlusA.
  ''' </summary>
  <Task()> Public Shared Sub CrearAnaliticaFondoPlusvalia(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)

    Dim oParamAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
    Dim oParamConta As ParametroContabilidad
    Dim oEngine As DataEngine
    Dim data2 As DataAjusteAnalitica

    If Not oParamAnalitica.AplicarAnalitica Then Exit Sub
    If data.Apte.ImporteApunteA = 0 Then Exit Sub
    oParamConta = services.GetService(Of ParametroContabilidad)()
    Dim oMoneda As MonedaCache = services.GetService(Of MonedaCache)()
    Dim mMonedaA As MonedaInfo = oMoneda.MonedaA
    Dim oPlanCache As EntityInfoCache(Of PlanContableInfo)
    Dim ctaContableInfo As PlanContableInfo

    oPlanCache = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
    ctaContableInfo = oPlanCache.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
    If oParamAnalitica.AnaliticaTipo <> enumGestionAnalitica.SinCCentroGestion OrElse ctaContableInfo.Analitica Then

      Dim f As New Filter()

      If oParamConta.AmortizacionPorGrupo Then
        f.Add(New StringFilterItem("IDGrupoAmortizacion", data.Apte.NDocumento))
      Else
        f.Add(New StringFilterItem("IDElemento", data.Apte.NDocumento))
      End If

      ' Restricts the rows to those whose plusvalia fund account matches the line's account.
      f.Add(New StringFilterItem("IDCContableFondoPlus", data.Apte.IDCContable))
      f.Add(New GuidFilterItem("IDProcess", data.Doc.AsientoCabecera.IDProcess))
      f.Add(New BooleanFilterItem("Subvencion", True))

      Dim dtAnal As DataTable
      Dim filtro As String

      filtro = "vNegEnlaceContableFInversionAnalitico"
      If oParamConta.AmortizacionPorGrupo Then
        filtro = "vNegEnlaceContableFInversionAnaliticoGrupo"
      End If

      oEngine = New DataEngine
      dtAnal = oEngine.Filter(filtro, f)

      For Each drAnalitica As DataRow In dtAnal.Rows
        Dim dr As DataRow = data.Doc.dtAnalitica.NewRow
        For Each c As DataColumn In data.Doc.dtAnalitica.Columns
          If c.ColumnName <> "IDApunte" AndAlso c.ColumnName <> "Porcentaje" Then

            If c.ColumnName = "ImporteA" Then

              If data.Apte.DH = "H" Then
                ' Uses the plusvalia amount column, negated for a credit ("H") line.
                dr(c.ColumnName) = (-1) * drAnalitica("ImportePlusA")
              Else
                dr(c.ColumnName) = drAnalitica("ImportePlusA")
              End If

              dr(c.ColumnName) = xRound(Nz(dr(c.ColumnName), 0), mMonedaA.NDecimalesImporte)
              dr("Porcentaje") = xRound(100 * dr(c.ColumnName) / data.Apte.ImporteApunteA, mMonedaA.NDecimalesImporte)
            ElseIf c.ColumnName = "IDCContable" Then
              ' The target account comes from the view's plusvalia fund account.
              dr(c.ColumnName) = drAnalitica("IDCContableFondoPlus")
            ElseIf drAnalitica.Table.Columns.Contains(c.ColumnName) AndAlso dr.Table.Columns.Contains(c.ColumnName) Then
              dr(c.ColumnName) = drAnalitica(c.ColumnName)
            End If
          Else
            If c.ColumnName = "IDApunte" Then dr("IDApunte") = data.IDApunte
          End If
        Next
        data.Doc.dtAnalitica.Rows.Add(dr)
      Next
      ' The line amount in currency A is the target both for the amount sum and as the basis for
      ' the percentages.
      data2 = New DataAjusteAnalitica(data.IDApunte, data.Apte.ImporteApunteA, data.Doc.dtAnalitica)

      ProcessServer.ExecuteTask(Of DataAjusteAnalitica)(AddressOf AjusteAnalitica, data2, services)

    End If

  End Sub

  ''' <summary>
  ''' Carries one line's reconciliation input to AjusteAnalitica.
  ''' </summary>
  <Serializable()> _
  Public Class DataAjusteAnalitica
    ''' <summary>
    ''' Selects which rows of the shared table belong to the line.
    ''' </summary>
    Public IDApunte As Integer
    ''' <summary>
    ''' The line's currency-A amount that the row amounts must sum to.
    ''' </summary>
    Public ImporteApunte As Double
    ''' <summary>
    ''' Reference to the document's analytic table; edits made through it change the document's rows
    ''' directly.
    ''' </summary>
    Public dtAnalitica As DataTable

    Public Sub New(ByVal IDApunte As Integer, ByVal ImporteApunte As Double, ByVal dtAnalitica As DataTable)
      Me.IDApunte = IDApunte
      Me.ImporteApunte = ImporteApunte
      Me.dtAnalitica = dtAnalitica
    End Sub
  End Class

End Class
