' Keeps the labour lines of a work (entity tbObraMOD) consistent as their fields are edited,
' recalculated or created. A new row gets an auto-numbered IDLineaMOD. Each column rule writes the
' new value into the current row and recomputes related values on that same row: planned hours,
' the cost amount ImpPrevModA, the sale amount ImpPrevModVentaA and the margin MargenPrev. Hour
' scaling reads the work quantity from the rule context key QPrevTrabajo. RecalcularHorasMOD
' pushes QPrev changes from a document's work rows down to its non-manual lines, and
' GenerarCategoriasNoExistentes creates missing categories by cloning a configured default. Option
' Compare Text makes ColumnName tests such as = "HorasUnidad" case-insensitive, and Option Strict
' Off permits the late-bound arithmetic on row items.
Option Compare Text
Option Strict Off
Imports System
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Validations
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.ApplicationService
Imports Cyrinex.Expertis.Business.General.Comunes

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1303")> _
Public Class ObraMOD
  Inherits BusinessHelper

  ''' <summary>
  ''' Entity name handed to the base constructor; it binds this helper to that table.
  ''' </summary>
  Private Const cnEntidad As String = "tbObraMOD"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

#Region "Addnew del BE.DataEngine"
  ''' <summary>
  ''' Runs the base addnew tasks first, then FillDefaultValues, so every new row gets its key.
  ''' </summary>
  Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
    MyBase.RegisterAddnewTasks(addnewProcess)
    addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
  End Sub

  <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
  End Sub

  ''' <summary>
  ''' Overwrites IDLineaMOD on each new row with the next AdminData auto-number, whether or not it
  ''' was already set.
  ''' </summary>
  <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    data("IDLineaMOD") = AdminData.GetAutoNumeric()
  End Sub
#End Region

#Region "Reglas de negocio"
  ''' <summary>
  ''' Several columns share one handler: both hour fields use CambioHoras, both rate and price
  ''' fields use CambioTasa, and both dates use CambioFechas, so each handler branches on
  ''' data.ColumnName where needed.
  ''' </summary>
  Public Overrides Function GetBusinessRules() As BusinessRules
    Dim oBrl As New BusinessRules
    oBrl.Add("CodTrabajo", AddressOf CambioCodTrabajo)
    oBrl.Add("IDCategoria", AddressOf CambioCategoria)
    oBrl.Add("IDHora", AddressOf CambioIDHora)
    oBrl.Add("HorasPrevMod", AddressOf CambioHoras)
    oBrl.Add("HorasUnidad", AddressOf CambioHoras)
    oBrl.Add("TasaPrevModA", AddressOf CambioTasa)
    oBrl.Add("PrecioVentaA", AddressOf CambioTasa)
    oBrl.Add("MargenPrev", AddressOf CambioMargen)
    oBrl.Add("ImpRevModVentaA", AddressOf CambioImporte)
    oBrl.Add("Manual", AddressOf CambioManual)
    oBrl.Add("FechaInicio", AddressOf CambioFechas)
    oBrl.Add("FechaFin", AddressOf CambioFechas)

    Return oBrl
  End Function

  <Task()> Public Shared Sub CambioCodTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' An empty code skips the billable evaluation entirely.
    If Length(data.Value) > 0 Then
      ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.EvaluarFacturable, data.Current, services)
    End If
  End Sub

  <Task()> Public Shared Sub CambioCategoria(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    If Length(data.Value) > 0 Then
      ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.EvaluarFacturable, data.Current, services)

      Dim oCategorias As DataTable
      ' The next lines read Rows(0), so they rely on ValidaCategoria returning at least one row.
      oCategorias = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Categoria.ValidaCategoria, data.Value, services)
      'Datos
      data.Current(data.ColumnName) = data.Value
      ' The value is written into the row before GetPrecioHoraCategoria runs, so the price lookup
      ' sees the new category.
      data.Current.Item("DescCategoria") = oCategorias.Rows(0).Item("DescCategoria")
      'Recalculos
      ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.GetPrecioHoraCategoria, data.Current, services)
    Else
      data.Current("DescCategoria") = DBNull.Value
    End If
  End Sub

  <Task()> Public Shared Sub CambioIDHora(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    If Length(data.Value) > 0 Then
      Dim oHoras As DataTable
      oHoras = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Hora.ValidaHora, data.Value, services)
      'Datos
      data.Current(data.ColumnName) = data.Value
      ' Takes the source column DescHora and stores it in this row's DesHora column.
      data.Current.Item("DesHora") = oHoras.Rows(0).Item("DescHora")
      'Recalculos
      ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.GetPrecioHoraCategoria, data.Current, services)
    Else
      data.Current("DesHora") = DBNull.Value
    End If
  End Sub

  <Task()> Public Shared Sub CambioHoras(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    If Length(data.Value) > 0 Then
      If IsNumeric(data.Value) Then
        'Datos
        data.Current(data.ColumnName) = data.Value
        ' Editing HorasUnidad rescales planned hours: factor 1 when Manual, else QPrevTrabajo. For
        ' example, 2.5 with QPrevTrabajo 4 and Manual False gives 10. Editing HorasPrevMod only
        ' stores it, and amounts below still use HorasUnidad.
        If data.ColumnName = "HorasUnidad" Then data.Current("HorasPrevMod") = data.Current("HorasUnidad") * IIf(Nz(data.Current("Manual"), False), 1, data.Context("QPrevTrabajo"))
        'Importes
        data.Current("ImpPrevModA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("TasaPrevModA"), 0)
        data.Current("ImpPrevModVentaA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("PrecioVentaA"), 0)
        'Margen
        Dim odatos As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPrevModVentaA"), 0), Nz(data.Current("ImpPrevModA"), 0))
        data.Current("MargenPrev") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, odatos, services)

      Else
        ' Empty values never reach this point and are not written at all; only non-empty,
        ' non-numeric input raises the error.
        ApplicationService.GenerateError("Campo no numérico.")
      End If
    End If
  End Sub

  <Task()> Public Shared Sub CambioTasa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    If Length(data.Value) > 0 Then
      If IsNumeric(data.Value) Then 'Datos 
        data.Current(data.ColumnName) = data.Value
        ' A sale price entered while the cost rate is 0 or null also becomes the cost rate, so
        ' both amounts come out equal before the margin is computed.
        If data.ColumnName = "PrecioVentaA" AndAlso Nz(data.Current("TasaPrevModA"), 0) = 0 Then
          data.Current("TasaPrevModA") = data.Current("PrecioVentaA")
        End If
        'Importes
        data.Current("ImpPrevModA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("TasaPrevModA"), 0)
        data.Current("ImpPrevModVentaA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("PrecioVentaA"), 0)
        'Margen
        Dim odatos As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPrevModVentaA"), 0), Nz(data.Current("ImpPrevModA"), 0))
        data.Current("MargenPrev") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, odatos, services)

        ' Rounding runs last, after the margin was computed from the unrounded amounts.
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
      Else
        ApplicationService.GenerateError("Campo no numérico.")
      End If
    End If
  End Sub

  <Task()> Public Shared Sub CambioMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    If Length(data.Value) > 0 Then
      If IsNumeric(data.Value) Then
        'Datos
        data.Current(data.ColumnName) = data.Value
        'Validar BC3/Importar Margen
        Dim oDatosValidarMargen As New Comunes.DatosValidarMargen(Nz(data.Current("MargenPrev"), 0), Nz(data.Current("TasaPrevModA"), 0))
        ' The margin is checked against the cost rate before any price is derived from it.
        ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, oDatosValidarMargen, services)
        'Recalculo
        Dim oDatosCal As New GeneralObras.datosCalculoPrecioVenta(Nz(data.Current("TasaPrevModA"), 0), Nz(data.Current("MargenPrev"), 0))
        ProcessServer.ExecuteTask(Of GeneralObras.datosCalculoPrecioVenta)(AddressOf GeneralObras.CalcularPrecioVenta, oDatosCal, services)
        ' When CalcularPrecioVenta cancels, or yields the price already stored, the sale amount
        ' and the rounding are left untouched.
        If Not oDatosCal.Cancel AndAlso oDatosCal.Venta <> data.Current("PrecioVentaA") Then
          data.Current("PrecioVentaA") = oDatosCal.Venta
          ' The sale amount comes from applying the margin to the cost amount ImpPrevModA, not
          ' from HorasUnidad times the new price.
          Dim oDatosAplicarMargen As New Comunes.datosAplicarMargen(Nz(data.Current("ImpPrevModA"), 0), Nz(data.Current("MargenPrev"), 0))
          ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, oDatosAplicarMargen, services)
          ' When AplicarMargen cancels, the new price is kept but ImpPrevModVentaA keeps its old
          ' value.
          If Not oDatosAplicarMargen.Cancel Then data.Current("ImpPrevModVentaA") = oDatosAplicarMargen.Venta
          'Redondeo
          ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
        End If
      Else
        ApplicationService.GenerateError("Campo no numérico.")
      End If
    End If
  End Sub

  <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    If Length(data.Value) > 0 Then
      If IsNumeric(data.Value) Then
        'Datos
        data.Current(data.ColumnName) = data.Value

        ' A sale amount entered directly only drives a new margin against the existing cost
        ' amount; the price and rounding are not updated.
        Dim odatos As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPrevModVentaA"), 0), Nz(data.Current("ImpPrevModA"), 0))
        data.Current("MargenPrev") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, odatos, services)
      Else
        ApplicationService.GenerateError("Campo no numérico.")
      End If
    End If
  End Sub

  <Task()> Public Shared Sub CambioManual(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' Runs even when the value is empty. IIf evaluates both branches, so QPrevTrabajo is read from
    ' the context every time. For example, HorasUnidad 2, unchecked, with QPrevTrabajo 5 gives 10.
    data.Current("HorasPrevMod") = Nz(data.Current("HorasUnidad"), 0) * IIf(data.Value, 1, data.Context("QPrevTrabajo"))
  End Sub

  <Task()> Public Shared Sub CambioFechas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    If Length(data.Value) > 0 Then
      If IsDate(data.Value) Then
        'Datos
        data.Current(data.ColumnName) = data.Value
        'Compruebo que Fecha Inicial <= Fecha Final
        If Length(data.Current("FechaFin")) > 0 AndAlso data.Current("FechaFin") <> Date.MinValue Then
          ' An end date equal to Date.MinValue counts as no end date. Equal start and end dates
          ' pass the check.
          If Length(data.Current("FechaInicio")) > 0 AndAlso data.Current("FechaInicio") > data.Current("FechaFin") Then ApplicationService.GenerateError("La Fecha Inicial ha de ser menor o igual que la Fecha Final.")
        End If
      Else
        ApplicationService.GenerateError("Campo fecha no válido.")
      End If
    End If
  End Sub

#End Region

#Region "Validaciones"
  ''' <summary>
  ''' Base validations run first, then each row must have a valid IDObra and IDTrabajo.
  ''' </summary>
  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)

    validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
    validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
  End Sub
#End Region

  ''' <summary>
  ''' Rental documents are skipped entirely.
  ''' </summary>
  <Task()> Public Shared Sub RecalcularHorasMOD(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
    If Not doc.Alquiler Then
      ' Added rows are selected but never pass the RowState = Modified test below, so only
      ' existing work rows whose QPrev changed are processed.
      Dim odRowsChanged() As DataRow = doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
      For Each oDRTrabajos As DataRow In odRowsChanged
        '' Si ha cambiado QPrev
        If oDRTrabajos.RowState = DataRowState.Modified AndAlso oDRTrabajos!QPrev <> oDRTrabajos("QPrev", DataRowVersion.Original) Then
          'Recalculo Horas MOD (Manuales no)
          Dim ofilter As String = New NumberFilterItem("IDTrabajo", oDRTrabajos!IDTrabajo).Compose(New AdoFilterComposer)
          ' Picks every labour line whose IDTrabajo matches the changed work row.
          Dim odrMod() As DataRow = doc.dtMod.Select(ofilter)
          For Each odrhoras As DataRow In odrMod
            ' Manual is read without Nz, so these lines need a non-null Manual value.
            If Not odrhoras!Manual Then
              'Las manuales se quedan como están
              odrhoras!HorasPrevMod = odrhoras!HorasUnidad * oDRTrabajos!QPrev
              'Calculo de los Costes
              odrhoras!ImpPrevModA = odrhoras!HorasUnidad * odrhoras!TasaPrevModA
              'No hay actualización de la tasa mod Base
              'Calculo del Precio Venta
              Dim odatosventaA As New GeneralObras.datosCalculoPrecioVenta(Nz(odrhoras!TasaPrevModA, 0), Nz(odrhoras!MargenPrev, 0))
              ProcessServer.ExecuteTask(Of GeneralObras.datosCalculoPrecioVenta)(AddressOf GeneralObras.CalcularPrecioVenta, odatosventaA, services)
              ' On cancel the stored price is kept and still used for the sale amount on the next
              ' line.
              If Not odatosventaA.Cancel Then odrhoras!PrecioVentaA = odatosventaA.Venta
              odrhoras!ImpPrevModVentaA = Nz(odrhoras!HorasUnidad, 0) * odrhoras!PrecioVentaA
              'Actualiza Precios MOD
              Dim datosAplicar As New GeneralObras.DatosRecalcularImportes(doc, doc.dtMod.TableName, CInt(oDRTrabajos!IDTrabajo))
              ' Called inside the line loop, so it runs once for each non-manual line of the work,
              ' using the document, the labour table name and that work's ID.
              ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosAplicar, services)
            End If
          Next
        End If
      Next
    End If
  End Sub

  <Task()> Public Shared Sub GenerarCategoriasNoExistentes(ByVal data As DataTable, ByVal services As ServiceProvider)
    ' A Nothing or empty table does nothing.
    If Not data Is Nothing AndAlso Not data.Rows.Count <= 0 Then
      Dim oCategoria As New Categoria
      'Creamos una categoria a partir de la que hay por defecto
      Dim oParam As ParametroObra = services.GetService(Of ParametroObra)()
      ' Every created category copies all values from the default category BC3MODPredeterminado,
      ' so that category's row must exist.
      Dim odrCategoria As DataRow = oCategoria.GetItemRow(oParam.BC3MODPredeterminado)
      'Pasamos la información de esta categoría en los nuevos registros
      Dim oNewCategoria As DataTable = oCategoria.AddNew()
      For Each odr As DataRow In data.Select()
        ' Only stored categories are checked, not rows already queued in oNewCategoria, so an ID
        ' repeated in data is queued once per occurrence.
        Dim odtCategoria As DataTable = oCategoria.SelOnPrimaryKey(odr.Item("IDCategoria"))
        If odtCategoria Is Nothing OrElse odtCategoria.Rows.Count = 0 Then
          Dim onewRow As DataRow = oNewCategoria.NewRow
          onewRow.ItemArray = odrCategoria.ItemArray
          onewRow.Item("IDCategoria") = odr.Item("IDCategoria")
          oNewCategoria.Rows.Add(onewRow)
        End If
      Next
      ' All new categories are saved in a single Update call after the loop.
      oCategoria.Update(oNewCategoria)
    End If
  End Sub


End Class
