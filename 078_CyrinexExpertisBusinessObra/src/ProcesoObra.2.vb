' Fills in defaults and derived values on project headers and their work lines before they are
' saved. GenerarNObra numbers a new project, either from a counter or from the parent project's
' number plus a class suffix, then rejects the number through ValidarNObra if another project
' already has it. TratarNivelObra reads IDObraPadre, which GenerarNObra may have just copied from
' IDObraOrigen, so it gives the right depth only if it runs afterwards. AsignarValoresObraTrabajo
' walks each added or modified work row through a fixed chain of per-row tasks and raises two
' document flags that ask for later recalculation. Option Compare Text makes every string "<>"
' here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class ProcesoObra

  ''' <summary>
  ''' Acts only on a header row in the Added state. A Proyecto, or a project with no IDObraOrigen,
  ''' takes its number from a counter. A child derived from an origin reuses the parent's number
  ''' with a class letter appended. For example, parent "P100" of class Proyecto gives an E3 child
  ''' "P100C". Parent "P100C" of another class first loses its last character, so an E2 child
  ''' becomes "P100F".
  ''' </summary>
  <Task()> Public Shared Sub GenerarNObra(ByVal doc As DocumentoCabeceraObra, ByVal services As ServiceProvider)
    Dim strNObraTmp As String
    Dim datosDefault As General.Contador.DatosDefaultCounterValue
    Dim dt As DataTable

    If doc.HeaderRow.RowState = DataRowState.Added Then
      strNObraTmp = String.Empty

      ' A null IDClase counts as Proyecto here. If IDContador is empty and NObra is already
      ' filled, the typed number is kept and only validated.
      If Nz(doc.HeaderRow("IDClase"), enumClaseObra.Proyecto) = enumClaseObra.Proyecto Or Length(doc.HeaderRow("IDObraOrigen")) = 0 Then
        If Length(doc.HeaderRow("IDContador")) > 0 Then
          strNObraTmp = ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, doc.HeaderRow("IDContador"), services)
          doc.HeaderRow("NObra") = strNObraTmp
        ElseIf Length(doc.HeaderRow("NObra")) = 0 Then
          ' The check that follows depends on LoadDefaultCounterValue writing a default IDContador
          ' into the header row. If it does not, saving stops with an error.
          datosDefault = New General.Contador.DatosDefaultCounterValue(doc.HeaderRow, GetType(ObraCabecera).Name, "NObra")
          ProcessServer.ExecuteTask(Of General.Contador.DatosDefaultCounterValue)(AddressOf General.Contador.LoadDefaultCounterValue, datosDefault, services)
          If Length(doc.HeaderRow("IDContador")) > 0 Then
            strNObraTmp = ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, doc.HeaderRow("IDContador"), services)
            doc.HeaderRow("NObra") = strNObraTmp
          Else
            ApplicationService.GenerateError("No existe un contador predeterminado, por favor, indique Contador.")
          End If
        End If
      Else
        If Length(doc.HeaderRow("NObra")) = 0 Then
          If Length(doc.HeaderRow("IDObraOrigen")) > 0 Then
            ' The origin becomes the parent, and this link is what TratarNivelObra later uses to
            ' compute Nivel.
            doc.HeaderRow("IDObraPadre") = doc.HeaderRow("IDObraOrigen")
            dt = New ObraCabecera().Filter(New NumberFilterItem("IDObra", doc.HeaderRow("IDObraPadre")), , "NObra,IDClase")
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
              strNObraTmp = dt.Rows(0)("NObra")
              If dt.Rows(0)("IDClase") <> enumClaseObra.Proyecto Then
                ' Only a non-Proyecto parent carries a one-letter suffix, so only that letter is
                ' removed before the child's letter is added.
                strNObraTmp = Left(strNObraTmp, Len(strNObraTmp) - 1)
              End If
            End If
          Else
            strNObraTmp = doc.HeaderRow("NObra") & String.Empty
          End If
          ' Only the E3 and E2 classes receive a number in this branch. Other child classes leave
          ' NObra empty and so also skip the duplicate check below.
          If doc.HeaderRow("IDClase") = enumClaseObra.ProyectoHijoE3 Then
            If Length(doc.HeaderRow("IDContador")) > 0 AndAlso Length(doc.HeaderRow("IDObraOrigen")) = 0 Then
              doc.HeaderRow("NObra") = ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, doc.HeaderRow("IDContador"), services) & "C"
            Else
              doc.HeaderRow("NObra") = strNObraTmp & "C"
            End If

          ElseIf doc.HeaderRow("IDClase") = enumClaseObra.ProyectoHijoE2 Then
            If Length(doc.HeaderRow("IDContador")) > 0 AndAlso Length(doc.HeaderRow("IDObraOrigen")) = 0 Then
              doc.HeaderRow("NObra") = ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, doc.HeaderRow("IDContador"), services) & "F"
            Else
              doc.HeaderRow("NObra") = strNObraTmp & "F"
            End If
          End If
        End If
      End If

      ' Runs for counter-generated, derived and user-typed numbers alike. It throws when
      ' ValidarNObra reports a clash.
      If Length(doc.HeaderRow("NObra")) > 0 Then
        If Not ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ValidarNObra, CStr(doc.HeaderRow("NObra")), services) Then
          ApplicationService.GenerateError("Ya existe un Proyecto con ese código")
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Returns True when no ObraCabecera row has this exact NObra, and False when at least one does.
  ''' An empty string never reaches the query and yields the Boolean default, False.
  ''' </summary>
  <Task()> Public Shared Function ValidarNObra(ByVal strNObra As String, ByVal services As ServiceProvider) As Boolean
    Dim dt As DataTable
    If Len(strNObra) > 0 Then
      dt = New ObraCabecera().Filter(New FilterItem("NObra", FilterOperator.Equal, strNObra), , )
      If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
        Return False
      Else
        Return True
      End If
    End If

  End Function

  ''' <summary>
  ''' Fills only a missing currency, with the default from ParametroObra, and never overrides one
  ''' chosen by the user.
  ''' </summary>
  <Task()> Public Shared Sub AsignarMoneda(ByVal doc As DocumentoCabeceraObra, ByVal services As ServiceProvider)
    Dim parObra As ParametroObra = services.GetService(Of ParametroObra)()
    If Length(doc.HeaderRow("IDMoneda")) = 0 Then doc.HeaderRow("IDMoneda") = parObra.MonedaPredeterminada
  End Sub

  ''' <summary>
  ''' Fills only a missing class. GenerarNObra already treats a null class as Proyecto.
  ''' </summary>
  <Task()> Public Shared Sub AsignarClaseObra(ByVal doc As DocumentoCabeceraObra, ByVal services As ServiceProvider)
    If Length(doc.HeaderRow("IDClase")) = 0 Then doc.HeaderRow("IDClase") = enumClaseObra.Proyecto
  End Sub

  ''' <summary>
  ''' Nivel is the parent's Nivel plus one. For example, a parent at level 2 gives 3. A root
  ''' project, or a parent id that matches no row, gets 0. A parent whose Nivel is null counts as 0,
  ''' so its child gets 1.
  ''' </summary>
  <Task()> Public Shared Sub TratarNivelObra(ByVal doc As DocumentoCabeceraObra, ByVal services As ServiceProvider)
    Dim dt As DataTable

    If Length(doc.HeaderRow("IDObraPadre")) = 0 Then
      doc.HeaderRow("Nivel") = 0
    Else
      dt = New ObraCabecera().Filter(New NumberFilterItem("IDObra", doc.HeaderRow("IDObraPadre")), , "Nivel")
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
        doc.HeaderRow("Nivel") = Nz(dt.Rows(0)("Nivel"), 0) + 1
      Else
        doc.HeaderRow("Nivel") = 0
      End If
    End If
  End Sub

  ''' <summary>
  ''' Exchange rates are refreshed from MonedaCache for the currency at FechaInicio. This is skipped
  ''' unless both fields are filled.
  ''' </summary>
  <Task()> Public Shared Sub AsignarCambiosCabecera(ByVal doc As DocumentoCabeceraObra, ByVal services As ServiceProvider)
    Dim strMoneda As String
    Dim dtmFechaInicio As Date
    Dim objMoneda As General.MonedaCache
    Dim objInfoMoneda As General.MonedaInfo

    If Length(doc.HeaderRow("FechaInicio")) > 0 AndAlso Length(doc.HeaderRow("IDMoneda")) > 0 Then
      strMoneda = doc.HeaderRow("IDMoneda") & String.Empty
      dtmFechaInicio = CDate(Nz(doc.HeaderRow("FechaInicio"), #12:00:00 AM#))

      ' For a modified row the comparison baseline becomes the stored values. For an added row the
      ' row is compared with itself, so only a zero or null rate triggers a lookup.
      If doc.HeaderRow.RowState = DataRowState.Modified Then
        strMoneda = Nz(doc.HeaderRow("IDMoneda", DataRowVersion.Original), String.Empty)
        dtmFechaInicio = CDate(Nz(doc.HeaderRow("FechaInicio", DataRowVersion.Original), #12:00:00 AM#))
      End If

      ' Any one trigger is enough: the currency changed, the start date changed, or either rate is
      ' zero or null. Both rates are then overwritten together.
      If doc.HeaderRow("IDMoneda") <> strMoneda Or doc.HeaderRow("FechaInicio") <> dtmFechaInicio _
      Or Nz(doc.HeaderRow("CambioA"), 0) = 0 Or Nz(doc.HeaderRow("CambioB"), 0) = 0 Then
        objMoneda = services.GetService(Of General.MonedaCache)()
        objInfoMoneda = objMoneda.GetMoneda(doc.HeaderRow("IDMoneda"), doc.HeaderRow("FechaInicio"))

        doc.HeaderRow("CambioA") = objInfoMoneda.CambioA
        doc.HeaderRow("CambioB") = objInfoMoneda.CambioB
      End If
    End If
  End Sub

  ''' <summary>
  ''' GetChanges serves only to check whether anything changed at all. The rows actually processed
  ''' come from Select, which covers added and modified rows and leaves out deleted ones.
  ''' </summary>
  <Task()> Public Shared Sub AsignarValoresObraTrabajo(ByVal doc As DocumentoObraAlquiler, ByVal services As ServiceProvider)
    Dim dtCambios As DataTable = doc.dtTrabajos.GetChanges
    If Not dtCambios Is Nothing AndAlso dtCambios.Rows.Count > 0 Then
      For Each drTrab As DataRow In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)

        ' The ID and the code are assigned before the other tasks. The remaining defaults then run
        ' in this order for each row.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIDTrabajo, drTrab, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarCodTrabajo, drTrab, services)
        ' The flag is sticky. Once one row has needed re-sequencing, RecalculoSecuencia is not
        ' called for the later rows.
        If Not doc.RecalcularSecuenciaTrabajos Then doc.RecalcularSecuenciaTrabajos = ProcessServer.ExecuteTask(Of DataRow, Boolean)(AddressOf RecalculoSecuencia, drTrab, services)

        Dim _dr As New General.DataDocRow(doc, drTrab)
        ProcessServer.ExecuteTask(Of General.DataDocRow)(AddressOf AsignarArticuloFacturacionObras, _dr, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf TratarQPrev, drTrab, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarEstado, drTrab, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarUDMedida, drTrab, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarCentroGestion, drTrab, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf TratarConceptosFacturables, drTrab, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarNumeroPedido, drTrab, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf TratarTipoFacturacion, drTrab, services)
        ProcessServer.ExecuteTask(Of General.DataDocRow)(AddressOf AsignarNivelTrabajoAlquiler, _dr, services)

        ' In a rental document only newly added rows get their amounts recalculated. Modified
        ' rental rows keep their stored amounts. Non-rental documents recalculate every row passed
        ' in.
        If Not doc.Alquiler OrElse (doc.Alquiler And drTrab.RowState = DataRowState.Added) Then
          Dim CalcImportesDefault As Boolean = ProcessServer.ExecuteTask(Of DataRow, Boolean)(AddressOf CalcularImportesTrabajo, drTrab, services)
          ' Like the sequence flag, RecalcularObra becomes true once some row asks for it and is
          ' never reset here.
          If Not doc.RecalcularObra Then doc.RecalcularObra = CalcImportesDefault
        End If

      Next
    End If
  End Sub

  ''' <summary>
  ''' Gives a new row an id from AdminData.GetAutoNumeric unless one was already supplied. Existing
  ''' rows are untouched.
  ''' </summary>
  <Task()> Public Shared Sub AsignarIDTrabajo(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added AndAlso Length(data("IDTrabajo")) = 0 Then
      data("IDTrabajo") = AdminData.GetAutoNumeric
    End If
  End Sub

  ''' <summary>
  ''' When IDContador is set, the counter value replaces CodTrabajo even if a code was typed.
  ''' Without a counter, a typed code is kept. An empty code falls back to the default counter, and
  ''' the task fails if none exists.
  ''' </summary>
  <Task()> Public Shared Sub AsignarCodTrabajo(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added Then
      If Length(data("IDContador")) > 0 Then
        data("CodTrabajo") = ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, data("IDContador"), services)
      Else
        If Length(data("CodTrabajo")) = 0 Then
          Dim datosDefault As New General.Contador.DatosDefaultCounterValue(data, GetType(ObraTrabajo).Name, "CodTrabajo")
          ProcessServer.ExecuteTask(Of General.Contador.DatosDefaultCounterValue)(AddressOf General.Contador.LoadDefaultCounterValue, datosDefault, services)
          If Length(data("IDContador")) > 0 Then
            data("CodTrabajo") = ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, data("IDContador"), services)
          Else
            ApplicationService.GenerateError("No existe un contador predeterminado, por favor, indique Contador.")
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Reports whether the row needs re-sequencing. This is always the case for a new row, and for a
  ''' modified row only when Secuencia differs from its original value.
  ''' </summary>
  <Task()> Public Shared Function RecalculoSecuencia(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider) As Boolean
    If data.RowState() = DataRowState.Added Then
      Return True
    ElseIf data.RowState = DataRowState.Modified AndAlso _
    Nz(data("Secuencia"), Nothing) <> Nz(data("Secuencia", DataRowVersion.Original), Nothing) Then
      Return True
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' Only a line with no item gets the item from ParametroObra. The IDArticulo business rule is
  ''' then applied with the header's client as context, and the row it returns replaces data.Row.
  ''' The cast requires the owning document to be a DocumentoObraAlquiler.
  ''' </summary>
  <Task()> Public Shared Sub AsignarArticuloFacturacionObras(ByVal data As General.DataDocRow, ByVal services As ServiceProvider)
    Dim parObra As ParametroObra
    Dim filtroArt As BusinessData

    If Length(data.Row("IDArticulo")) = 0 Then
      parObra = services.GetService(Of ParametroObra)()
      data.Row("IDArticulo") = parObra.ArticuloFacturacionProyectos

      filtroArt = New BusinessData
      filtroArt("IDCliente") = CType(data.Doc, DocumentoObraAlquiler).HeaderRow("IDCliente")
      data.Row = New ObraTrabajo().ApplyBusinessRule("IDArticulo", data.Row("IDArticulo"), data.Row, filtroArt)
    End If
  End Sub

  ''' <summary>
  ''' A null or zero planned quantity becomes 1. Negative values are left as they are.
  ''' </summary>
  <Task()> Public Shared Sub TratarQPrev(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
    If Nz(data("QPrev"), 0) = 0 Then
      data("QPrev") = 1
    End If
  End Sub

  ''' <summary>
  ''' The default billing type depends on whether ParametroObra enables GestionConstructoras. An
  ''' existing value is kept.
  ''' </summary>
  <Task()> Public Shared Sub TratarTipoFacturacion(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
    Dim parObra As ParametroObra
    If Length(data("TipoFacturacion")) = 0 Then
      parObra = services.GetService(Of ParametroObra)()
      data("TipoFacturacion") = IIf(parObra.GestionConstructoras, enumotTipoFacturacion.GestionConstructora, enumotTipoFacturacion.SinFacturar)
    End If
  End Sub

  <Task()> Public Shared Sub AsignarEstado(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
    If Length(data("Estado")) = 0 Then
      data("Estado") = enumotEstado.Pendiente
    End If
  End Sub

  <Task()> Public Shared Sub AsignarUDMedida(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
    Dim parObra As ParametroObra
    If Length(data("IDUDMedida")) = 0 Then
      parObra = services.GetService(Of ParametroObra)()
      data("IDUDMedida") = parObra.UDMedidaPredeterminada
    End If
  End Sub

  ''' <summary>
  ''' A missing management centre is taken from the line's project. If the project has none, the
  ''' current user's centre is used instead. A line without IDObra is left without a centre.
  ''' </summary>
  <Task()> Public Shared Sub AsignarCentroGestion(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
    Dim hcInfoCache As General.EntityInfoCache(Of General.ObraCabeceraInfo)
    Dim objHcInfo As General.ObraCabeceraInfo
    Dim objUsuarioCentroGestion As Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo

    If Length(data("IDCentroGestion")) = 0 Then
      If Length(data("IDObra")) > 0 Then
        hcInfoCache = services.GetService(Of General.EntityInfoCache(Of General.ObraCabeceraInfo))()
        objHcInfo = hcInfoCache.GetEntity(data("IDObra"))
        If Length(objHcInfo.IDCentroGestion) > 0 Then
          data("IDCentroGestion") = objHcInfo.IDCentroGestion
        Else
          objUsuarioCentroGestion = New Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo
          objUsuarioCentroGestion = ProcessServer.ExecuteTask(Of Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo, Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf Business.Negocio.UsuarioCentroGestion.ObtenerUsuarioCentroGestion, objUsuarioCentroGestion, services)
          data("IDCentroGestion") = objUsuarioCentroGestion.IDCentroGestion
        End If
      End If

    End If
  End Sub

End Class
