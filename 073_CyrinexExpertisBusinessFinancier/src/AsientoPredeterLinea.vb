' Saves lines of the tbMaestroAsientoPredeterLinea entity and handles edits to their account,
' amount and description. On update, the tasks first open a transaction. They then give new lines
' an IDLinea, write and mark the row, and insert analytic rows. For a new line whose account is
' analytic in today's default exercise, AsientoPredeterAnalitica rows split the line amount by the
' percentages configured for that account. Each business rule stores the edited value first and
' then checks or normalises it. ImpDebe and ImpHaber are rounded and kept mutually exclusive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class AsientoPredeterLinea
  Inherits BusinessHelper
  ''' <summary>
  ''' Entity name given to the base constructor.
  ''' </summary>
  Private Const cnEntidad As String = "tbMaestroAsientoPredeterLinea"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)

    ' Registered first, ahead of the row write and the analytic insert.
    updateProcess.AddTask(Of DataRow)(AddressOf Comunes.BeginTransaction)

    ' Runs before UpdateEntityRow so a new row is written with its identifier. InsertarAnalitica
    ' later reads the same IDLinea for the child rows.
    updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)
    updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)

    updateProcess.AddTask(Of DataRow)(AddressOf InsertarAnalitica)
  End Sub

  <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added Then
      ' Empty or zero counts as unassigned, so a non-zero IDLinea supplied by the caller is kept.
      If Length(data("IDLinea")) = 0 OrElse data("IDLinea") = 0 Then
        data("IDLinea") = AdminData.GetAutoNumeric
      End If
    End If
  End Sub

  <Task()> Public Shared Sub InsertarAnalitica(ByVal drRow As DataRow, ByVal services As ServiceProvider)

    If drRow.RowState = DataRowState.Added Then
      Dim contable As String = drRow("IDCContable")
      Dim idLinea As Integer = drRow("IDLinea")
      ' Credit amounts become negative. ImpHaber 50 gives -50, while ImpHaber 0 with ImpDebe 80
      ' gives 80.
      Dim importe As Double = IIf(drRow("ImpHaber") <> 0, -drRow("ImpHaber"), drRow("ImpDebe"))

      ' The exercise comes from today's date, not from the row or the rule context.
      Dim ejercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today, services)

      Dim dataEjPlan As New DataEjercicioPlan(ejercicio, contable, Nothing)

      ' Only accounts for which CuentaAnalitica returns True get analytic rows.
      Dim hasAnalitica As Boolean = ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf PlanContable.CuentaAnalitica, dataEjPlan, services)

      If hasAnalitica Then

        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", ejercicio))
        f.Add(New StringFilterItem("IDCContable", contable))
        Dim tbAnal As DataTable = New PlanContableAnalitico().Filter(f)
        Dim oBusAC As New AsientoPredeterAnalitica()
        ' The table returned by AddNew collects the generated rows for a single save.
        Dim tbAC As DataTable = oBusAC.AddNew()

        If Not IsNothing(tbAnal) AndAlso tbAnal.Rows.Count > 0 Then
          Dim centroGestion As ParametroGeneral = services.GetService(Of ParametroGeneral)()
          'Moneda
          Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
          Dim monedaA As MonedaInfo = MonedaCache.MonedaA

          Dim d As DataRow
          For Each row As DataRow In tbAnal.Rows
            d = tbAC.NewRow
            d("IdLinea") = idLinea
            d("IDCentroCoste") = row("IDCentroCoste")
            ' Every generated row takes the management centre from ParametroGeneral, not from the
            ' configured account row.
            d("IDCentroGestion") = centroGestion.CentroGestion
            ' Each share is rounded to the currency's amount decimals. With importe -50,
            ' Porcentaje 30 and 2 decimals, the share is -15. With importe 100, Porcentaje 33.333
            ' and 2 decimals, the share is 33.33.
            d("Importe") = xRound(importe * row("Porcentaje") / 100, monedaA.NDecimalesImporte)
            d("Porcentaje") = row("Porcentaje")
            tbAC.Rows.Add(d)
          Next
          ' One Update saves all generated rows. It runs only when the account has at least one
          ' configured analytic row.
          oBusAC.Update(tbAC)
        End If
      End If
    End If
  End Sub

  Public Overrides Function GetBusinessRules() As BusinessRules

    Dim rules As New BusinessRules
    rules.Add("IDCContable", AddressOf CambioCuentaContable)
    rules.Add("ImpDebe", AddressOf CambioImporteDebe)
    rules.Add("DescApunte", AddressOf CambioDescripcionApunte)
    Return rules

  End Function

  <Task()> Public Shared Sub CambioCuentaContable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' The edited value is stored before the checks, so the reads of data.Current below see it.
    data.Current(data.ColumnName) = data.Value
    Dim ejercicio As String
    ' An EjercicioActual passed in the context takes priority over the default exercise for today.
    If data.Context.ContainsKey("EjercicioActual") AndAlso Length(data.Context("EjercicioActual")) > 0 Then
      ejercicio = CType(data.Context("EjercicioActual"), String)
    Else
      ejercicio = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today, services)
    End If

    If Length(data.Current("IDCContable")) = 0 Then
      ApplicationService.GenerateError("Introduzca la Cuenta.")
    Else
      Dim infoEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

      Dim ejInfo As EjercicioContableInfo = infoEjercicio.GetEntity(New Object() {ejercicio})

      ' On a closed exercise the account is kept without the auxiliary-account check.
      If Not ejInfo.EjercicioCerrado Then
        Dim dataEjPlan As New DataEjercicioPlan(ejercicio, data.Current("IDCContable"), Nothing)
        If ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf PlanContable.ValidaCuentaAuxiliar, dataEjPlan, services) Then
          data.Current(data.ColumnName) = data.Current("IDCContable")
        End If
      End If
    End If
  End Sub

  <Task()> Public Shared Sub CambioImporteDebe(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    data.Current(data.ColumnName) = data.Value
    ' The error is raised only when both amounts are empty.
    If Length(data.Current("ImpDebe")) = 0 AndAlso Length(data.Current("ImpHaber")) = 0 Then
      ApplicationService.GenerateError("Introduzca el Importe.")
    Else
      ' Both columns must hold numbers before either one is rounded.
      If IsNumeric(data.Current("ImpDebe")) AndAlso IsNumeric(data.Current("ImpHaber")) Then
        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaA As MonedaInfo = MonedaCache.MonedaA

        ' Debit wins. ImpDebe 10.567 with 2 decimals becomes 10.57 and ImpHaber is set to 0.
        ' ImpHaber is rounded, and ImpDebe cleared, only when ImpDebe is 0. When both are 0,
        ' nothing changes.
        If Nz(data.Current("ImpDebe"), 0) <> 0 Then
          data.Current("ImpDebe") = xRound(data.Current("ImpDebe"), monedaA.NDecimalesImporte)
          data.Current("ImpHaber") = 0
        ElseIf Nz(data.Current("ImpHaber"), 0) <> 0 Then
          data.Current("ImpHaber") = xRound(data.Current("ImpHaber"), monedaA.NDecimalesImporte)
          data.Current("ImpDebe") = 0
        End If
      Else
        ApplicationService.GenerateError("El valor introducido debe ser numérico.")
      End If
    End If
  End Sub
  <Task()> Public Shared Sub CambioDescripcionApunte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' The description is stored first and then rejected if empty.
    data.Current(data.ColumnName) = data.Value
    If Length(data.Current("DescApunte")) = 0 Then
      ApplicationService.GenerateError("Introduzca la Descripción.")
    End If
  End Sub
End Class
