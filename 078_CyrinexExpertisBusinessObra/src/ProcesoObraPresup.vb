' Fills in, validates and recalculates a building budget document (DocumentoPresupuesto): a header
' row plus in-memory tables of works, materials, MOD, centres, expenses, miscellaneous lines,
' measurements and characteristics. Every method is a shared task run through
' ProcessServer.ExecuteTask with a ServiceProvider. Per-call data travels in the document or in
' the two nested data classes. AsignarValores fills IDs, defaults, exchange rates, levels and
' rounded amounts table by table. The Comprobar tasks inspect pending row changes and hand each
' affected work to GeneralObras.ConfigurarRecalculoImportes. The flags these tasks latch on the
' document (RecalcularSecuencia*, RecalcularObra) and its dtRecalcularImportes table are what
' RecalcularSecuencias, RecalcularImportes and ActualizarOportunidad later read.
Option Compare Text
Option Strict Off
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

#Region " Task Documentos "
''' <summary>
''' All methods are Shared and keep nothing between calls; any state a later task needs is written
''' into the DocumentoPresupuesto.
''' </summary>
Public Class ProcesoObraPresup

    ''' <summary>
    ''' Wraps the incoming update package in a DocumentoPresupuesto; the service provider is not
    ''' used here.
    ''' </summary>
    <Task()> Public Shared Function CrearDocumento(ByVal data As UpdatePackage, ByVal services As ServiceProvider) As DocumentoPresupuesto

        Return New DocumentoPresupuesto(data)

    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Rellena y valida los valores del documento de presupuesto.
    ''' <example>exec AsignarValores document.</example></summary>
    ''' <param name="doc">Documento Obras</param>
    ''' -----------------------------------------------------------------------------
    <Task()> Public Shared Sub AsignarValores(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)

        ' The header runs first, then the works, then each line table. Every table task returns at
        ' once when its table has no pending changes, so an unchanged table costs only a
        ' GetChanges call.
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf AsignarValoresObraCabeceraPresup, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf AsignarValoresObraTrabajoPresup, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf AsignarValoresObraPresupMaterial, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf AsignarValoresObraPresupMOD, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf AsignarValoresObraPresupCentros, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf AsignarValoresObraPresupGastos, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf AsignarValoresObraPresupVarios, doc, services)
        ' Measurements and characteristics only receive IDs; unlike the other line tables they get
        ' no rounding.
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf AsignarValoresObraPresupMediciones, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf AsignarValoresObraPresupCaracteristica, doc, services)

    End Sub

#Region "Rellena y valida los valores de la cabecera Documento Presupuesto"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Rellena y valida los valores de la cabecera de Documento Presupuesto.
    ''' <example>exec AsignarValoresObraCabeceraPresup document.</example></summary>
    ''' <param name="doc">Documento Presupuesto</param>
    ''' -----------------------------------------------------------------------------
    <Task()> Public Shared Sub AsignarValoresObraCabeceraPresup(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        ' Inicializar Cabecera

        Dim bEstadoInsertando As Integer

        ' Only an Added or Modified header is processed; an unchanged or deleted header leaves
        ' every field below untouched. The flag is an Integer, and under Option Strict Off True is
        ' stored as -1, which the If treats as true.
        If doc.HeaderRow.RowState = DataRowState.Added OrElse _
           doc.HeaderRow.RowState = DataRowState.Modified Then
            bEstadoInsertando = True
        End If

        If bEstadoInsertando Then

            Dim DatosContador As Contador.DatosDefaultCounterValue

            ' Budget parameters supply the default currency here and the default invoicing article
            ' for works.
            Dim pobra As ParametroObra = services.GetService(Of ParametroObra)()

            ' Length treats DBNull and an empty string alike, so either one gets the default
            ' currency.
            If Length(doc.HeaderRow("IDMoneda")) = 0 Then
                doc.HeaderRow("IDMoneda") = pobra.MonedaPredeterminada
            End If

            ' For a new header the baseline is the current currency and date, so the exchange-rate
            ' check further down only fires when a rate is missing or zero. For a modified header
            ' the baseline is replaced with the original values. Concatenating String.Empty turns
            ' DBNull into an empty string, and a null date becomes Date.MinValue.
            Dim strIDMoneda As String = doc.HeaderRow("IDMoneda") & String.Empty
            Dim datFechaPresup As Date = Nz(doc.HeaderRow("FechaPresup"), Date.MinValue)

            If doc.HeaderRow.RowState = DataRowState.Added Then

                ' A new header gets a generated IDPresup only when none was supplied.
                If Length(doc.HeaderRow("IDPresup")) = 0 Then
                    doc.HeaderRow("IDPresup") = AdminData.GetAutoNumeric
                End If

                ' An explicit counter takes precedence and overwrites any NumPresup already typed.
                ' Without a counter, the default counter is used only when NumPresup is DBNull; an
                ' empty string is not treated as missing here.
                If Not IsDBNull(doc.HeaderRow("IdContador")) Then
                    doc.HeaderRow("NumPresup") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CType(doc.HeaderRow("IDContador"), String), services)
                Else
                    If IsDBNull(doc.HeaderRow("NumPresup")) Then
                        ' The default-counter task receives the header row itself, the entity name
                        ' and the target field name.
                        DatosContador = New Contador.DatosDefaultCounterValue(doc.HeaderRow, GetType(ObraPresupCabecera).Name, "NumPresup", Nothing)
                        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, DatosContador, services)
                    End If
                End If

                'Comprobamos que no exista el numero de Presupuesto
                If Length(doc.HeaderRow("NumPresup")) > 0 AndAlso _
                    Not ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ValidarNumeroPresup, CType(doc.HeaderRow("NumPresup"), String), services) Then
                    ' The duplicate-number check runs only for new headers. ValidarNumeroPresup
                    ' returns False when a stored header already has this NumPresup, which aborts
                    ' the save with this error; a modified header is not rechecked.
                    ApplicationService.GenerateError("Ya existe un Presupuesto con ese código.")
                End If
            ElseIf doc.HeaderRow.RowState = DataRowState.Modified Then
                ' Original currency and date become the baseline, so editing either one forces new
                ' exchange rates below.
                strIDMoneda = CType(doc.HeaderRow("IDMoneda", DataRowVersion.Original), String)
                datFechaPresup = CType(doc.HeaderRow("FechaPresup", DataRowVersion.Original), Date)

                ' A purchase order number on the header is pushed to the stored works of this
                ' budget that have none yet.
                If Length(doc.HeaderRow("NumeroPedido")) > 0 Then
                    Dim datosNumPedido As New datosGrabaNumPedidoEnTrabajo(CType(doc.HeaderRow("IDPresup"), Integer), CType(doc.HeaderRow("NumeroPedido"), String))
                    ProcessServer.ExecuteTask(Of datosGrabaNumPedidoEnTrabajo)(AddressOf GrabaNumPedidoEnTrabajo, datosNumPedido, services)
                End If

            End If

            'Si no me indican el estado pongo presupuesto
            If Length(doc.HeaderRow("Estado")) = 0 Then
                ' An empty state defaults to Presupuesto before the closing-date rule reads it.
                doc.HeaderRow("Estado") = enumopcEstado.Presupuesto
            End If

            'Modificamos la fecha de cierre según el estado
            If doc.HeaderRow("Estado") = enumopcEstado.Presupuesto Then
                ' The closing date is cleared for Presupuesto and set to today for any other
                ' state. Because this runs on every Added or Modified save, each save of a
                ' non-Presupuesto header moves FechaCierre to the current day.
                doc.HeaderRow("FechaCierre") = DBNull.Value
            Else 'estado Obra o Proyecto(recurrente)
                doc.HeaderRow("FechaCierre") = Date.Today
            End If

            'Cambiamos importes ya que dependen de la moneda y de la fecha
            If doc.HeaderRow("IDMoneda") <> strIDMoneda _
                Or doc.HeaderRow("FechaPresup") <> datFechaPresup _
                Or Nz(doc.HeaderRow("CambioA"), 0) = 0 _
                Or Nz(doc.HeaderRow("CambioB"), 0) = 0 Then

                ' Rates are reloaded when the currency or date differs from the baseline, or when
                ' CambioA or CambioB is null or zero. For example, a new header with CambioA 0
                ' triggers a reload, and so does a modified header whose FechaPresup moved. The Or
                ' operators evaluate every comparison.
                Dim DatosMoneda As General.MonedaInfo
                ' Rates come from the MonedaCache service for the header's currency at the budget
                ' date; both CambioA and CambioB are then written to the header before the amounts
                ' are rounded.
                Dim m As MonedaCache = services.GetService(Of MonedaCache)()
                DatosMoneda = m.GetMoneda(doc.HeaderRow("IDMoneda"), doc.HeaderRow("FechaPresup"))

                doc.HeaderRow("CambioA") = DatosMoneda.CambioA
                doc.HeaderRow("CambioB") = DatosMoneda.CambioB
            End If

            'Ponemos los redondeos correspondiente a la moneda A y B
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, _
                                                 New DataRowPropertyAccessor(doc.HeaderRow), _
                                                 services)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when no stored header carries the given number and False when one does. A null
    ''' table from Filter counts as no duplicate.
    ''' </summary>
    <Task()> Public Shared Function ValidarNumeroPresup(ByVal strNumPresup As String, ByVal services As ServiceProvider) As Boolean

        ' An empty number reaches Exit Function, which returns the Boolean default False. The
        ' header task only calls this for non-empty numbers.
        If Len(strNumPresup) > 0 Then
            Dim dt As DataTable
            Dim objDatos As New ObraPresupCabecera
            ' The lookup queries stored headers through the entity's Filter, not the rows held in
            ' the current document.
            dt = objDatos.Filter(New FilterItem("NumPresup", FilterOperator.Equal, strNumPresup))

            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Return False
            Else
                Return True
            End If

        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' A serializable carrier that passes the budget ID and order number to GrabaNumPedidoEnTrabajo
    ''' through ExecuteTask; the empty constructor allows creation without arguments.
    ''' </summary>
    <Serializable()> _
    Public Class datosGrabaNumPedidoEnTrabajo
        ''' <summary>
        ''' GrabaNumPedidoEnTrabajo does nothing unless this is greater than zero.
        ''' </summary>
        Public IDPresup As Integer
        Public NumPedido As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDPresup As Integer, ByVal NumPedido As String)
            Me.IDPresup = IDPresup
            Me.NumPedido = NumPedido
        End Sub

    End Class

    ''' <summary>
    ''' Loads from storage the works of the budget whose NumeroPedido is null, stamps the order
    ''' number on them and saves them. Works that already have an order number keep it. Works
    ''' existing only in the unsaved document are not reached.
    ''' </summary>
    <Task()> Public Shared Sub GrabaNumPedidoEnTrabajo(ByVal data As datosGrabaNumPedidoEnTrabajo, ByVal services As ServiceProvider)

        If data.IDPresup > 0 Then
            Dim dtTrab As DataTable
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
            f.Add(New IsNullFilterItem("NumeroPedido"))

            dtTrab = New ObraTrabajoPresup().Filter(f)

            If Not dtTrab Is Nothing AndAlso dtTrab.Rows.Count > 0 Then
                Dim r As DataRow
                Dim rActualizar() As DataRow
                ' Select with no arguments returns every row as an array, so the loop iterates
                ' over a fixed snapshot while it edits the rows.
                rActualizar = dtTrab.Select
                For Each r In rActualizar
                    r("NumeroPedido") = data.NumPedido
                Next

                ' The changed works are written through BusinessHelper.UpdateTable inside this
                ' task, not through the document's own tables.
                BusinessHelper.UpdateTable(dtTrab)
            End If

        End If

    End Sub
#End Region

#Region "Asignar Valores de Trabajo"
    ''' <summary>
    ''' For each added or modified work, the task assigns an ID, defaults, level and management
    ''' centre, and recomputes its totals. It also latches the document flags that later drive
    ''' sequence and budget recalculation.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraTrabajoPresup(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtTrabActualizados As DataTable
        ' GetChanges only tests whether anything is pending. The rows actually edited come from
        ' the live table, so the new values land in the document.
        dtTrabActualizados = doc.dtTrabajos.GetChanges
        If Not dtTrabActualizados Is Nothing AndAlso dtTrabActualizados.Rows.Count > 0 Then
            Dim row As DataRow
            Dim rowDoc As DataDocRow

            ' Added plus ModifiedOriginal returns new and edited rows but skips deleted ones.
            ' Indexing such a row without a version reads its current values.
            Dim r() As DataRow = doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            For Each row In r

                ' IDs are assigned before the level step, which locates a parent by its
                ' IDTrabajoPresup within this same table.
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIDTrabajoPresup, row, services)

                ' The flag is latched: once any row needs resequencing it stays True, and the
                ' check is skipped for the remaining rows.
                If Not doc.RecalcularSecuenciaTrabajos Then doc.RecalcularSecuenciaTrabajos = ProcessServer.ExecuteTask(Of DataRow, Boolean)(AddressOf RecalculoSecuencia, row, services)

                ' QPresup is forced to at least a non-zero value before the totals, because the
                ' NoAcumular branch of CalcularImportesTrabajo multiplies by it.
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf TratarQPresup, row, services)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarArticuloFacturacionProyectos, row, services)

                ' DataDocRow pairs the row with the document so the level task can search the
                ' document's works for the parent.
                rowDoc = New DataDocRow(doc, row)
                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf AsignarNivelTrabajo, rowDoc, services)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarCentroGestion, row, services)

                Dim bImpTrabActualizados As Boolean
                ' True means at least one of the four work totals changed, so the budget header
                ' needs recalculation.
                bImpTrabActualizados = ProcessServer.ExecuteTask(Of DataRow, Boolean)(AddressOf CalcularImportesTrabajo, row, services)

                ' Latched like the sequence flag; RecalcularImportes and ActualizarOportunidad
                ' read it later.
                If Not doc.RecalcularObra Then doc.RecalcularObra = bImpTrabActualizados
            Next
        End If
    End Sub
#End Region

#Region "Asignar valores otros - Secuencia - Q Trabajo - Nivel - Importes"
    ''' <summary>
    ''' Only added rows without an ID receive a generated one; modified rows keep their stored ID.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIDTrabajoPresup(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDTrabajoPresup")) = 0 Then
                data("IDTrabajoPresup") = AdminData.GetAutoNumeric
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fallback chain for an empty centre: the centre of the stored budget header, then the current
    ''' user's management centre, otherwise left empty. The header is read from storage by primary
    ''' key, so a header that is new in this same save is not found, and the user's centre applies.
    ''' </summary>
    <Task()> Public Shared Sub AsignarCentroGestion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCentroGestion")) = 0 Then
            If Length(data("IDPresup")) > 0 Then
                Dim dtPresu As DataTable
                dtPresu = New ObraPresupCabecera().SelOnPrimaryKey(data("IDPresup"))

                If Not dtPresu Is Nothing AndAlso _
                   dtPresu.Rows.Count > 0 AndAlso _
                   Length(dtPresu.Rows(0)("IDCentroGestion")) > 0 Then
                    data("IDCentroGestion") = dtPresu.Rows(0)("IDCentroGestion")
                Else
                    ' A fresh info object is passed in, and the task's returned object replaces
                    ' it.
                    Dim usuCentro As New UsuarioCentroGestion.UsuarioCentroGestionInfo
                    usuCentro = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, usuCentro, services)
                    If Length(usuCentro.IDCentroGestion) > 0 Then
                        data("IDCentroGestion") = usuCentro.IDCentroGestion
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' True for every added row, and for a modified row whose Secuencia differs from its original.
    ''' Null is read as 0 on both sides, so changing null to 0 does not count, while changing 3 to 5
    ''' does.
    ''' </summary>
    <Task()> Public Shared Function RecalculoSecuencia(ByVal data As DataRow, ByVal services As ServiceProvider) As Boolean
        If data.RowState = DataRowState.Added Then
            Return True
        End If

        If data.RowState = DataRowState.Modified AndAlso _
           Nz(data("Secuencia"), 0) <> Nz(data("Secuencia", DataRowVersion.Original), 0) Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' A null or zero quantity becomes 1; any other value, including a negative one, is kept.
    ''' </summary>
    <Task()> Public Shared Sub TratarQPresup(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Nz(data("QPresup"), 0) = 0 Then
            data("QPresup") = 1
        End If
    End Sub

    ''' <summary>
    ''' Works without an article take the invoicing article from the budget parameters.
    ''' </summary>
    <Task()> Public Shared Sub AsignarArticuloFacturacionProyectos(ByVal dr As DataRow, ByVal services As ServiceProvider)
        Dim pObra As ParametroObra
        pObra = services.GetService(Of ParametroObra)()
        If Length(dr("IDArticulo")) = 0 Then
            dr("IDArticulo") = pObra.ArticuloFacturacionProyectos
        End If
    End Sub

    ''' <summary>
    ''' A work without a parent is level 0. Otherwise its level is the parent's level plus one, for
    ''' example 2 under a level-1 parent. The parent must be a row in the document's works table; if
    ''' it is not found, the level falls back to 0. The parent's current Nivel is used even when the
    ''' parent is processed later in the same loop.
    ''' </summary>
    <Task()> Public Shared Sub AsignarNivelTrabajo(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        Dim r() As DataRow
        If Length(data.Row("IDTrabajoPresupPadre")) = 0 Then
            data.Row("Nivel") = 0
        Else
            Dim strFiltro As String
            ' The filter item is composed with AdoFilterComposer so the string matches
            ' DataTable.Select syntax.
            strFiltro = New NumberFilterItem("IDTrabajoPresup", data.Row("IDTrabajoPresupPadre")).Compose(New AdoFilterComposer)
            r = CType(data.Doc, DocumentoPresupuesto).dtTrabajos.Select(strFiltro)
            If r.Length > 0 Then
                data.Row("Nivel") = Nz(r(0)("Nivel"), 0) + 1
            Else
                data.Row("Nivel") = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Computes the four work totals, then recomputes margin and rounding only when a total
    ''' changed, and reports that change to the caller.
    ''' </summary>
    <Task()> Public Shared Function CalcularImportesTrabajo(ByVal dr As DataRow, ByVal services As ServiceProvider) As Boolean
        Dim ImpPresupQTrabajoAOrig, _
                ImpPresupQTrabajoVentaAOrig, _
                ImpPresupTrabajoAOrig, _
                ImpPresupTrabajoVentaAOrig As Double

        ' Originals are captured only for modified rows. For an added row they stay 0, so any
        ' non-zero total counts as a change.
        If dr.RowState = DataRowState.Modified Then
            ImpPresupTrabajoAOrig = Nz(dr("ImpPresupTrabajoA", DataRowVersion.Original), 0)
            ImpPresupTrabajoVentaAOrig = Nz(dr("ImpPresupTrabajoVentaA", DataRowVersion.Original), 0)
            ImpPresupQTrabajoAOrig = Nz(dr("ImpPresupQTrabajoA", DataRowVersion.Original), 0)
            ImpPresupQTrabajoVentaAOrig = Nz(dr("ImpPresupQTrabajoVentaA", DataRowVersion.Original), 0)
        End If

        ' Without NoAcumular, each total is the sum of its five line categories, with null
        ' categories counted as 0. For example, materials 100 + MOD 50 + centres 0 + expenses 20 +
        ' miscellaneous 0 gives ImpPresupTrabajoA 170.
        If Not dr("NoAcumular") Then
            dr("ImpPresupTrabajoA") = Nz(dr("ImpPresupMatA"), 0) + Nz(dr("ImpPresupModA"), 0) + Nz(dr("ImpPresupCentrosA"), 0) + Nz(dr("ImpPresupGastosA"), 0) + Nz(dr("ImpPresupVariosA"), 0)
            dr("ImpPresupTrabajoVentaA") = Nz(dr("ImpPresupMatVentaA"), 0) + Nz(dr("ImpPresupModVentaA"), 0) + Nz(dr("ImpPresupCentrosVentaA"), 0) + Nz(dr("ImpPresupGastosVentaA"), 0) + Nz(dr("ImpPresupVariosVentaA"), 0)

            dr("ImpPresupQTrabajoA") = Nz(dr("ImpPresupQMatA"), 0) + Nz(dr("ImpPresupQModA"), 0) + Nz(dr("ImpPresupQCentrosA"), 0) + Nz(dr("ImpPresupQGastosA"), 0) + Nz(dr("ImpPresupQVariosA"), 0)
            dr("ImpPresupQTrabajoVentaA") = Nz(dr("ImpPresupQMatVentaA"), 0) + Nz(dr("ImpPresupQModVentaA"), 0) + Nz(dr("ImpPresupQCentrosVentaA"), 0) + Nz(dr("ImpPresupQGastosVentaA"), 0) + Nz(dr("ImpPresupQVariosVentaA"), 0)
        Else
            'calculo importes precio medio
            dr("ImpPresupQTrabajoA") = Nz(dr("ImpPresupTrabajoA"), 0) * dr("QPresup")
            ' With NoAcumular, the unit totals are left as entered and only the Q totals are
            ' derived: an ImpPresupTrabajoA of 100 with QPresup 3 gives ImpPresupQTrabajoA 300.
            dr("ImpPresupQTrabajoVentaA") = Nz(dr("ImpPresupTrabajoVentaA"), 0) * dr("QPresup")
        End If

        ' Margin and rounding run only when one of the four totals differs from its original, so
        ' an unchanged work is neither re-rounded nor reported as changed.
        If Nz(dr("ImpPresupTrabajoA"), 0) <> ImpPresupTrabajoAOrig _
           Or Nz(dr("ImpPresupTrabajoVentaA"), 0) <> ImpPresupTrabajoVentaAOrig _
           Or Nz(dr("ImpPresupQTrabajoA"), 0) <> ImpPresupQTrabajoAOrig _
           Or Nz(dr("ImpPresupQTrabajoVentaA"), 0) <> ImpPresupQTrabajoVentaAOrig Then

            ProcessServer.ExecuteTask(Of DataRow)(AddressOf CalcularMargenes, dr, services)

            'Aligeramos la sobrecarga
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, _
                                                 New DataRowPropertyAccessor(dr), _
                                                 services)
            Return True

        End If

        Return False

    End Function

    ''' <summary>
    ''' Passes the quantity-based sale and cost totals to Comunes.CalcularMargen and stores its
    ''' result in MargenTrabajo, with nulls read as 0.
    ''' </summary>
    <Task()> Public Shared Sub CalcularMargenes(ByVal dr As DataRow, ByVal services As ServiceProvider)

        Dim DatosCalculoMargen As New Comunes.DatosCalculoMargen(Nz(dr("ImpPresupQTrabajoVentaA"), 0), _
                                                                 Nz(dr("ImpPresupQTrabajoA"), 0))

        dr("MargenTrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, DatosCalculoMargen, services)

    End Sub
#End Region

#Region " Asignar Valores Documentos "

#Region "Asignar Valores Materiales"
    ''' <summary>
    ''' Gives new material lines an ID and rounds both prices and amounts. The other line tables use
    ''' RedondeoImportesA, which rounds only amounts.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraPresupMaterial(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtMateriales.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim row As DataRow
            Dim r() As DataRow = doc.dtMateriales.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            For Each row In r
                If Length(row("IDLineaMaterial")) = 0 Then
                    row("IDLineaMaterial") = AdminData.GetAutoNumeric
                End If
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoPreciosImportesA, _
                                                 New DataRowPropertyAccessor(row), _
                                                 services)
            Next
        End If
    End Sub

#End Region

#Region "Asignar Valores MOD"
    ''' <summary>
    ''' Gives MOD lines without an ID a generated one and rounds their amounts; deleted lines are
    ''' skipped by the Select.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraPresupMOD(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtMod.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim row As DataRow
            Dim r() As DataRow = doc.dtMod.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            For Each row In r
                If Length(row("IDLineaMOD")) = 0 Then
                    row("IDLineaMOD") = AdminData.GetAutoNumeric
                End If
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, _
                                                 New DataRowPropertyAccessor(row), _
                                                 services)
            Next
        End If
    End Sub

#End Region

#Region "Asignar Valores Centros"

    ''' <summary>
    ''' Gives centre lines without an ID a generated one and rounds their amounts.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraPresupCentros(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtCentros.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim row As DataRow
            Dim r() As DataRow = doc.dtCentros.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            For Each row In r
                If Length(row("IDLineaCentro")) = 0 Then
                    row("IDLineaCentro") = AdminData.GetAutoNumeric
                End If
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, _
                                                 New DataRowPropertyAccessor(row), _
                                                 services)
            Next
        End If
    End Sub
#End Region

#Region "Asignar Valores Gastos"

    ''' <summary>
    ''' Gives expense lines without an ID a generated one and rounds their amounts.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraPresupGastos(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtGastos.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim row As DataRow
            Dim r() As DataRow = doc.dtGastos.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            For Each row In r
                If Length(row("IDLineaGasto")) = 0 Then
                    row("IDLineaGasto") = AdminData.GetAutoNumeric
                End If
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, _
                                                 New DataRowPropertyAccessor(row), _
                                                 services)
            Next
        End If
    End Sub
#End Region

#Region "Asignar Valores Varios"
    ''' <summary>
    ''' Gives miscellaneous lines without an ID a generated one and rounds their amounts.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraPresupVarios(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtVarios.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim row As DataRow
            Dim r() As DataRow = doc.dtVarios.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            For Each row In r
                If Length(row("IDLineaVarios")) = 0 Then
                    row("IDLineaVarios") = AdminData.GetAutoNumeric
                End If
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, _
                                                 New DataRowPropertyAccessor(row), _
                                                 services)
            Next
        End If
    End Sub
#End Region

#Region "Asignar Valores Medicion"

    ''' <summary>
    ''' Measurements only receive IDs here; their totals reach the works through
    ''' ComprobarActualizacionesMedicion and ActualizarMedicionEnTrabajo.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraPresupMediciones(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)

        Dim dtActualizado As DataTable
        dtActualizado = doc.dtMedicion.GetChanges

        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim row As DataRow
            Dim r() As DataRow = doc.dtMedicion.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            For Each row In r
                If Length(row("IDMedicion")) = 0 Then
                    row("IDMedicion") = AdminData.GetAutoNumeric
                End If
            Next

        End If
    End Sub

#End Region

#Region "Asignar Valores Caracteristica"
    ''' <summary>
    ''' Characteristics only receive IDs; nothing else in them is derived.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraPresupCaracteristica(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtCaracteristicas.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim row As DataRow
            Dim r() As DataRow = doc.dtCaracteristicas.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            For Each row In r
                If Length(row("IDCaracteristica")) = 0 Then
                    row("IDCaracteristica") = AdminData.GetAutoNumeric
                End If
            Next
        End If
    End Sub

#End Region

#End Region


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Recalcula cantidades y horas de los materiales, mod, centros, gastos y varios
    ''' cuando cambia la cantidad de algún trabajo.
    ''' </summary>
    ''' <param name="doc">Documento Obras</param>
    ''' -----------------------------------------------------------------------------
    <Task()> Public Shared Sub RecalcularMaterialesModCentros(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)

        ' The cascade runs only when a modified work's QPresup differs from its original. Added
        ' works never trigger it, and a single changed work triggers it once for the whole
        ' document.
        Dim dtTrabActualizado As DataTable
        dtTrabActualizado = doc.dtTrabajos.GetChanges

        If Not dtTrabActualizado Is Nothing AndAlso dtTrabActualizado.Rows.Count > 0 Then
            Dim bRecalcularCantidades As Boolean = False
            Dim dr As DataRow
            Dim r() As DataRow = doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            For Each dr In r

                If dr.RowState = DataRowState.Modified AndAlso _
                   dr("QPresup") <> dr("QPresup", DataRowVersion.Original) Then
                    bRecalcularCantidades = True
                End If

            Next

            ' Work quantities are recomputed first, then materials, MOD, centres, expenses and
            ' miscellaneous lines in turn. The last two tasks are in this class; the others belong
            ' to their entity classes.
            If bRecalcularCantidades Then
                ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ObraTrabajoPresup.RecalcularQTrabajos, doc, services)
                ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ObraPresupMaterial.RecalcularCantidadesMateriales, doc, services)
                ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ObraPresupMOD.RecalcularHorasMOD, doc, services)
                ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ObraPresupCentro.RecalcularHorasCentros, doc, services)
                ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf RecalcularHorasGastos, doc, services)
                ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf RecalcularHorasVarios, doc, services)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Skipped entirely for Alquiler documents. For each work whose QPresup changed, a
    ''' recalculation is queued for the expense table only when the work has expense lines marked
    ''' AplicarQ, so lines with AplicarQ false do not trigger one. The works are rescanned here
    ''' independently of the caller's own check.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularHorasGastos(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        If Not doc.Alquiler Then
            Dim r() As DataRow
            r = doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            Dim dr As DataRow

            For Each dr In r
                If dr.RowState = DataRowState.Modified AndAlso _
                   dr("QPresup") <> dr("QPresup", DataRowVersion.Original) Then

                    Dim rGastos() As DataRow
                    Dim strFiltro As String
                    Dim f As New Filter
                    ' The filter matches expense lines of this work in the document with AplicarQ
                    ' set.
                    f.Add(New NumberFilterItem("IDTrabajoPresup", dr("IDTrabajoPresup")))
                    f.Add(New BooleanFilterItem("AplicarQ", True))
                    strFiltro = f.Compose(New AdoFilterComposer)

                    rGastos = doc.dtGastos.Select(strFiltro)

                    If rGastos.Length > 0 Then
                        Dim data As GeneralObras.DatosRecalcularImportes
                        data = New GeneralObras.DatosRecalcularImportes(doc, doc.dtGastos.TableName, CType(dr("IDTrabajoPresup"), Integer))

                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, data, services)
                    End If
                End If

            Next
        End If

    End Sub


    ''' <summary>
    ''' Same rule as for expenses, applied to the miscellaneous table: skipped for Alquiler, and
    ''' triggered only by works with changed QPresup that have AplicarQ lines.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularHorasVarios(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        If Not doc.Alquiler Then
            Dim r() As DataRow
            r = doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.ModifiedOriginal)
            Dim dr As DataRow

            For Each dr In r
                If dr.RowState = DataRowState.Modified AndAlso _
                   dr("QPresup") <> dr("QPresup", DataRowVersion.Original) Then

                    Dim rVarios() As DataRow
                    Dim strFiltro As String
                    Dim f As New Filter
                    f.Add(New NumberFilterItem("IDTrabajoPresup", dr("IDTrabajoPresup")))
                    f.Add(New BooleanFilterItem("AplicarQ", True))
                    strFiltro = f.Compose(New AdoFilterComposer)

                    rVarios = doc.dtVarios.Select(strFiltro)

                    If rVarios.Length > 0 Then
                        Dim data As GeneralObras.DatosRecalcularImportes
                        data = New GeneralObras.DatosRecalcularImportes(doc, doc.dtVarios.TableName, CType(dr("IDTrabajoPresup"), Integer))

                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, data, services)
                    End If
                End If

            Next
        End If

    End Sub

    ''' <summary>
    ''' Revisar la actualizacion de los datos de la cabecera
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionImportes(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        ' Line tables and measurements are checked before the works. Each check hands affected
        ' works to GeneralObras.ConfigurarRecalculoImportes with the table name, and some also
        ' latch sequence flags for RecalcularSecuencias.
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ComprobarActualizacionesMaterial, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ComprobarActualizacionesMOD, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ComprobarActualizacionesCentro, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ComprobarActualizacionesGasto, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ComprobarActualizacionesVarios, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ComprobarActualizacionesMedicion, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ComprobarActualizacionesTrabajo, doc, services)
    End Sub

    ''' <summary>
    ''' Revisar la actualizacion de los datos de los materiales
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesMaterial(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        ' For each new, edited or deleted material, this decides whether its work's amounts need
        ' recalculation and whether material sequences must be renumbered.
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtMateriales.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim bRecalcularImportes As Boolean
            Dim dr As DataRow
            ' Deleted rows are included here, unlike in the fill-in tasks, so removing a material
            ' also recalculates its work.
            Dim r() As DataRow = doc.dtMateriales.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.Deleted + DataViewRowState.ModifiedOriginal)

            Dim datosRecalculo As GeneralObras.DatosRecalcularImportes

            For Each dr In r

                ' The decision is reset per row, so each row triggers its own
                ' ConfigurarRecalculoImportes call.
                bRecalcularImportes = False
                If Not dr.RowState = DataRowState.Deleted Then
                    If dr.RowState = DataRowState.Added Then

                        ' Every new material forces resequencing; its work's amounts are
                        ' recalculated only when the cost or sale amount is non-zero.
                        doc.RecalcularSecuenciaMateriales = True
                        If Nz(dr("ImpPresupMatA"), 0) <> 0 Or Nz(dr("ImpPresupMatVentaA"), 0) <> 0 Then
                            bRecalcularImportes = True
                        End If
                    ElseIf dr.RowState = DataRowState.Modified Then
                        If Nz(dr("Secuencia"), Nothing) <> Nz(dr("Secuencia", DataRowVersion.Original), Nothing) Then
                            doc.RecalcularSecuenciaMateriales = True
                        End If
                        ' A change in cost, sale amount or quantity is enough on its own.
                        If Nz(dr("ImpPresupMatA"), Nothing) <> Nz(dr("ImpPresupMatA", DataRowVersion.Original), Nothing) Or _
                           Nz(dr("ImpPresupMatVentaA"), Nothing) <> Nz(dr("ImpPresupMatVentaA", DataRowVersion.Original), Nothing) Or _
                           Nz(dr("QPresup"), Nothing) <> Nz(dr("QPresup", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If

                        'Comprobacion replicable en el resto de tareas
                        If Not bRecalcularImportes AndAlso Nz(dr("Secuencia"), Nothing) <> Nz(dr("Secuencia", DataRowVersion.Original), Nothing) Then
                            ' A change in sequence alone still forces recalculation when stored
                            ' materials of the same work have IDTrabajoIncremento set and
                            ' TipoIncremento true. This query goes to storage, not to the
                            ' document.
                            Dim f As New Filter
                            Dim dtHijos As DataTable
                            f.Add(New NumberFilterItem("IDTrabajoPresup", dr("IDTrabajoPresup")))
                            f.Add(New IsNullFilterItem("IDTrabajoIncremento", False))
                            f.Add(New BooleanFilterItem("TipoIncremento", True)) 'Recalculo automatico

                            dtHijos = New ObraPresupMaterial().Filter(f)
                            If Not IsNothing(dtHijos) AndAlso dtHijos.Rows.Count > 0 Then
                                bRecalcularImportes = True
                            End If

                        End If

                        ' A change in the referenced increment work, or in the Manual flag, is
                        ' checked only while nothing else has triggered recalculation yet.
                        If Not bRecalcularImportes AndAlso Nz(dr("IDTrabajoIncremento"), Nothing) <> Nz(dr("IDTrabajoIncremento", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If

                        If Not bRecalcularImportes AndAlso Nz(dr("Manual"), Nothing) <> Nz(dr("Manual", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If
                    End If

                Else
                    ' A deleted material always recalculates its work and resequences the table.
                    bRecalcularImportes = True
                    doc.RecalcularSecuenciaMateriales = True
                End If

                If bRecalcularImportes Then
                    ' A deleted row has no current version in ADO.NET, so its work ID is read from
                    ' the Original version.
                    datosRecalculo = New GeneralObras.DatosRecalcularImportes(doc, doc.dtMateriales.TableName, dr("IDTrabajoPresup", If(dr.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)))

                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalculo, services)

                End If


            Next
        End If
    End Sub

    ''' <summary>
    ''' Revisar la actualizacion de los datos de mod
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesMOD(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtMod.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim bRecalcularImportes As Boolean
            Dim dr As DataRow
            ' The same decision rules as for materials, with HorasPresupMod taking the place of
            ' the quantity and the MOD flags and entity used instead.
            Dim r() As DataRow = doc.dtMod.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.Deleted + DataViewRowState.ModifiedOriginal)
            Dim datosRecalculo As GeneralObras.DatosRecalcularImportes
            For Each dr In r

                bRecalcularImportes = False
                If Not dr.RowState = DataRowState.Deleted Then
                    If dr.RowState = DataRowState.Added Then
                        ' New MOD lines always force resequencing; their amounts trigger
                        ' recalculation only when non-zero.
                        doc.RecalcularSecuenciaMOD = True
                        If Nz(dr("ImpPresupModA"), 0) <> 0 Or Nz(dr("ImpPresupModVentaA"), 0) <> 0 Then
                            bRecalcularImportes = True
                        End If
                    ElseIf dr.RowState = DataRowState.Modified Then

                        'Cuando cambiemos el orden guardamos mensaje para que cuando se grabe recalcule las secuencias (17299)
                        If Nz(dr("Secuencia"), Nothing) <> Nz(dr("Secuencia", DataRowVersion.Original), Nothing) Then
                            doc.RecalcularSecuenciaMOD = True
                        End If

                        ' Cost, sale amount or hours changing triggers recalculation.
                        If Nz(dr("ImpPresupModA"), Nothing) <> Nz(dr("ImpPresupModA", DataRowVersion.Original), Nothing) Or _
                           Nz(dr("ImpPresupModVentaA"), Nothing) <> Nz(dr("ImpPresupModVentaA", DataRowVersion.Original), Nothing) Or _
                           Nz(dr("HorasPresupMod"), Nothing) <> Nz(dr("HorasPresupMod", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If

                        'Comprobacion replicable en el resto de tareas
                        If Not bRecalcularImportes AndAlso Nz(dr("Secuencia"), Nothing) <> Nz(dr("Secuencia", DataRowVersion.Original), Nothing) Then
                            Dim f As New Filter
                            Dim dtHijos As DataTable
                            f.Add(New NumberFilterItem("IDTrabajoPresup", dr("IDTrabajoPresup")))
                            f.Add(New IsNullFilterItem("IDTrabajoIncremento", False))
                            f.Add(New BooleanFilterItem("TipoIncremento", True)) 'Recalculo automatico

                            ' The increment query reads stored MOD lines of the same work.
                            dtHijos = New ObraPresupMOD().Filter(f)
                            If Not IsNothing(dtHijos) AndAlso dtHijos.Rows.Count > 0 Then
                                bRecalcularImportes = True
                            End If

                        End If

                        If Not bRecalcularImportes AndAlso Nz(dr("IDTrabajoIncremento"), Nothing) <> Nz(dr("IDTrabajoIncremento", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If

                        If Not bRecalcularImportes AndAlso Nz(dr("Manual"), Nothing) <> Nz(dr("Manual", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If
                    End If
                Else
                    ' Deleted MOD lines always trigger both recalculation and resequencing.
                    bRecalcularImportes = True
                    doc.RecalcularSecuenciaMOD = True
                End If

                If bRecalcularImportes Then
                    datosRecalculo = New GeneralObras.DatosRecalcularImportes(doc, doc.dtMod.TableName, dr("IDTrabajoPresup", If(dr.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)))

                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalculo, services)

                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Revisar la actualizacion de los datos de los centros
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesCentro(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtCentros.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim bRecalcularImportes As Boolean
            Dim dr As DataRow
            ' The same decision rules as for materials, applied to centres, using
            ' HorasPresupCentro as the quantity.
            Dim r() As DataRow = doc.dtCentros.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.Deleted + DataViewRowState.ModifiedOriginal)

            Dim datosRecalculo As GeneralObras.DatosRecalcularImportes
            For Each dr In r

                bRecalcularImportes = False
                If Not dr.RowState = DataRowState.Deleted Then

                    If dr.RowState = DataRowState.Added Then
                        doc.RecalcularSecuenciaCentros = True
                        ' Line-level fields are ImpPresupCentroA and ImpPresupCentroVentaA; the
                        ' work-level totals use the plural ImpPresupCentros names.
                        If Nz(dr("ImpPresupCentroA"), 0) <> 0 Or Nz(dr("ImpPresupCentroVentaA"), 0) <> 0 Then
                            bRecalcularImportes = True
                        End If
                    ElseIf dr.RowState = DataRowState.Modified Then

                        'Cuando cambiemos el orden guardamos mensaje para que cuando se grabe recalcule las secuencias (17299)
                        If Nz(dr("Secuencia"), Nothing) <> Nz(dr("Secuencia", DataRowVersion.Original), Nothing) Then
                            doc.RecalcularSecuenciaCentros = True
                        End If

                        If Nz(dr("ImpPresupCentroA"), Nothing) <> Nz(dr("ImpPresupCentroA", DataRowVersion.Original), Nothing) Or _
                           Nz(dr("ImpPresupCentroVentaA"), Nothing) <> Nz(dr("ImpPresupCentroVentaA", DataRowVersion.Original), Nothing) Or _
                           Nz(dr("HorasPresupCentro"), Nothing) <> Nz(dr("HorasPresupCentro", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If

                        'Comprobacion replicable en el resto de tareas
                        If Not bRecalcularImportes AndAlso Nz(dr("Secuencia"), Nothing) <> Nz(dr("Secuencia", DataRowVersion.Original), Nothing) Then
                            Dim f As New Filter
                            Dim dtHijos As DataTable
                            f.Add(New NumberFilterItem("IDTrabajoPresup", dr("IDTrabajoPresup")))
                            f.Add(New IsNullFilterItem("IDTrabajoIncremento", False))
                            f.Add(New BooleanFilterItem("TipoIncremento", True)) 'Recalculo automatico

                            ' The increment query reads stored centre lines of the same work.
                            dtHijos = New ObraPresupCentro().Filter(f)
                            If Not IsNothing(dtHijos) AndAlso dtHijos.Rows.Count > 0 Then
                                bRecalcularImportes = True
                            End If

                        End If

                        If Not bRecalcularImportes AndAlso Nz(dr("IDTrabajoIncremento"), Nothing) <> Nz(dr("IDTrabajoIncremento", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If

                        If Not bRecalcularImportes AndAlso Nz(dr("Manual"), Nothing) <> Nz(dr("Manual", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If
                    End If
                Else
                    ' Deleted centres always trigger both recalculation and resequencing.
                    bRecalcularImportes = True
                    doc.RecalcularSecuenciaCentros = True
                End If

                If bRecalcularImportes Then
                    datosRecalculo = New GeneralObras.DatosRecalcularImportes(doc, doc.dtCentros.TableName, dr("IDTrabajoPresup", If(dr.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)))

                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalculo, services)

                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Revisar la actualizacion de los datos de los gastos
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesGasto(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtGastos.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim bRecalcularImportes As Boolean
            Dim dr As DataRow
            ' Expenses keep no sequence flag and have no increment check. New lines trigger on
            ' non-zero amounts, edits trigger on amount or AplicarQ changes, and deletions always
            ' trigger.
            Dim r() As DataRow = doc.dtGastos.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.Deleted + DataViewRowState.ModifiedOriginal)
            Dim datosRecalculo As GeneralObras.DatosRecalcularImportes
            For Each dr In r

                bRecalcularImportes = False
                If Not dr.RowState = DataRowState.Deleted Then

                    If dr.RowState = DataRowState.Added Then
                        If Nz(dr("ImpPresupGastoA"), 0) <> 0 Or Nz(dr("ImpPresupGastoVentaA"), 0) <> 0 Then
                            bRecalcularImportes = True
                        End If
                    ElseIf dr.RowState = DataRowState.Modified Then
                        If Nz(dr("ImpPresupGastoA"), Nothing) <> Nz(dr("ImpPresupGastoA", DataRowVersion.Original), Nothing) Or _
                            Nz(dr("ImpPresupGastoVentaA"), Nothing) <> Nz(dr("ImpPresupGastoVentaA", DataRowVersion.Original), Nothing) Or _
                            Nz(dr("AplicarQ"), Nothing) <> Nz(dr("AplicarQ", DataRowVersion.Original), Nothing) Then
                            bRecalcularImportes = True
                        End If
                    End If
                Else
                    bRecalcularImportes = True
                End If

                If bRecalcularImportes Then
                    ' Deleted rows read the work ID from their Original version.
                    datosRecalculo = New GeneralObras.DatosRecalcularImportes(doc, doc.dtGastos.TableName, dr("IDTrabajoPresup", If(dr.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)))

                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalculo, services)

                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Revisar la actualizacion de los datos de varios
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesVarios(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtVarios.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim bRecalcularImportes As Boolean
            Dim dr As DataRow
            ' Added, Deleted and ModifiedOriginal are the only states selected, so the final Else
            ' handles exactly the deleted rows.
            Dim r() As DataRow = doc.dtVarios.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.Deleted + DataViewRowState.ModifiedOriginal)
            Dim datosRecalculo As GeneralObras.DatosRecalcularImportes
            For Each dr In r

                bRecalcularImportes = False
                If dr.RowState = DataRowState.Added Then

                    If Nz(dr("ImpPresupVariosA"), 0) <> 0 Or Nz(dr("ImpPresupVariosVentaA"), 0) <> 0 Then
                        bRecalcularImportes = True
                    End If
                ElseIf dr.RowState = DataRowState.Modified Then
                    ' Amount or AplicarQ changes on an edited line trigger recalculation.
                    If Nz(dr("ImpPresupVariosA"), Nothing) <> Nz(dr("ImpPresupVariosA", DataRowVersion.Original), Nothing) Or _
                        Nz(dr("ImpPresupVariosVentaA"), Nothing) <> Nz(dr("ImpPresupVariosVentaA", DataRowVersion.Original), Nothing) Or _
                        Nz(dr("AplicarQ"), Nothing) <> Nz(dr("AplicarQ", DataRowVersion.Original), Nothing) Then
                        bRecalcularImportes = True
                    End If
                Else
                    ' Deleted miscellaneous lines always trigger recalculation.
                    bRecalcularImportes = True
                End If


                If bRecalcularImportes Then
                    datosRecalculo = New GeneralObras.DatosRecalcularImportes(doc, doc.dtVarios.TableName, dr("IDTrabajoPresup", If(dr.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)))

                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalculo, services)

                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Revisar la actualizacion de los datos de Trabajo
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesTrabajo(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtTrabajos.GetChanges
        If Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0 Then
            Dim bRecalcularImportes As Boolean
            Dim dr As DataRow
            ' Only added and modified works can trigger here: a deleted work matches neither
            ' branch. New works trigger on non-zero quantity totals, and edited works trigger when
            ' a quantity total or TipoLinea changed.
            Dim r() As DataRow = doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.Deleted + DataViewRowState.ModifiedOriginal)
            Dim datosRecalculo As GeneralObras.DatosRecalcularImportes
            For Each dr In r

                bRecalcularImportes = False
                If dr.RowState = DataRowState.Added Then

                    ' These quantity totals are the values CalcularImportesTrabajo wrote when the
                    ' works were filled in.
                    If Nz(dr("ImpPresupQTrabajoA"), 0) <> 0 Or Nz(dr("ImpPresupQTrabajoVentaA"), 0) <> 0 Then
                        bRecalcularImportes = True
                    End If
                ElseIf dr.RowState = DataRowState.Modified Then
                    If Nz(dr("ImpPresupQTrabajoA"), Nothing) <> Nz(dr("ImpPresupQTrabajoA", DataRowVersion.Original), Nothing) Or _
                        Nz(dr("ImpPresupQTrabajoVentaA"), Nothing) <> Nz(dr("ImpPresupQTrabajoVentaA", DataRowVersion.Original), Nothing) Then
                        bRecalcularImportes = True
                    End If
                    ' A change of line type triggers recalculation even with unchanged amounts.
                    If Nz(dr("TipoLinea"), Nothing) <> Nz(dr("TipoLinea", DataRowVersion.Original), Nothing) Then
                        bRecalcularImportes = True
                    End If
                End If

                If bRecalcularImportes Then
                    datosRecalculo = New GeneralObras.DatosRecalcularImportes(doc, doc.dtTrabajos.TableName, dr("IDTrabajoPresup"))

                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalculo, services)

                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Revisar la actualizacion de los datos de medicion
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesMedicion(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        ' Queues recalculation for works whose measurements changed, and for works listed in
        ' doc.IDTrabajoMedicionBorrados. It then rewrites those works' QUnidad and QPresup from
        ' their measurements.
        Dim dtActualizado As DataTable
        dtActualizado = doc.dtMedicion.GetChanges

        Dim IDTrabajoMedicionBorrado As Boolean = False
        ' The listed works are handled even when the measurement table itself has no pending
        ' changes.
        If Not doc.IDTrabajoMedicionBorrados Is Nothing AndAlso doc.IDTrabajoMedicionBorrados.Count > 0 Then
            IDTrabajoMedicionBorrado = True
        End If

        If (Not dtActualizado Is Nothing AndAlso dtActualizado.Rows.Count > 0) OrElse IDTrabajoMedicionBorrado Then
            Dim dictIDTrabajoMedicion As New Dictionary(Of Integer, Integer)
            Dim bRecalcularImportes As Boolean
            Dim dr As DataRow
            Dim IDTrabajo As Integer
            ' Deleted measurement rows are selected but match neither branch, so they reach the
            ' recalculation only through IDTrabajoMedicionBorrados.
            Dim r() As DataRow = doc.dtMedicion.Select(Nothing, Nothing, DataViewRowState.Added + DataViewRowState.Deleted + DataViewRowState.ModifiedOriginal)
            Dim datosRecalculo As GeneralObras.DatosRecalcularImportes
            Dim DatosActualizarMedicionEnTrabajo As dataActualizarMedicionEnTrabajo
            For Each dr In r

                bRecalcularImportes = False
                If dr.RowState = DataRowState.Added Then

                    If Nz(dr("Total"), 0) <> 0 Then
                        bRecalcularImportes = True
                    End If
                ElseIf dr.RowState = DataRowState.Modified Then
                    ' A modified measurement counts as changed when its Total differs from the
                    ' original, with a null original read as 0.
                    If dr("Total") <> Nz(dr("Total", DataRowVersion.Original), 0) Then
                        bRecalcularImportes = True
                    End If
                End If


                If bRecalcularImportes Then

                    ' The dictionary removes duplicate work IDs. Three changed measurements of
                    ' work 5 make three ConfigurarRecalculoImportes calls but a single entry, so
                    ' ActualizarMedicionEnTrabajo updates work 5 once.
                    If Not dictIDTrabajoMedicion.ContainsKey(dr("IDTrabajoPresup")) Then
                        dictIDTrabajoMedicion.Add(dr("IDTrabajoPresup"), dr("IDTrabajoPresup"))
                    End If

                    datosRecalculo = New GeneralObras.DatosRecalcularImportes(doc, doc.dtMedicion.TableName, dr("IDTrabajoPresup"))

                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalculo, services)

                End If

            Next

            If IDTrabajoMedicionBorrado Then

                ' The values are work IDs; each one is added to the dictionary and queued for
                ' recalculation as well.
                For Each IDTrabajo In doc.IDTrabajoMedicionBorrados.Values
                    If Not dictIDTrabajoMedicion.ContainsKey(IDTrabajo) Then
                        dictIDTrabajoMedicion.Add(IDTrabajo, IDTrabajo)
                    End If
                    datosRecalculo = New GeneralObras.DatosRecalcularImportes(doc, doc.dtMedicion.TableName, IDTrabajo)

                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalculo, services)
                Next
            End If

            ' Quantities are rewritten on the works only after every recalculation request has
            ' been queued.
            If dictIDTrabajoMedicion.Count > 0 Then
                DatosActualizarMedicionEnTrabajo = New dataActualizarMedicionEnTrabajo(doc, dictIDTrabajoMedicion)
                ProcessServer.ExecuteTask(Of dataActualizarMedicionEnTrabajo)(AddressOf ActualizarMedicionEnTrabajo, DatosActualizarMedicionEnTrabajo, services)
            End If


        End If
    End Sub

    ''' <summary>
    ''' Carrier for ActualizarMedicionEnTrabajo: the document, plus a dictionary whose keys and
    ''' values are both the affected work IDs.
    ''' </summary>
    Public Class dataActualizarMedicionEnTrabajo
        Public doc As DocumentoPresupuesto
        Public IDTrabajo As Dictionary(Of Integer, Integer)

        Public Sub New(ByVal doc As DocumentoPresupuesto, ByVal IDTrabajo As Dictionary(Of Integer, Integer))
            Me.doc = doc
            Me.IDTrabajo = IDTrabajo
        End Sub

    End Class

    ''' <summary>
    ''' For each work ID found in the document's works, QUnidad becomes the sum of that work's
    ''' measurement totals, and QPresup becomes QUnidad times a multiplier. Works not present in the
    ''' document are skipped.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarMedicionEnTrabajo(ByVal data As dataActualizarMedicionEnTrabajo, ByVal services As ServiceProvider)

        For Each IDTrabajoPresup As Integer In data.IDTrabajo.Values
            Dim rTrab() As DataRow
            Dim rTrabPadre() As DataRow
            Dim strFiltro As String
            ' Both tables carry IDTrabajoPresup, so the same filter string selects the work and
            ' its measurements.
            strFiltro = New NumberFilterItem("IDTrabajoPresup", IDTrabajoPresup).Compose(New AdoFilterComposer)
            rTrab = data.doc.dtTrabajos.Select(strFiltro)

            If rTrab.Length > 0 Then
                ' Compute returns DBNull when no measurement matches, so a work without
                ' measurements gets QUnidad 1.
                rTrab(0)("QUnidad") = Nz(data.doc.dtMedicion.Compute("SUM(Total)", strFiltro), 1)
                Dim QPresup As Double = 1
                ' For an Acumulador work with a parent in the document, the multiplier is the
                ' parent's QPresup; otherwise it stays 1. For example, totals 2.5 and 1.5 give
                ' QUnidad 4, and under a parent with QPresup 3 the work's QPresup becomes 12;
                ' without such a parent it is 4.
                If rTrab(0)("TipoLinea") = enumTipoLineaTrabajo.Acumulador Then
                    Dim fTrabPadre As New Filter
                    fTrabPadre.Add(New NumberFilterItem("IDTrabajoPresup", rTrab(0)("IDTrabajoPresupPadre")))
                    rTrabPadre = data.doc.dtTrabajos.Select(fTrabPadre.Compose(New AdoFilterComposer))
                    If rTrabPadre.Length > 0 Then
                        QPresup = rTrabPadre(0)("QPresup")
                    End If

                End If
                rTrab(0)("QPresup") = rTrab(0)("QUnidad") * QPresup

            End If

        Next
    End Sub

    ''' <summary>
    ''' Updates the opportunity rows linked to this budget and company. It copies the sales state
    ''' when the budget state changed, and copies the stored header amount when a recalculation is
    ''' pending. Nothing happens when the header has no IDEmpresa or no opportunity matches.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarOportunidad(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim eo As New EmpresaOportunidad
        Dim f As Filter
        Dim odt As DataTable
        Dim row As DataRow
        Dim oestados As ObraEstadoPresupuesto
        Dim drEstado As DataRow

        If Length(doc.HeaderRow("IDEmpresa")) > 0 Then
            f = New Filter
            f.Add(New StringFilterItem("IDEmpresa", doc.HeaderRow("IDEmpresa")))
            f.Add(New NumberFilterItem("IDPresup", doc.HeaderRow("IDPresup")))
            odt = eo.Filter(f)
            If Not odt Is Nothing AndAlso odt.Rows.Count > 0 Then
                oestados = New ObraEstadoPresupuesto
                ' The sales state row is looked up once from the header's current state and used
                ' only for rows where the state changed.
                drEstado = oestados.GetItemRow(doc.HeaderRow("Estado"))
                ' -1 means the amount is left as it is. It is replaced only when the same
                ' condition as RecalcularImportes holds. The value is read from the stored header,
                ' so it reflects whatever storage holds when this task runs.
                Dim ImpCab As Double = -1
                If Not doc.dtRecalcularImportes Is Nothing Or doc.RecalcularObra Then
                    Dim pres As New ObraPresupCabecera
                    ImpCab = pres.GetItemRow(doc.HeaderRow("IDPresup"))("ImpPresupA")
                End If

                For Each row In odt.Rows

                    ' Concatenating String.Empty lets a null state compare as an empty string
                    ' against the current one.
                    If (doc.HeaderRow("Estado", DataRowVersion.Original) & String.Empty) <> (doc.HeaderRow("Estado") & String.Empty) Then
                        row("IDEstadoVenta") = drEstado("IDEstadoVenta")
                        ' The state date is set to today only when the state itself changed.
                        row("FechaEstadoVenta") = Date.Today
                    End If

                    If ImpCab <> -1 Then
                        row("Importe") = ImpCab
                    End If
                Next


                ' The whole opportunity table is passed to Update, including rows whose values did
                ' not change.
                eo.Update(odt)
            End If
        End If
    End Sub

#Region " Recalcular Valores "
    ''' <summary>
    ''' Runs one sequence renumbering per latched flag, keyed by the header's IDPresup. In this
    ''' class those flags are set by AsignarValoresObraTrabajoPresup and the Comprobar tasks, so
    ''' they need to run first for this save's changes to count. Expenses and miscellaneous lines
    ''' have no sequence step.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularSecuencias(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim data As GeneralObras.datosRecalcularSecuencia
        If doc.RecalcularSecuenciaTrabajos Then
            data = New GeneralObras.datosRecalcularSecuencia(CType(doc.HeaderRow("IDPresup"), Integer), GeneralObras.TipoSecuencia.PresupTrabajo)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, data, services)
        End If

        If doc.RecalcularSecuenciaMateriales Then
            data = New GeneralObras.datosRecalcularSecuencia(CType(doc.HeaderRow("IDPresup"), Integer), GeneralObras.TipoSecuencia.PresupMaterial)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, data, services)
        End If

        If doc.RecalcularSecuenciaMOD Then
            data = New GeneralObras.datosRecalcularSecuencia(CType(doc.HeaderRow("IDPresup"), Integer), GeneralObras.TipoSecuencia.PresupMod)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, data, services)
        End If

        If doc.RecalcularSecuenciaCentros Then
            data = New GeneralObras.datosRecalcularSecuencia(CType(doc.HeaderRow("IDPresup"), Integer), GeneralObras.TipoSecuencia.PresupCentro)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, data, services)
        End If

    End Sub

    ''' <summary>
    ''' Runs when dtRecalcularImportes exists or RecalcularObra is set; Or evaluates both. Works are
    ''' recalculated first from dtRecalcularImportes, which may be Nothing when only RecalcularObra
    ''' is set. Then the budget header is recalculated for this IDPresup.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularImportes(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        If Not doc.dtRecalcularImportes Is Nothing Or doc.RecalcularObra Then
            ProcessServer.ExecuteTask(Of DataTable)(AddressOf ObraTrabajoPresup.RecalcularImportesObraTrabajoPresup, _
                                                    doc.dtRecalcularImportes, _
                                                    services)
            ProcessServer.ExecuteTask(Of Integer)(AddressOf ObraPresupCabecera.RecalcularPresupuestoCabecera, _
                                                  doc.HeaderRow("IDPresup"), _
                                                  services)
        End If
    End Sub
#End Region

End Class
#End Region
