' Runs save-time tasks over a DocumentoObra. Changed certification totals in the measurement and
' work certification tables trigger GeneralObras.ConfigurarRecalculoImportes for their IDTrabajo.
' When the header certifies by chapters, an edited work line's PIPorcOrigen is pushed into its
' child lines in the database. Other tasks recalculate sequences and amounts from flags on the
' document and create operator lines from changed labour rows. Every task gets the same document
' and ServiceProvider and chains others through ProcessServer.ExecuteTask. Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class ProcesoObra

#Region "Tareas de validación"

#End Region

#Region "Tareas de 'Factura por'"


#End Region

#Region "metodos privados3"

#End Region

#Region "Certificacion Medición"
    ''' <summary>
    ''' Selects added, modified and deleted measurement rows; the GetChanges test only skips the
    ''' loop when nothing changed. Deleted rows are returned but match neither branch below, so they
    ''' never trigger recalculation.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesCertificacionMedicion(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dt As DataTable = doc.dtCertificacionMedicion.GetChanges
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim hasChangesRow As Boolean
            For Each r As DataRow In doc.dtCertificacionMedicion.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added Or DataViewRowState.Deleted)
                hasChangesRow = False

                ' A new row counts only when Nz turns its Total into a non-zero value. A modified
                ' row counts when Total differs from its original, with a null original read as 0.
                ' For example, 10 to 12 triggers, 10 to 10 does not, and an added row with a null
                ' Total does not.
                If r.RowState = DataRowState.Added Then
                    hasChangesRow = (Nz(r("Total"), 0) <> 0)
                ElseIf r.RowState = DataRowState.Modified AndAlso r("Total") <> Nz(r("Total", DataRowVersion.Original), 0) Then
                    hasChangesRow = True
                End If

                If hasChangesRow Then
                    ' Se tienen que recalcular los campos de certificaciones
                    Dim oDatos As New GeneralObras.DatosRecalcularImportes(doc, doc.dtCertificacionMedicion.TableName, r("IDTrabajo"))
                    ' The recalculation is keyed by the row's IDTrabajo and tagged with the
                    ' measurement table name.
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, oDatos, services)

                    Dim drd As New DataDocRow(doc, r)
                    ' After configuring the recalculation, the matching work certification line
                    ' gets the new total as QPI.
                    ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ActualizarObraCertificacionTrabajo, drd, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies Total into QPI for each dtCertificacionTrabajo row with the same
    ''' IDLineaCertificacionTrabajo, then applies the QPI business rule with context from dtTrabajos
    ''' and dtCertificacion. It does nothing when data is Nothing or the line id is empty.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarObraCertificacionTrabajo(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        If Not IsNothing(data) Then
            If Length(data.Row("IDLineaCertificacionTrabajo")) > 0 Then

                Dim tbCertificacionTrabajo() As DataRow
                Dim oRow As DataRow
                Dim rowCert() As DataRow
                Dim bd As BusinessData

                Dim f As New Filter
                f.Add(New NumberFilterItem("IDLineaCertificacionTrabajo", data.Row("IDLineaCertificacionTrabajo")))

                ' The filter becomes an ADO expression string for DataTable.Select, so it searches
                ' the document's in-memory table and not the database.
                Dim strFilter As String = f.Compose(New AdoFilterComposer)

                Dim oObraMod As New ObraCertificacionTrabajo

                For Each oRow In CType(data.Doc, DocumentoObra).dtCertificacionTrabajo.Select(strFilter)
                    oRow("QPI") = oRow("Total")

                    bd = New BusinessData
                    ' Precondition: the line's IDTrabajo must exist in dtTrabajos, because the (0)
                    ' index throws on an empty result.
                    tbCertificacionTrabajo = CType(data.Doc, DocumentoObra).dtTrabajos.Select(New NumberFilterItem("IDTrabajo", oRow("IDTrabajo")).Compose(New AdoFilterComposer))
                    bd("QPrev") = tbCertificacionTrabajo(0).Item("QPrev")
                    ' QPrev and PIMedicion both take the work's QPrev value.
                    bd("PIMedicion") = tbCertificacionTrabajo(0).Item("QPrev")

                    rowCert = CType(data.Doc, DocumentoObra).dtCertificacion.Select(New NumberFilterItem("IDCertificacion", oRow("IDCertificacion")).Compose(New AdoFilterComposer))

                    ' Same precondition for dtCertificacion: the line's IDCertificacion must be
                    ' present for the (0) lookup.
                    bd("IDTipoCertificacion") = rowCert(0).Item("TipoCertificacion")

                    ' One ObraCertificacionTrabajo instance serves every matching row; the rule
                    ' edits oRow in place inside the document table.
                    oObraMod.ApplyBusinessRule("QPI", oRow("QPI"), oRow, bd)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every added, modified or deleted work certification row goes through ComprobarTotal. Only
    ''' chapter-based certification also propagates percentages to child lines.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesCertificacionTrabajo(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dt As DataTable = doc.dtCertificacionTrabajo.GetChanges
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For Each r As DataRow In doc.dtCertificacionTrabajo.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added Or DataViewRowState.Deleted)

                Dim drd As New DataDocRow(doc, r)
                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ComprobarTotal, drd, services)
                ' Deleted rows are excluded because ActualizarCertificacionPorCapitulos reads
                ' current values, and a deleted DataRow throws on that access.
                If doc.TipoCertificacionObra = enumTipoCertificacionCabecera.PorCapitulos AndAlso r.RowState <> DataRowState.Deleted Then
                    ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ActualizarCertificacionPorCapitulos, drd, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Uses the same change rule as the measurement loop. A Deleted row matches neither branch and
    ''' queues nothing.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarTotal(ByVal data As DataDocRow, ByVal services As ServiceProvider)

        Dim hasChangesRow As Boolean

        If data.Row.RowState = DataRowState.Added Then
            If Nz(data.Row("Total"), 0) <> 0 Then
                hasChangesRow = True
            End If
        ElseIf data.Row.RowState = DataRowState.Modified AndAlso data.Row("Total") <> Nz(data.Row("Total", DataRowVersion.Original), 0) Then
            hasChangesRow = True
        End If

        If hasChangesRow Then
            Dim datos As New GeneralObras.DatosRecalcularImportes(CType(data.Doc, DocumentoObra), CType(data.Doc, DocumentoObra).dtCertificacionTrabajo.TableName, data.Row("IDTrabajo"))
            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
        End If
    End Sub

    ''' <summary>
    ''' Finds the main line in the view, then selects line type 0 rows of the same certification.
    ''' These are the listed children in multilevel mode; otherwise rows matching the line's work
    ''' and work types. Each one is reloaded by primary key, gets the edited PIPorcOrigen, and has
    ''' the business rule applied. Its total is then checked and the row saved.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCertificacionPorCapitulos(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        ' Actualizacion del % de Certificación (PIPorcOrigen) en Lineas Hijas que tiene la linea principal
        ' Con el parametro AplicarMultinivelEnObras se buscan los trabajos hijos de la linea
        Dim sFind As String = "vNegObraCertificacionTrabajosHijos"
        Dim datosParam As ParametroObra = services.GetService(Of ParametroObra)()
        ' The multilevel switch comes from ParametroObra through the ServiceProvider.
        Dim bAplicarMultinivel As Boolean = datosParam.AplicarMultinivelEnObras
        Dim dtCertificaciones As DataTable
        Dim oCertificacionTrabajo As ObraCertificacionTrabajo
        Dim dtObras As DataTable
        Dim dtHijos As DataTable
        Dim oBE As BusinessData
        Dim datosTrbs As DataDocRow

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDLineaCertificacionTrabajo", data.Row("IDLineaCertificacionTrabajo")))

        'Buscar la línea de certificacion principal
        dtCertificaciones = New DataEngine().Filter(sFind, f)

        For Each rowcert As DataRow In dtCertificaciones.Rows
            ' The Filter object is reused, so it is cleared to drop the
            ' IDLineaCertificacionTrabajo condition.
            f.Clear()
            f.Add(New NumberFilterItem("IDCertificacion", rowcert("IDCertificacion")))
            f.Add(New NumberFilterItem("TipoLinea", 0))
            'Recupero los trabajos hijos si los tiene
            If bAplicarMultinivel Then
                ' Hijos holds comma-separated ids, for example "12,15" gives IDTrabajo in (12,
                ' 15). An empty Hijos adds no IDTrabajo condition, so every type 0 line of the
                ' certification matches.
                If Length(rowcert("Hijos")) > 0 Then f.Add(New InListFilterItem("IDTrabajo", Split(rowcert("Hijos"), ",")))
            Else
                ' Each non-empty field narrows the search; empty fields add no condition.
                If Length(rowcert("IDTrabajo")) > 0 Then f.Add(New NumberFilterItem("IDTrabajo", FilterOperator.Equal, rowcert("IDTrabajo")))
                If Length(rowcert("IDTipoTrabajo")) > 0 Then f.Add(New StringFilterItem("IDTipoTrabajo", rowcert("IDTipoTrabajo")))
                If Length(rowcert("IDSubTipoTrabajo")) > 0 Then f.Add(New StringFilterItem("IDSubTipoTrabajo", rowcert("IDSubTipoTrabajo")))
                If Length(rowcert("SubSubTipoTrabajo")) > 0 Then f.Add(New StringFilterItem("SubSubTipoTrabajo", rowcert("SubSubTipoTrabajo")))
            End If

            dtObras = New DataEngine().Filter(sFind, f)
            If Not dtObras Is Nothing AndAlso dtObras.Rows.Count > 0 Then

                oCertificacionTrabajo = New ObraCertificacionTrabajo
                For Each rowTrb As DataRow In dtObras.Rows
                    ' The child is loaded from the database, not taken from the document's tables,
                    ' so it is saved separately below.
                    dtHijos = oCertificacionTrabajo.SelOnPrimaryKey(rowTrb("IDLineaCertificacionTrabajo"))

                    If Not dtHijos Is Nothing AndAlso dtHijos.Rows.Count > 0 Then

                        dtHijos.Rows(0)("PIPorcOrigen") = data.Row("PIPorcOrigen")
                        oBE = New BusinessData
                        oBE("QPrev") = rowTrb("QPrev")
                        oBE("IDTipoCertificacion") = data.Row("TipoCertificacion")
                        oCertificacionTrabajo.ApplyBusinessRule("PIPorcOrigen", dtHijos.Rows(0)("PIPorcOrigen"), dtHijos.Rows(0), oBE)

                        datosTrbs = New DataDocRow(data.Doc, dtHijos.Rows(0))
                        ' Checks the child's total against the document, so a changed total is
                        ' queued for recalculation like an edited line.
                        ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ComprobarTotal, datosTrbs, services)

                        ' Each child is written as soon as it is processed, inside the loop.
                        Engine.BE.BusinessHelper.UpdateTable(dtHijos)
                    End If
                Next
            End If
        Next
    End Sub
#End Region


#Region "Tareas de Update de Importes y Secuencia"


    ''' <summary>
    ''' Each flag independently resequences one list of the work identified by the header IDObra, in
    ''' the order works, materials, labour, centres.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularSecuencias(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        If doc.RecalcularSecuenciaTrabajos Then
            Dim datos As New GeneralObras.datosRecalcularSecuencia(doc.HeaderRow("IDObra"), GeneralObras.TipoSecuencia.ObraTrabajo)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, datos, services)

        End If
        If doc.RecalcularSecuenciaMateriales Then
            Dim datos As New GeneralObras.datosRecalcularSecuencia(doc.HeaderRow("IDObra"), GeneralObras.TipoSecuencia.ObraMaterial)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, datos, services)
        End If
        If doc.RecalcularSecuenciaMOD Then
            Dim datos As New GeneralObras.datosRecalcularSecuencia(doc.HeaderRow("IDObra"), GeneralObras.TipoSecuencia.ObraMod)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, datos, services)
        End If
        If doc.RecalcularSecuenciaCentros Then
            Dim datos As New GeneralObras.datosRecalcularSecuencia(doc.HeaderRow("IDObra"), GeneralObras.TipoSecuencia.ObraCentro)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, datos, services)
        End If
    End Sub

    ''' <summary>
    ''' Recalcula las partidas de los trabajos y trabajos de la obra
    ''' </summary>
    ''' <param name="doc">Document(Documento)</param>
    ''' <param name="services">Servicios</param>
    ''' <remarks>
    ''' 1. Si el campo RecalcularObra esta a true
    ''' </remarks>
    <Task()> Public Shared Sub RecalcularImportes(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)

        ' Or evaluates both sides. The task runs when a recalculation table exists or
        ' RecalcularObra is set; in the second case dtRecalcularImportes may be Nothing when
        ' passed on.
        If Not doc.dtRecalcularImportes Is Nothing Or doc.RecalcularObra Then

            'Recalculo el trabajo
            ProcessServer.ExecuteTask(Of DataTable)(AddressOf ObraTrabajo.RecalcularImportesObraTrabajo, doc.dtRecalcularImportes, services)
            'Recalculo la obra
            ProcessServer.ExecuteTask(Of Integer)(AddressOf ObraCabecera.RecalcularObraCabecera, doc.HeaderRow("IDObra"), services)

        End If

    End Sub

#End Region

#Region "ObraTrabajoOperario"

    ''' <summary>
    ''' Labour rows are processed first, then labour control rows.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarTrabajoOperario(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)

        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ActualizarTrabajoOperarioDesdeMOD, doc, services)

        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ActualizarTrabajoOperarioDesdeMODControl, doc, services)

    End Sub

    <Task()> Public Shared Sub ActualizarTrabajoOperarioDesdeMOD(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)

        Dim dt As DataTable = doc.dtMod.GetChanges
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            ' Unlike the certification loops, this selects no deleted rows.
            For Each r As DataRow In doc.dtMod.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)

                Dim bActualizar As Boolean = False

                ' An added labour row needs a trade (IDOficio) before an operator line is created.
                If r.RowState = DataRowState.Added Then
                    'Hay que controlar que tenga oficio para crear su linea en la figura
                    If Length(r("IDOficio")) > 0 Then
                        bActualizar = True
                    End If

                Else
                    'Hay que controlar que se haya cambiado el oficio o las horas para actualizar su linea en la figura
                    If Length(r("IDOficio")) > 0 AndAlso r("IDOficio") <> r("IDOficio", DataRowVersion.Original) & String.Empty Then
                        bActualizar = True
                    ElseIf Length(r("HorasPrevMod")) > 0 AndAlso r("HorasPrevMod") <> Nz(r("HorasPrevMod", DataRowVersion.Original), 0) Then
                        bActualizar = True
                    End If
                End If

                If bActualizar Then
                    ' The labour row itself is handed to AddTrabajoOperario.
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf ObraTrabajoOperario.AddTrabajoOperario, r, services)
                End If

            Next

        End If

    End Sub

#End Region
End Class
