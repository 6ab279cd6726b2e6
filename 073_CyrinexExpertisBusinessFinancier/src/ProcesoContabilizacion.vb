' Supports the accounting posting process with several jobs: it stops entries from landing in
' closed fiscal years or months, builds journal-entry documents with a fresh entry number, and
' turns each line into a journal row with debit/credit and currency-B amounts. It also splits
' lines into cost-centre analytic rows, corrects currency-B rounding across the collected results,
' caches posting templates and expands field placeholders in descriptions. State is shared through
' the ServiceProvider. DatosIniciales registers the ResultContabilizacion that AñadirAResultado
' fills and GetResultado adjusts and returns, and GetInfoPlantilla fills the
' PlantillasContabilizacionInfo cache that GetResultado clears. CrearApunteEnDocumento must run
' before CrearAnalitica for a line, because it sets DataCrearApunteEnDocumento.IDApunte and may
' flip the line's DH and amounts, which the analytic split reads.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class ProcesoContabilizacion

  ''' <summary>
  ''' Argument for the closed-period check: the entry type decides whether the month test is made,
  ''' and the date picks both the fiscal year and the period.
  ''' </summary>
  <Serializable()> _
  Public Class DataValidarAddApunteEnPeriodoCerrado

    Public FechaApunte As Date
    Public IDTipoApunte As enumDiarioTipoApunte

    Public Sub New(ByVal IDTipoApunte As enumDiarioTipoApunte, ByVal FechaApunte As Date)
      Me.IDTipoApunte = IDTipoApunte
      Me.FechaApunte = FechaApunte
    End Sub

  End Class

  ''' <summary>
  ''' Resolves the fiscal year for the date and rejects a closed year for every entry type. For
  ''' entry types that TipoApunteEspecial does not mark as special, it also rejects a period at or
  ''' before the last closed month. With multiple accounting, it then repeats both tests on the
  ''' linked tax or accounting year.
  ''' </summary>
  <Task()> Public Shared Sub ValidarAddApunteEnPeriodoCerrado(ByVal data As DataValidarAddApunteEnPeriodoCerrado, ByVal services As ServiceProvider)
    Dim ParamContab As ParametroContabilidad
    ' The year is derived from the date, not supplied by the caller, so the date alone determines
    ' which year's closing flags apply.
    Dim IDEjercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, data.FechaApunte, services)

    Dim entityEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
    Dim EjercicioContabilidadInfo As EjercicioContableInfo = entityEjercicio.GetEntity(IDEjercicio)

    ' A closed year blocks the entry before the special-type test runs, so even special types such
    ' as closing entries cannot get past this branch.
    If EjercicioContabilidadInfo.EjercicioCerrado Then

      Dim strError As String = "El Ejercicio {0} está cerrado. No se permite introducir apuntes en períodos cerrados."
      ApplicationService.GenerateError(strError, Quoted(IDEjercicio))

    ElseIf Not ProcessServer.ExecuteTask(Of enumDiarioTipoApunte, Boolean)(AddressOf DiarioContable.TipoApunteEspecial, data.IDTipoApunte, services) Then

      Dim dtPeriodoFecha As New Cierre.DataGetPeriodoFecha(IDEjercicio, data.FechaApunte)
      Dim NMes As Integer = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, dtPeriodoFecha, services)

      ' UltimoMesCerrado of 0 means no period has been closed yet. Otherwise periods up to and
      ' including it are closed. For example, with UltimoMesCerrado = 3, a date in period 2 or 3
      ' is rejected and one in period 4 passes.
      If EjercicioContabilidadInfo.UltimoMesCerrado > 0 _
        AndAlso EjercicioContabilidadInfo.UltimoMesCerrado >= NMes _
        Then
        ApplicationService.GenerateError("No se permite introducir apuntes en períodos cerrados.", Quoted(IDEjercicio))
      End If

    End If

    ParamContab = services.GetService(Of ParametroContabilidad)()

    ' With multiple accounting each year is paired with a tax year, and an entry must also respect
    ' the closing state of its partner.
    If ParamContab.ContabilidadMultiple Then

      Dim IDEjercicioTributario As String
      ' A non-tax year names its partner in IDEjercicioTributario. For a tax year the link runs
      ' the other way, so the code searches for a year whose IDEjercicioTributario points back to
      ' this one and takes the first match.
      If Not EjercicioContabilidadInfo.EjercicioTributario Then
        IDEjercicioTributario = EjercicioContabilidadInfo.IDEjercicioTributario
      Else
        Dim dt As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", IDEjercicio))
        If dt.Rows.Count > 0 Then
          IDEjercicioTributario = CStr(dt.Rows(0)("IDEjercicio"))
        End If
      End If

      ' When no partner year is found, the second round of checks is skipped.
      If Length(IDEjercicioTributario) > 0 Then
        Dim EjercicioInfo As EjercicioContableInfo = entityEjercicio.GetEntity(IDEjercicioTributario)
        If EjercicioInfo.EjercicioCerrado Then

          Dim strError As String = "El Ejercicio {0} está cerrado. No se permite introducir apuntes en períodos cerrados."

          ApplicationService.GenerateError(strError, Quoted(IDEjercicioTributario))

        ElseIf Not ProcessServer.ExecuteTask(Of enumDiarioTipoApunte, Boolean)(AddressOf DiarioContable.TipoApunteEspecial, data.IDTipoApunte, services) Then

          ' The period is computed against the partner year's own calendar, not the one used for
          ' the first year.
          Dim dtPeriodoFecha As New Cierre.DataGetPeriodoFecha(IDEjercicioTributario, data.FechaApunte)
          Dim NMes As Integer = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, dtPeriodoFecha, services)

          If EjercicioInfo.UltimoMesCerrado > 0 _
            AndAlso EjercicioInfo.UltimoMesCerrado >= NMes _
            Then

            ApplicationService.GenerateError("No se permite introducir apuntes en períodos cerrados.", Quoted(IDEjercicioTributario))

          End If
        End If

      End If
    End If


  End Sub


  ''' <summary>
  ''' Copies the analytic and multiple-accounting switches from ParametroContabilidad into a new
  ''' parameter object. The data argument is not read.
  ''' </summary>
  <Task()> Public Shared Function GetParamsSimulacionContable(ByVal data As Object, ByVal services As ServiceProvider) As DataParamSimulacionContable

    Dim ParamContab As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
    Dim DP As New DataParamSimulacionContable
    DP.GestionAnalitica = ParamContab.Analitica.AplicarAnalitica
    DP.AnaliticaCentroGestion = ParamContab.Analitica.AnaliticaCentroGestion
    DP.AnaliticaTipo = ParamContab.Analitica.AnaliticaTipo
    DP.ContabilidadMultiple = ParamContab.ContabilidadMultiple
    Return DP

  End Function

  ''' <summary>
  ''' Builds the document for the header, marks whether its year is a tax year, and draws the next
  ''' entry number from the year's counter. If the journal already holds an entry with that number,
  ''' the counter is resynchronised from the highest existing number and a number is drawn again.
  ''' </summary>
  <Task()> Public Shared Function CrearDocumentoAsientoContable(ByVal data As AsientoCab, ByVal services As ServiceProvider) As DocumentoAsientoContable

    Dim entityEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
    Dim EjercicioContabilidadInfo As EjercicioContableInfo = entityEjercicio.GetEntity(data.IDEjercicio)

    Dim DocAsto As New DocumentoAsientoContable(data, services)
    DocAsto.EjercicioTributario = EjercicioContabilidadInfo.EjercicioTributario

    DocAsto.NAsiento = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, DocAsto.AsientoCabecera.IDEjercicio, services)

    Dim fil As New Filter
    fil.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
    fil.Add(New NumberFilterItem("NAsiento", DocAsto.NAsiento))

    ' A single IDApunte is enough to tell whether the drawn number is already in use for this
    ' year.
    Dim dtDiarioAux As DataTable = New DataEngine().Filter("tbDiarioContable", fil, "TOP 1 IDApunte")
    If Not dtDiarioAux.Columns.Contains("IDMonedaOrigen") Then dtDiarioAux.Columns.Add("IDMonedaOrigen", GetType(String))
    If Not dtDiarioAux.Columns.Contains("ImpMonedaOrigen") Then dtDiarioAux.Columns.Add("ImpMonedaOrigen", GetType(Double))
    If dtDiarioAux.Rows.Count > 0 Then

      fil.Clear()
      fil.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
      ' Sorting descending and taking the top row yields the highest NAsiento stored for the year.
      ' For example, if the counter produced 120 but the journal reaches 135, the year's NAsiento
      ' is set to 136 before the second draw.
      Dim dt As DataTable = New DataEngine().Filter("tbDiarioContable", fil, "TOP 1 NAsiento", "NAsiento DESC")
      If dt.Rows.Count > 0 Then
        Dim eC As New EjercicioContable
        Dim dtEjercicio As DataTable = eC.SelOnPrimaryKey(data.IDEjercicio)
        If dtEjercicio.Rows.Count > 0 Then
          dtEjercicio.Rows(0)("NAsiento") = dt.Rows(0)("NAsiento") + 1
        End If
        eC.Update(dtEjercicio)
        DocAsto.NAsiento = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, DocAsto.AsientoCabecera.IDEjercicio, services)
      End If

    End If

    Return DocAsto

  End Function

#Region " Crear Apunte en Documento "

  ''' <summary>
  ''' Shared by CrearApunteEnDocumento and the analytic tasks: Doc and Apte are inputs, and IDApunte
  ''' is filled by CrearApunteEnDocumento so the analytic rows can reference the new journal row.
  ''' </summary>
  Public Class DataCrearApunteEnDocumento

    Public Doc As DocumentoAsientoContable
    Public Apte As Apunte
    Public IDApunte As Integer

    Public Sub New(ByVal Doc As DocumentoAsientoContable, ByVal Apte As Apunte)
      Me.Doc = Doc
      Me.Apte = Apte
    End Sub

  End Class

  ''' <summary>
  ''' Pairs the source line with an accessor over the journal row it is producing, as the argument
  ''' of GestionarDivisaNuevoApunte.
  ''' </summary>
  Public Class DataGestionarDivisaNuevoApunte
    Public Apte As Apunte
    Public RowApunte As IPropertyAccessor

    Public Sub New(ByVal Apte As Apunte, ByVal RowApunte As IPropertyAccessor)
      Me.Apte = Apte
      Me.RowApunte = RowApunte
    End Sub
  End Class

  ''' <summary>
  ''' Appends one journal row to Doc.dtApuntes from Apte, numbered with the document's NAsiento. It
  ''' stores the signed amount plus debit/credit columns in currencies A and B, deriving B from the
  ''' A-to-B rate when no B amount is given. A negative amount moves the line to the opposite side.
  ''' </summary>
  <Task()> Public Shared Sub CrearApunteEnDocumento(ByVal data As DataCrearApunteEnDocumento, ByVal services As ServiceProvider)

    ' Zero-amount lines are dropped, except for opening, closing, balance-closing, conversion and
    ' regularisation entries, which keep them.
    If data.Apte.ImporteApunteA <> 0 OrElse data.Doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.ApteApertura _
      OrElse data.Doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.ApteCierre _
      OrElse data.Doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.ApteCierreBalances _
      OrElse data.Doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.ApteConversion _
      OrElse data.Doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.ApteRegularizacion Then

      ' The NObra column must exist before NewRow, otherwise assigning NObra further down would
      ' fail on documents whose table lacks it.
      If Not data.Doc.dtApuntes.Columns.Contains("NObra") Then
        data.Doc.dtApuntes.Columns.Add("NObra")
      End If

      Dim rwApunte As DataRow = data.Doc.dtApuntes.NewRow

      rwApunte("IDApunte") = AdminData.GetAutoNumeric
      rwApunte("IDEjercicio") = data.Doc.AsientoCabecera.IDEjercicio
      rwApunte("NAsiento") = data.Doc.NAsiento
      rwApunte("FechaApunte") = data.Doc.AsientoCabecera.FechaApunte
      rwApunte("IDTipoApunte") = data.Doc.AsientoCabecera.IDTipoApunte
      If Length(data.Apte.IDCContable) > 0 Then
        Dim op As New DiarioContable()
        rwApunte("IDCContable") = data.Apte.IDCContable
      End If
      rwApunte("CuentaAnalitica") = data.Apte.CuentaAnalitica
      ' A missing value date, or one equal to Date.MinValue, falls back to the header's entry
      ' date.
      If Not data.Apte.FechaValor.HasValue OrElse data.Apte.FechaValor = Date.MinValue Then
        rwApunte("FechaValor") = data.Doc.AsientoCabecera.FechaApunte
      Else
        rwApunte("FechaValor") = data.Apte.FechaValor
      End If
      rwApunte("NDocumento") = data.Apte.NDocumento
      ' Optional references are written only when present, so absent ones stay null in the row.
      If data.Apte.IDDocumento > 0 Then rwApunte("IDDocumento") = data.Apte.IDDocumento
      If data.Apte.IDObra > 0 Then rwApunte("IDObra") = data.Apte.IDObra
      If Length(data.Apte.NObra) > 0 Then rwApunte("NObra") = data.Apte.NObra
      If Length(data.Apte.IDConcepto) > 0 Then rwApunte("IDConcepto") = data.Apte.IDConcepto
      If Length(data.Apte.NContador) > 0 Then rwApunte("NContador") = data.Apte.NContador
      rwApunte("DH") = data.Apte.DH

      Dim MC As MonedaCache = services.GetService(Of MonedaCache)()

      ' Currencies not set on the document come from MonedaCache and are stored on the document,
      ' so later lines of the same document reuse them.
      If data.Doc.MonedaA Is Nothing Then data.Doc.MonedaA = MC.MonedaA
      If data.Doc.MonedaB Is Nothing Then data.Doc.MonedaB = MC.MonedaB

      ' Cambio converts A to B. For example, 100 in A at a rate of 1.1 with two B decimals gives a
      ' B amount of 110.00 when the line brings no B amount of its own.
      Dim Cambio As Double = data.Doc.MonedaA.CambioB
      Dim iDecimalesA As Integer = data.Doc.MonedaA.NDecimalesImporte
      Dim iDecimalesB As Integer = data.Doc.MonedaB.NDecimalesImporte

      ' ImpApunteA and ImpApunteB are signed: positive for debit, negative for credit.
      If data.Apte.DH = "D" Then

        rwApunte("ImpApunteA") = xRound(data.Apte.ImporteApunteA, iDecimalesA)

        If data.Apte.ImporteApunteB <> 0 Then
          rwApunte("ImpApunteB") = xRound(data.Apte.ImporteApunteB, iDecimalesB)
        Else
          rwApunte("ImpApunteB") = xRound(data.Apte.ImporteApunteA * Cambio, iDecimalesB)
        End If

      Else

        rwApunte("ImpApunteA") = -xRound(data.Apte.ImporteApunteA, iDecimalesA)

        If data.Apte.ImporteApunteB <> 0 Then
          rwApunte("ImpApunteB") = -xRound(data.Apte.ImporteApunteB, iDecimalesB)
        Else
          rwApunte("ImpApunteB") = -xRound(data.Apte.ImporteApunteA * Cambio, iDecimalesB)
        End If

      End If

      ' A debit with a negative amount becomes a credit with absolute values. For example, D with
      ' -50 gives ImpApunteA -50, DH "H", ImpHaberA 50 and ImpDebeA 0. The next branch mirrors
      ' this, turning H with -30 into D with ImpDebeA 30.
      If data.Apte.DH = "D" AndAlso rwApunte("ImpApunteA") < 0 Then

        rwApunte("DH") = "H"
        rwApunte("ImpDebeA") = 0
        rwApunte("ImpDebeB") = 0
        rwApunte("ImpHaberA") = xRound(Math.Abs(data.Apte.ImporteApunteA), iDecimalesA)
        If data.Apte.ImporteApunteB <> 0 Then
          rwApunte("ImpHaberB") = xRound(Math.Abs(data.Apte.ImporteApunteB), iDecimalesB)
        Else
          rwApunte("ImpHaberB") = xRound(Math.Abs(data.Apte.ImporteApunteA) * Cambio, iDecimalesB)
        End If

      ElseIf data.Apte.DH = "H" AndAlso rwApunte("ImpApunteA") > 0 Then

        rwApunte("DH") = "D"
        rwApunte("ImpDebeA") = xRound(Math.Abs(data.Apte.ImporteApunteA), iDecimalesA)
        If data.Apte.ImporteApunteB <> 0 Then
          rwApunte("ImpDebeB") = xRound(Math.Abs(data.Apte.ImporteApunteB), iDecimalesB)
        Else
          rwApunte("ImpDebeB") = xRound(Math.Abs(data.Apte.ImporteApunteA) * Cambio, iDecimalesB)
        End If
        rwApunte("ImpHaberA") = 0
        rwApunte("ImpHaberB") = 0

      ElseIf data.Apte.DH = "D" Then

        ' Ordinary debit: amounts go to the debit columns as given, and the credit columns are
        ' zeroed.
        rwApunte("ImpDebeA") = xRound(data.Apte.ImporteApunteA, iDecimalesA)
        If data.Apte.ImporteApunteB <> 0 Then
          rwApunte("ImpDebeB") = xRound(data.Apte.ImporteApunteB, iDecimalesB)
        Else
          rwApunte("ImpDebeB") = xRound(data.Apte.ImporteApunteA * Cambio, iDecimalesB)
        End If
        rwApunte("ImpHaberA") = 0
        rwApunte("ImpHaberB") = 0

      Else

        ' Ordinary credit: amounts go to the credit columns, and the debit columns are zeroed.
        rwApunte("ImpDebeA") = 0
        rwApunte("ImpDebeB") = 0
        rwApunte("ImpHaberA") = xRound(data.Apte.ImporteApunteA, iDecimalesA)
        If data.Apte.ImporteApunteB <> 0 Then
          rwApunte("ImpHaberB") = xRound(data.Apte.ImporteApunteB, iDecimalesB)
        Else
          rwApunte("ImpHaberB") = xRound(data.Apte.ImporteApunteA * Cambio, iDecimalesB)
        End If

      End If

      ' The side that may have been flipped is written back to the Apte, and its amounts change
      ' sign along with it. The analytic split reads Apte.DH later to choose the sign of each
      ' cost-centre line.
      If data.Apte.DH <> CStr(rwApunte("DH")) Then
        data.Apte.ImporteApunteA = -data.Apte.ImporteApunteA
        data.Apte.ImporteApunteB = -data.Apte.ImporteApunteB
      End If
      data.Apte.DH = CStr(rwApunte("DH"))

      ' Only bank headers carry the automatic-reconciliation flag, so it is copied only for them.
      If TypeOf data.Doc.AsientoCabecera Is AsientoCabDatosBanco Then
        rwApunte("ConciliacionAutomatica") = CType(data.Doc.AsientoCabecera, AsientoCabDatosBanco).ConciliacionAutomatica
      End If

      ' The description is trimmed and cut to 100 characters.
      rwApunte("DescApunte") = Left(Trim(data.Apte.DescApunte), 100)

      ' The currency task receives the row before it joins dtApuntes, so whatever it writes
      ' through the accessor is already in place when the row is added.
      Dim dtGDNA As New DataGestionarDivisaNuevoApunte(data.Apte, New DataRowPropertyAccessor(rwApunte))
      ProcessServer.ExecuteTask(Of DataGestionarDivisaNuevoApunte)(AddressOf GestionarDivisaNuevoApunte, dtGDNA, services)

      data.Doc.dtApuntes.Rows.Add(rwApunte)

      ' Publishes the new row's ID for the analytic tasks. When the amount test skips the line, no
      ' row is added and IDApunte keeps its previous value.
      data.IDApunte = CInt(rwApunte("IDApunte"))

    End If

  End Sub

#End Region

  ''' <summary>
  ''' Registers a fresh result container in the services. It must run before AñadirAResultado,
  ''' GetResultado or AjustarImportesB can find one.
  ''' </summary>
  <Task()> Public Shared Sub DatosIniciales(ByVal data As DataPrcContabilizacion, ByVal services As ServiceProvider)

    Dim ResContab As New ResultContabilizacion
    services.RegisterService(ResContab, GetType(ResultContabilizacion))

  End Sub

  ''' <summary>
  ''' Adds a finished document to the result container registered by DatosIniciales.
  ''' </summary>
  <Task()> Public Shared Sub AñadirAResultado(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

    Dim ResContab As ResultContabilizacion = services.GetService(Of ResultContabilizacion)()
    ResContab.AddDocumentoAsientoContable(Doc)

  End Sub

  ''' <summary>
  ''' Ends a posting run: it empties the template cache filled by GetInfoPlantilla, runs the
  ''' currency-B adjustment over all collected entries, and returns the registered result.
  ''' </summary>
  <Task()> Public Shared Function GetResultado(ByVal data As Object, ByVal services As ServiceProvider) As ResultContabilizacion

    Dim PlantillaInfo As PlantillasContabilizacionInfo = services.GetService(Of PlantillasContabilizacionInfo)()
    PlantillaInfo.Clear()

    ProcessServer.ExecuteTask(Of Object)(AddressOf AjustarImportesB, data, services)

    Return services.GetService(Of ResultContabilizacion)()

  End Function

  ''' <summary>
  ''' Argument for the per-line analytic adjustment: the line's signed A and B amounts, plus a view
  ''' already filtered to that line's analytic rows.
  ''' </summary>
  Public Class DataAjustarImportesBAnaliticaApunte
    Public ImpApunteA As Double
    Public ImpApunteB As Double
    Public AnaliticaApte As DataView

    Public Sub New(ByVal ImpApunteA As Double, ByVal ImpApunteB As Double, ByVal AnaliticaApte As DataView)
      Me.ImpApunteA = ImpApunteA
      Me.ImpApunteB = ImpApunteB
      Me.AnaliticaApte = AnaliticaApte
    End Sub
  End Class

#Region " Ajustar Importes en moneda B "

  ''' <summary>
  ''' Walks every entry in the collected results, filtering the shared DefaultView to one
  ''' (IDEjercicio, NAsiento) at a time. It balances that entry's B amounts and, when analytic
  ''' accounting is on, aligns each line's analytic B amounts with the line.
  ''' </summary>
  <Task()> Public Shared Sub AjustarImportesB(ByVal data As Object, ByVal services As ServiceProvider)

    Dim MC As MonedaCache = services.GetService(Of MonedaCache)()

    ' When A and B are the same currency there are no conversion rounding differences to absorb.
    If MC.MonedaA.ID = MC.MonedaB.ID Then Exit Sub

    Dim PA As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

    Dim ResContab As ResultContabilizacion = services.GetService(Of ResultContabilizacion)()

    If Not (ResContab Is Nothing OrElse ResContab.Asientos Is Nothing) Then

      Dim cIDEjercicio As String
      Dim NAsiento As Integer

      ' Sorting by year and entry number keeps the lines of one entry consecutive, so the change
      ' test below adjusts each entry once instead of again when it reappears.
      Dim rwApteOrdenado As List(Of DataRow) = ResContab.Asientos.AsEnumerable.Select(Function(apte) apte).OrderBy(Function(apte) apte("IDEjercicio")).ThenBy(Function(apte) apte("NAsiento")).ToList

      For Each rw As DataRow In rwApteOrdenado

        ' The DefaultView filter is shared state, so it is reset before each row is examined and
        ' again after each entry.
        ResContab.Asientos.DefaultView.RowFilter = String.Empty
        ' cIDEjercicio starts as Nothing, so the first row always starts a new entry.
        If cIDEjercicio <> rw("IDEjercicio") OrElse NAsiento <> rw("NAsiento") Then

          cIDEjercicio = CStr(rw("IDEjercicio"))
          NAsiento = CInt(rw("NAsiento"))

          ResContab.Asientos.DefaultView.RowFilter = "IDEjercicio=" & Quoted(CStr(rw("IDEjercicio"))) _
              & " AND NAsiento=" & rw("NAsiento")

          Dim dvAsiento As DataView = ResContab.Asientos.DefaultView

          ' Ajustamos los importes del asiento
          ProcessServer.ExecuteTask(Of DataView)(AddressOf AjustarImportesBAsiento, dvAsiento, services)

          ' Ajustamos la analítica
          If PA.AplicarAnalitica Then

            If Not ResContab.Analitica Is Nothing Then

              ' Each line of the entry gets its own filter on the analytic table, keyed by
              ' IDApunte, and that filter is cleared after the adjustment.
              For Each dvApte As DataRowView In dvAsiento
                ResContab.Analitica.DefaultView.RowFilter = String.Empty
                ResContab.Analitica.DefaultView.RowFilter = "IDApunte=" & dvApte("IDApunte")

                ' Null line amounts are read as 0.
                Dim dataAjuste As New DataAjustarImportesBAnaliticaApunte(Nz(dvApte("ImpApunteA"), 0), Nz(dvApte("ImpApunteB"), 0), ResContab.Analitica.DefaultView)
                ProcessServer.ExecuteTask(Of DataAjustarImportesBAnaliticaApunte)(AddressOf AjustarImportesBAnaliticaApunte, dataAjuste, services)
                ResContab.Analitica.DefaultView.RowFilter = String.Empty

              Next

            End If

          End If

          ResContab.Asientos.DefaultView.RowFilter = String.Empty
        End If
      Next
    End If

  End Sub

  ''' <summary>
  ''' Sums the entry's columns as Decimal and makes two corrections on the first row of the view. If
  ''' A nets to zero but B does not, the B residue is removed from the first row's ImpApunteB. If
  ''' debit and credit agree in A but not in B, the difference is moved on that row's non-zero debit
  ''' or credit B.
  ''' </summary>
  <Task()> Public Shared Sub AjustarImportesBAsiento(ByVal dvAsiento As DataView, ByVal services As ServiceProvider)

    Dim ImpApunteA As Decimal = dvAsiento.Cast(Of Object).Sum(Function(c) CDec(c("ImpApunteA")))
    Dim ImpApunteB As Decimal = dvAsiento.Cast(Of Object).Sum(Function(c) CDec(c("ImpApunteB")))
    Dim ImpDebeA As Decimal = dvAsiento.Cast(Of Object).Sum(Function(c) CDec(c("ImpDebeA")))
    Dim ImpDebeB As Decimal = dvAsiento.Cast(Of Object).Sum(Function(c) CDec(c("ImpDebeB")))
    Dim ImpHaberA As Decimal = dvAsiento.Cast(Of Object).Sum(Function(c) CDec(c("ImpHaberA")))
    Dim ImpHaberB As Decimal = dvAsiento.Cast(Of Object).Sum(Function(c) CDec(c("ImpHaberB")))

    If ImpApunteA = 0 AndAlso ImpApunteB <> 0 Then
      ' For example, if ImpApunteB sums to 0.01 while A sums to 0, the first row's ImpApunteB
      ' drops by 0.01.
      dvAsiento(0)("ImpApunteB") = dvAsiento(0)("ImpApunteB") - ImpApunteB
    End If

    ' For example, with DebeB 110.01 and HaberB 110.00 the difference is 0.01: a debit first row
    ' loses 0.01 from ImpDebeB, and a credit first row gains 0.01 in ImpHaberB.
    If ImpDebeA = ImpHaberA AndAlso ImpDebeB <> ImpHaberB Then
      If dvAsiento(0)("ImpDebeB") <> 0 Then dvAsiento(0)("ImpDebeB") = dvAsiento(0)("ImpDebeB") - (ImpDebeB - ImpHaberB)
      If dvAsiento(0)("ImpHaberB") <> 0 Then dvAsiento(0)("ImpHaberB") = dvAsiento(0)("ImpHaberB") + (ImpDebeB - ImpHaberB)
    End If

  End Sub

  ''' <summary>
  ''' If the analytic A amounts already total the line's A amount but the B amounts do not, the B
  ''' gap is added to the last analytic row. For example, a line B of 110.00 against analytic B
  ''' totalling 109.99 adds 0.01 to the last row. An empty or missing view changes nothing.
  ''' </summary>
  <Task()> Public Shared Sub AjustarImportesBAnaliticaApunte(ByVal data As DataAjustarImportesBAnaliticaApunte, ByVal services As ServiceProvider)

    If Not (data.AnaliticaApte Is Nothing OrElse data.AnaliticaApte.Count <= 0) Then

      Dim ImpApunteAAnaliticaApunte As Double = data.AnaliticaApte.Cast(Of Object).Sum(Function(DVApte) CDbl(DVApte("ImporteA")))
      Dim ImpApunteBAnaliticaApunte As Double = data.AnaliticaApte.Cast(Of Object).Sum(Function(DVApte) CDbl(DVApte("ImporteB")))

      If data.ImpApunteA = ImpApunteAAnaliticaApunte AndAlso data.ImpApunteB <> ImpApunteBAnaliticaApunte Then
        Dim dvApte As DataRowView = data.AnaliticaApte(data.AnaliticaApte.Count - 1)
        dvApte("ImporteB") = dvApte("ImporteB") + (data.ImpApunteB - ImpApunteBAnaliticaApunte)
      End If

    End If
  End Sub

#End Region

  ''' <summary>
  ''' Reports an error when there is nothing to post, whether the header array is null or empty.
  ''' </summary>
  <Task()> Public Shared Sub ValidarExistenDatosContabilizar(ByVal data() As AsientoCab, ByVal services As ServiceProvider)

    If data Is Nothing OrElse data.Length = 0 Then
      ApplicationService.GenerateError("No hay datos a contabilizar.")
    End If

  End Sub

#Region " Plantilla Contabilización "

  ''' <summary>
  ''' Key for a posting template: the method ID and the posting type.
  ''' </summary>
  <Serializable()> _
  Public Class DataGetInfoPlantilla

    Public IDMetodo As String
    Public TipoContabilizacion As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal IDMetodo As String, ByVal TipoContabilizacion As String)
      Me.IDMetodo = IDMetodo
      Me.TipoContabilizacion = TipoContabilizacion
    End Sub

  End Class

  ''' <summary>
  ''' Returns the template for a posting type and method, reading the cache first. On a miss it
  ''' queries selected template rows matching both keys, builds the template from the first one, and
  ''' caches it. When no row matches, it reports an error naming both keys.
  ''' </summary>
  <Task()> Public Shared Function GetInfoPlantilla(ByVal data As DataGetInfoPlantilla, ByVal services As ServiceProvider) As ApuntePlantillaInfo

    Dim PlantillaInfo As PlantillasContabilizacionInfo = services.GetService(Of PlantillasContabilizacionInfo)()

    If PlantillaInfo.ContainsPlantilla(data.TipoContabilizacion, data.IDMetodo) Then

      Return PlantillaInfo.GetPlantilla(data.TipoContabilizacion, data.IDMetodo)

    Else

      Dim fil As New Filter
      fil.Add(New BooleanFilterItem("Seleccion", True))
      fil.Add(New StringFilterItem("Tipo", data.TipoContabilizacion))
      fil.Add(New StringFilterItem("IDMetodo", data.IDMetodo))

      Dim dtp As DataTable = New PlantillaContabilizacion().Filter(fil)
      If dtp.Rows.Count > 0 Then

        Dim dp As New ApuntePlantillaInfo(data.TipoContabilizacion, data.IDMetodo)
        ' Concatenating with String.Empty turns a DBNull column into an empty string.
        dp.IDCContable = dtp.Rows(0)("IDCContable") & String.Empty
        dp.DH = dtp.Rows(0)("DH") & String.Empty
        dp.DescApunte = dtp.Rows(0)("DescApunte") & String.Empty

        PlantillaInfo.AddPlantilla(dp)
        Return dp

      Else
        ApplicationService.GenerateError("Revise sus datos. No se ha encontado la plantilla para el Tipo Apunte {0} y el Método {1}.", Quoted(data.TipoContabilizacion), Quoted(data.IDMetodo))

      End If

    End If


  End Function

#Region " SustituirCampoValorDescApunte "

  ''' <summary>
  ''' Replaces each {Field} placeholder in DescApunte with that column's value from item.Row.
  ''' Unknown columns and empty values become empty text, and the result is cut to 100 characters.
  ''' For example, "Factura {NFactura}" with NFactura = "F-12" becomes "Factura F-12".
  ''' </summary>
  <Task()> Public Shared Sub SustituirCampoValorDescApunte(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

    If Len(item.DescApunte) = 0 Then Exit Sub
    If item.Row Is Nothing Then Exit Sub

    Dim IniCampo As Integer = item.DescApunte.IndexOf("{")
    Do While IniCampo >= 0
      Dim FinCampo As Integer = item.DescApunte.IndexOf("}", IniCampo)
      ' An opening brace with no closing brace after it is left in the text as it is.
      If FinCampo > 0 Then
        Dim sCampo As String = item.DescApunte.Substring(IniCampo + 1, FinCampo - IniCampo - 1)
        Dim sValor As String = "#campo#"

        If item.Row.Table.Columns.Contains(sCampo) AndAlso Length(item.Row.Item(sCampo)) > 0 Then
          sValor = CStr(item.Row.Item(sCampo))
        Else
          sValor = String.Empty
        End If
        item.DescApunte = item.DescApunte.Substring(0, IniCampo) & sValor & item.DescApunte.Substring(FinCampo + 1, item.DescApunte.Length - FinCampo - 1)
        ' Moves the cursor to the last character of the inserted value, so the next search starts
        ' just after it and braces inside inserted values are not expanded again. For example, in
        ' "A{X}B" with X = "12", the text becomes "A12B", the cursor goes to 2 and the next search
        ' starts at 3.
        IniCampo = IniCampo + sValor.Length - 1
      End If

      ' Stops when the cursor sits on the last character or beyond the end, where no further
      ' placeholder can start.
      If IniCampo = Len(item.DescApunte) - 1 OrElse Len(item.DescApunte) < IniCampo + 1 Then
        Exit Do
      Else
        IniCampo = item.DescApunte.IndexOf("{", IniCampo + 1)
      End If
  
    Loop

    item.DescApunte = Left(item.DescApunte, 100)

  End Sub

#End Region

#End Region

  ''' <summary>
  ''' This and the five tasks below each read TipoAsientoRemesa from ParametroContabilizacion and
  ''' ignore their data argument. They come in pairs, each test of one remittance posting type
  ''' matched by its negation.
  ''' </summary>
  <Task()> Public Shared Function TipoRemesaBancoACliente(ByVal data As Object, ByVal services As ServiceProvider) As Boolean

    Dim ParamContabilidad As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

    Return (ParamContabilidad.TipoAsientoRemesa = enumTipoAsientoRemesa.Banco_a_Cliente)

  End Function

  <Task()> Public Shared Function TipoRemesaBancoAEfectosDescontados(ByVal data As Object, ByVal services As ServiceProvider) As Boolean

    Dim ParamContabilidad As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

    Return (ParamContabilidad.TipoAsientoRemesa = enumTipoAsientoRemesa.Banco_a_Desc_Efectos)

  End Function

  <Task()> Public Shared Function TipoRemesaBancoAEfectosClientes(ByVal data As Object, ByVal services As ServiceProvider) As Boolean

    Dim ParamContabilidad As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

    Return ParamContabilidad.TipoAsientoRemesa = enumTipoAsientoRemesa.Banco_a_Efectos_Clientes


  End Function

  <Task()> Public Shared Function NotTipoRemesaBancoACliente(ByVal data As Object, ByVal services As ServiceProvider) As Boolean

    Dim ParamContabilidad As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

    Return (ParamContabilidad.TipoAsientoRemesa <> enumTipoAsientoRemesa.Banco_a_Cliente)

  End Function

  <Task()> Public Shared Function NotTipoRemesaBancoAEfectosDescontados(ByVal data As Object, ByVal services As ServiceProvider) As Boolean

    Dim ParamContabilidad As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

    Return (ParamContabilidad.TipoAsientoRemesa <> enumTipoAsientoRemesa.Banco_a_Desc_Efectos)

  End Function

  <Task()> Public Shared Function NotTipoRemesaBancoAEfectosClientes(ByVal data As Object, ByVal services As ServiceProvider) As Boolean

    Dim ParamContabilidad As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

    Return (ParamContabilidad.TipoAsientoRemesa <> enumTipoAsientoRemesa.Banco_a_Efectos_Clientes)

  End Function

  '   Funcion que comprueba si hay descuadre en un asiento del diario.
  '   Recorremos los apuntes, y cuando el nAsiento cambia y el debe no
  '   coincide con el haber, o cuando cambia la fecha dentro de un asiento,
  '   metemos al array resultado el ultimo identificador de documento.
  <Task()> Public Shared Function ComprobarDescuadreAsiento(ByVal f As Filter, ByVal services As ServiceProvider) As Integer()

    ' Starts as an empty array (upper bound -1) and grows by one slot for each finding.
    Dim AsientoDescuadrado(-1) As Integer

    ' Rows come sorted by NAsiento, so the lines of one entry are adjacent and a change of number
    ' marks the end of an entry.
    Dim dt As DataTable = New DiarioContable().Filter(f, "NAsiento")
    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

      Dim nAsiento As Integer = dt.Rows(0)("NAsiento")
      Dim Fecha As Date = dt.Rows(0)("FechaApunte")
      Dim ImpDebeA As Decimal = 0
      Dim ImpHaberA As Decimal = 0
      Dim dr As DataRow
      Dim idDocumento As String

      For Each dr In dt.Rows

        ' When the number changes, the totals still belong to the previous entry and idDocumento
        ' to its last row. For example, an entry with debits of 100 and credits of 90 contributes
        ' that last row's document ID.
        If dr("NAsiento") <> nAsiento Then

          If ImpDebeA <> ImpHaberA Then
            ReDim Preserve AsientoDescuadrado(AsientoDescuadrado.Length)
            AsientoDescuadrado(AsientoDescuadrado.Length - 1) = CInt(idDocumento)
          End If
          ImpDebeA = 0
          ImpHaberA = 0
          Fecha = dr("FechaApunte")

        Else

          ' A date change inside one entry reports the previous row's document ID. An entry can
          ' therefore be reported several times, and repeated IDs are not removed.
          If dr("FechaApunte") <> Fecha Then
            ReDim Preserve AsientoDescuadrado(AsientoDescuadrado.Length)
            AsientoDescuadrado(AsientoDescuadrado.Length - 1) = CInt(idDocumento)
          End If

          Fecha = dr("FechaApunte")
        End If

        ImpDebeA = ImpDebeA + CDec(dr("ImpDebeA"))
        ImpHaberA = ImpHaberA + CDec(dr("ImpHaberA"))
        nAsiento = dr("NAsiento")
        ' A null IDDocumento is recorded as 0, so such entries report 0.
        idDocumento = Nz(dr("IDDocumento"), 0)

      Next

      ' The last entry has no following row to trigger the check, so it is tested after the loop.
      If ImpDebeA <> ImpHaberA Then
        ReDim Preserve AsientoDescuadrado(AsientoDescuadrado.Length)
        AsientoDescuadrado(AsientoDescuadrado.Length - 1) = CInt(idDocumento)
      End If

    End If

    Return AsientoDescuadrado
  End Function

  ''' <summary>
  ''' Argument for ProvocaDescuadre: the table of unbalanced elements, the column to search, and the
  ''' ID to look for.
  ''' </summary>
  <Serializable()> _
  Public Class DataProvocaDescuadre

    Public ElementosDescuadrados As DataTable
    Public IDDescuadra As Nullable(Of Integer)
    Public CampoDescuadra As String

    Public Sub New(ByVal ElementosDescuadrados As DataTable, ByVal CampoDescuadra As String)

      Me.ElementosDescuadrados = ElementosDescuadrados
      Me.CampoDescuadra = CampoDescuadra

    End Sub

    Public Sub New(ByVal ElementosDescuadrados As DataTable, ByVal IDDescuadra As Integer, ByVal CampoDescuadra As String)

      Me.ElementosDescuadrados = ElementosDescuadrados
      Me.IDDescuadra = IDDescuadra
      Me.CampoDescuadra = CampoDescuadra

    End Sub

  End Class

  ''' <summary>
  ''' Returns False when the table of unbalanced elements is missing or empty, and reports an error
  ''' when no ID is given. Otherwise it returns whether any row has CampoDescuadra equal to the ID.
  ''' For example, CampoDescuadra "IDFactura" with ID 7 is True only if some row has IDFactura = 7.
  ''' </summary>
  <Task()> Public Shared Function ProvocaDescuadre(ByVal data As DataProvocaDescuadre, ByVal services As ServiceProvider) As Boolean

    If data.ElementosDescuadrados Is Nothing OrElse data.ElementosDescuadrados.Rows.Count = 0 Then
      Return False
    ElseIf Not data.IDDescuadra.HasValue Then
      ApplicationService.GenerateError("Debe indicar el Identificador del Elemento que puede provocar descuadre.")
    Else

      Dim fil As New Filter
      fil.Add(New NumberFilterItem(data.CampoDescuadra, data.IDDescuadra))
      ' The filter is composed in DataTable.Select syntax so it can run on the in-memory table.
      Dim strFilter As String = fil.Compose(New AdoFilterComposer)

      Dim rows() As DataRow = data.ElementosDescuadrados.Select(strFilter)
      Return Not (rows Is Nothing OrElse rows.Length <= 0)

    End If
  End Function

  ''' <summary>
  ''' Bundles a list of IDs, the bank's currency ID and an entry date into one serializable
  ''' argument.
  ''' </summary>
  <Serializable()> _
  Public Class DataGetImporteApuntesEnDivisaBanco

    Public IDs As List(Of Object)
    Public IDMonedaBanco As String
    Public FechaApunte As Date

    Public Sub New(ByVal IDs As List(Of Object), ByVal IDMonedaBanco As String, ByVal FechaApunte As Date)
      Me.IDs = IDs
      Me.IDMonedaBanco = IDMonedaBanco
      Me.FechaApunte = FechaApunte
    End Sub

  End Class

  '     Crea la información necesaria en la tabla de analítica para un apunte nuevo
  '     que es añadido a un asiento contable.
  '     Primero comprueba si el parámetro general indica que se está haciendo
  '     gestión analítica.

  <Task()> Public Shared Sub CrearAnalitica(ByVal data As DataCrearApunteEnDocumento, ByVal services As ServiceProvider)

    ' Analytic rows are created only when AplicaAnalitica allows it and the line has none yet. The
    ' assignment mode then picks the source: Indirecta reads the article's distribution and
    ' Directa reads the account's distribution, while any other mode creates nothing.
    If ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento, Boolean)(AddressOf AplicaAnalitica, data, services) _
      AndAlso Not ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento, Boolean)(AddressOf ExisteAnaliticaEnApunte, data, services) Then

      Dim par As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

      Select Case par.AnaliticaAsignacion

        Case enumAsignacionAnalitica.Indirecta
          ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaDesdeArticulo, data, services)

        Case enumAsignacionAnalitica.Directa
          ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaDesdePlanContable, data, services)

      End Select

    End If

  End Sub

  ''' <summary>
  ''' Zero-amount lines never get analytic rows. With AplicarAnalitica on, EnLineas applies to every
  ''' account, and EntreCuentas applies only to accounts whose plan entry has Analitica set.
  ''' </summary>
  <Task()> Public Shared Function AplicaAnalitica(ByVal data As DataCrearApunteEnDocumento, ByVal services As ServiceProvider) As Boolean

    If data.Apte.ImporteApunteA <> 0 Then

      Dim par As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

      If par.AplicarAnalitica Then

        Dim entity As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
        Dim pcInfo As PlanContableInfo = entity.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)

        If par.AnaliticaTipo = enumGestionAnalitica.EnLineas _
          OrElse (par.AnaliticaTipo = enumGestionAnalitica.EntreCuentas AndAlso pcInfo.Analitica) Then

          Return True

        End If

      End If
    End If

    Return False

  End Function

  ''' <summary>
  ''' True when dtAnalitica already holds any row for the line's IDApunte, for example rows entered
  ''' by hand, so the automatic split is not added on top of them.
  ''' </summary>
  <Task()> Public Shared Function ExisteAnaliticaEnApunte(ByVal data As DataCrearApunteEnDocumento, ByVal services As ServiceProvider) As Boolean

    Return data.Doc.dtAnalitica.AsEnumerable.Where(Function(c) c("IDApunte") = data.IDApunte).Select(Function(c) c).Any

  End Function

#Region " Creación desde Artículo "

  '     En el caso de venir de la facturación del concepto de artículo en un
  '     campo se debe de encontrar el índice de analítica.
  '    
  '     Para crear los apuntes en analítica se incluye un nuevo apunte
  '     por cada línea de analítica encontrada.

  <Task()> Public Shared Sub CrearAnaliticaDesdeArticulo(ByVal data As DataCrearApunteEnDocumento, ByVal services As ServiceProvider)

    ' Reads the analytic distribution of the article on the line's source row by exact IDArticulo.
    ' An article with no distribution rows gets no analytic rows.
    Dim dtAnalit As DataTable = New Cyrinex.Expertis.Business.Negocio.ArticuloAnalitica().Filter(New StringFilterItem("IDArticulo", FilterOperator.ExactEqual, data.Apte.Item.Row("IDArticulo")))
    If dtAnalit.Rows.Count <> 0 Then
      Dim BC As New DataCrearApunteEnDocumentoAnalitica(data, dtAnalit)
      BC.IDCentroGestion = ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento, String)(AddressOf ObtenerCentroGestion, data, services)
      ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumentoAnalitica)(AddressOf CrearAnalitica, BC, services)
    End If

  End Sub

  ''' <summary>
  ''' Returns the first non-empty centre from the line, the user and the ParametroAnalitica default,
  ''' checked in that order. The result is empty when all three are empty.
  ''' </summary>
  <Task()> Public Shared Function ObtenerCentroGestion(ByVal data As DataCrearApunteEnDocumento, ByVal services As ServiceProvider) As String

    Dim Analitica As String = String.Empty

    If Not data.Apte Is Nothing AndAlso Length(data.Apte.IDCentroGestion) > 0 Then 'Prioridad al centro de gestión introducido en el apunte
      Analitica = data.Apte.IDCentroGestion
    End If

    If Length(Analitica) = 0 Then 'En caso contrario saco el centro de gestión del usuario
      Dim ucg As UsuarioCentroGestion.UsuarioCentroGestionInfo
      ucg = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, ucg, services)
      If Length(ucg.IDCentroGestion) > 0 Then Analitica = ucg.IDCentroGestion
    End If

    If Length(Analitica) = 0 Then 'Para finalizar las prioridades si hay centro de gestión predeterminado, éste será el indicado
      Dim Par As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

      Analitica = Par.CentroGestionPredeterminado
    End If

    Return Analitica
  End Function

#End Region
#Region " Creación Analítica "
  ''' <summary>
  ''' Argument for the split: the line data, the distribution rows holding IDCentroCoste and
  ''' Porcentaje, and the management centre to stamp on every analytic row.
  ''' </summary>
  Public Class DataCrearApunteEnDocumentoAnalitica

    Public DataApunte As DataCrearApunteEnDocumento
    Public Analitica As DataTable
    Public IDCentroGestion As String

    Public Sub New(ByVal DataApunte As DataCrearApunteEnDocumento, ByVal Analitica As DataTable)
      Me.DataApunte = DataApunte
      Me.Analitica = Analitica
    End Sub
  End Class

  ''' <summary>
  ''' Adds one analytic row per distribution row, with amount = line amount × Porcentaje / 100,
  ''' rounded to each currency's decimals and negated for credit lines. It then adds the rounding
  ''' residue to the last row. For example, 100.00 split 33.33% three ways gives 33.33 each, a total
  ''' of 99.99, and the last row becomes 33.34.
  ''' </summary>
  <Task()> Public Shared Sub CrearAnalitica(ByVal data As DataCrearApunteEnDocumentoAnalitica, ByVal services As ServiceProvider)
    Dim ImporteA As Double
    Dim ImporteB As Double

    Dim MC As MonedaCache = services.GetService(Of MonedaCache)()
    Dim Ma As MonedaInfo = MC.MonedaA
    Dim Mb As MonedaInfo = MC.MonedaB

    Dim rwApuntes As DataRow

    For Each nRw As DataRow In data.Analitica.Rows

      rwApuntes = data.DataApunte.Doc.dtAnalitica.NewRow()

      With rwApuntes
        .Item("IDApunte") = data.DataApunte.IDApunte
        .Item("IDCentroCoste") = nRw("IDCentroCoste")
        .Item("IDCentroGestion") = data.IDCentroGestion
        .Item("Porcentaje") = nRw("Porcentaje")
        ' DH is read after CrearApunteEnDocumento has written back any side change, so the sign
        ' matches the journal row.
        If data.DataApunte.Apte.DH = "D" Then
          .Item("ImporteA") = xRound(data.DataApunte.Apte.ImporteApunteA * Nz(.Item("Porcentaje"), 0) / 100, Ma.NDecimalesImporte)
          .Item("ImporteB") = xRound(data.DataApunte.Apte.ImporteApunteB * Nz(.Item("Porcentaje"), 0) / 100, Mb.NDecimalesImporte)
        Else
          .Item("ImporteA") = xRound(-data.DataApunte.Apte.ImporteApunteA * Nz(.Item("Porcentaje"), 0) / 100, Ma.NDecimalesImporte)
          .Item("ImporteB") = xRound(-data.DataApunte.Apte.ImporteApunteB * Nz(.Item("Porcentaje"), 0) / 100, Mb.NDecimalesImporte)
        End If
        ImporteA += .Item("ImporteA")
        ImporteB += .Item("ImporteB")
      End With

      data.DataApunte.Doc.dtAnalitica.Rows.Add(rwApuntes)

    Next

    ' The only caller shown passes at least one distribution row, so rwApuntes holds the last
    ' added row here. The target for the residue is the line amount, positive for debit.
    If data.DataApunte.Apte.DH = "D" Then

      If data.DataApunte.Apte.ImporteApunteA - ImporteA <> 0 Then
        rwApuntes("ImporteA") = rwApuntes("ImporteA") + (data.DataApunte.Apte.ImporteApunteA - ImporteA)
      End If
      If data.DataApunte.Apte.ImporteApunteB - ImporteB <> 0 Then
        rwApuntes("ImporteB") = rwApuntes("ImporteB") + (data.DataApunte.Apte.ImporteApunteB - ImporteB)
      End If

    Else

      If -data.DataApunte.Apte.ImporteApunteA - ImporteA <> 0 Then
        rwApuntes("ImporteA") = rwApuntes("ImporteA") + (-data.DataApunte.Apte.ImporteApunteA - ImporteA)
      End If
      If -data.DataApunte.Apte.ImporteApunteB - ImporteB <> 0 Then
        rwApuntes("ImporteB") = rwApuntes("ImporteB") + (-data.DataApunte.Apte.ImporteApunteB - ImporteB)
      End If

    End If

  End Sub
#End Region
#Region " Creación desde PLanContable "
  ''' <summary>
  ''' Splits the line by the distribution linked to its account in
  ''' vNegEnlaceContableCuentaAnalitica, using the same percentage and residue rules as
  ''' CrearAnalitica. It repeats the gating checks itself, so it adds nothing when analytic
  ''' accounting is off, the amount is zero, the account does not allow analytic accounting under
  ''' EntreCuentas, or the line already has analytic rows.
  ''' </summary>
  <Task()> Public Shared Sub CrearAnaliticaDesdePlanContable(ByVal data As DataCrearApunteEnDocumento, ByVal services As ServiceProvider)

    Dim ParamAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

    If ParamAnalitica.AplicarAnalitica Then

      ' Not (x <> 0) holds only for a zero amount, which gets no analytic rows.
      If Not data.Apte.ImporteApunteA <> 0 Then Exit Sub

      ' El Plan Contable indicado no permite Analítica
      Dim entity As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
      Dim pcInfo As PlanContableInfo = entity.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)

      If ParamAnalitica.AnaliticaTipo = enumGestionAnalitica.EntreCuentas AndAlso Not pcInfo.Analitica Then Exit Sub

      ' Buscamos si este apunte ya tiene datos en la tabla de análitica
      ' Es que se han metido a mano
      Dim rwAnalApte As EnumerableRowCollection(Of DataRow) = data.Doc.dtAnalitica _
        .AsEnumerable().Where(Function(c) c("IDApunte") = data.IDApunte).Select(Function(c) c)

      If Not rwAnalApte Is Nothing AndAlso rwAnalApte.Count > 0 Then Exit Sub

      Dim MC As MonedaCache = services.GetService(Of MonedaCache)()
      Dim Ma As MonedaInfo = MC.MonedaA
      Dim Mb As MonedaInfo = MC.MonedaB

      Dim fil As New Filter
      fil.Add(New StringFilterItem("IDEjercicio", data.Apte.IDEjercicio))
      fil.Add(New StringFilterItem("IDCContable", data.Apte.IDCContable))
      ' The distribution is looked up by both year and account, since the same account can carry a
      ' different split in each year.
      Dim dtAnal As DataTable = New DataEngine().Filter("vNegEnlaceContableCuentaAnalitica", fil)

      If Not dtAnal Is Nothing AndAlso dtAnal.Rows.Count > 0 Then

        ' Buscamos el centro de Gestión
        ' Primero el que tenemos en el apunte
        ' Luego dentro de la Seguridad de usuario
        ' Por último el indicado en los parámetros generales          
        Dim IDCentroGestion As String = String.Empty
        If Not data.Apte Is Nothing AndAlso Length(data.Apte.IDCentroGestion) > 0 Then 'Prioridad al centro de gestión introducido en el apunte
          IDCentroGestion = data.Apte.IDCentroGestion
        End If

        ' The user's centre is fetched even when the line has one, but it is used only as the
        ' fallback.
        Dim ucg As New UsuarioCentroGestion.UsuarioCentroGestionInfo
        ucg = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, ucg, services)
        If Length(IDCentroGestion) = 0 AndAlso Length(ucg.IDCentroGestion) > 0 Then IDCentroGestion = ucg.IDCentroGestion 'En caso contrario saco el centro de gestión del usuario

        If Length(IDCentroGestion) = 0 Then 'Para finalizar las prioridades si hay centro de gestión predeterminado, éste será el indicado
          IDCentroGestion = ParamAnalitica.CentroGestionPredeterminado
        End If


        Dim SumImporteA As Double
        Dim SumImporteB As Double
        Dim rwApuntes As DataRow

        ' Each distribution row becomes one analytic row for the line, stamped with the chosen
        ' management centre.
        For Each nRw As DataRow In dtAnal.Rows

          rwApuntes = data.Doc.dtAnalitica.NewRow()

          With rwApuntes
            .Item("IDApunte") = data.IDApunte
            .Item("IDCentroCoste") = nRw("IDCentroCoste")
            .Item("IDCentroGestion") = IDCentroGestion
            .Item("Porcentaje") = nRw("Porcentaje")
            If data.Apte.DH = "D" Then

              .Item("ImporteA") = xRound(data.Apte.ImporteApunteA * Nz(.Item("Porcentaje"), 0) / 100, Ma.NDecimalesImporte)
              .Item("ImporteB") = xRound(data.Apte.ImporteApunteB * Nz(.Item("Porcentaje"), 0) / 100, Mb.NDecimalesImporte)

            Else

              .Item("ImporteA") = xRound(-data.Apte.ImporteApunteA * Nz(.Item("Porcentaje"), 0) / 100, Ma.NDecimalesImporte)
              .Item("ImporteB") = xRound(-data.Apte.ImporteApunteB * Nz(.Item("Porcentaje"), 0) / 100, Mb.NDecimalesImporte)

            End If

            SumImporteA += .Item("ImporteA")
            SumImporteB += .Item("ImporteB")

          End With

          data.Doc.dtAnalitica.Rows.Add(rwApuntes)

        Next

        ' Miro que el porcentaje sume el 100 % sino añado la diferencia de redondeo
        ' a la última línea

        If data.Apte.DH = "D" Then

          If data.Apte.ImporteApunteA - SumImporteA <> 0 Then
            rwApuntes("ImporteA") = rwApuntes("ImporteA") + (data.Apte.ImporteApunteA - SumImporteA)
          End If
          If data.Apte.ImporteApunteB - SumImporteB <> 0 Then
            rwApuntes("ImporteB") = rwApuntes("ImporteB") + (data.Apte.ImporteApunteB - SumImporteB)
          End If

        Else

          ' For a credit line the analytic rows carry negative amounts, so the target is the
          ' negated line amount. For example, a credit of 100.00 split into three rows of -33.33
          ' leaves -0.01, which is added to the last row to make it -33.34.
          If -data.Apte.ImporteApunteA - SumImporteA <> 0 Then
            rwApuntes("ImporteA") = rwApuntes("ImporteA") + (-data.Apte.ImporteApunteA - SumImporteA)
          End If
          If -data.Apte.ImporteApunteB - SumImporteB <> 0 Then
            rwApuntes("ImporteB") = rwApuntes("ImporteB") + (-data.Apte.ImporteApunteB - SumImporteB)
          End If

        End If

      End If

    End If
  End Sub
#End Region

End Class
