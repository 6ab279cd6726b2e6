' Assigns keys to new cost and supplier rows of a work document, and decides which changed rows of
' the works, materials, expenses and miscellaneous tables need their amounts or hours
' recalculated. Each routine is a task run through ProcessServer.ExecuteTask on one shared
' document, and each one reads pending changes through GetChanges, row states and original row
' versions. Because of that, these tasks must run before the document's changes are accepted. Work
' quantity changes fire a fixed chain of recalculation tasks. Amount changes are passed on per
' affected work to GeneralObras.ConfigurarRecalculoImportes, keyed by table name and IDTrabajo.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class ProcesoObra

    ''' <summary>
    ''' The GetChanges test skips the loop when the cost table has no pending changes. Only rows
    ''' where Length of IDObraCoste is zero get a number from AdminData.GetAutoNumeric, so keys that
    ''' are already set are never overwritten.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraCoste(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)

        'Asignamos IDObraCoste en las líneas nuevas
        If doc.dtCoste.GetChanges() IsNot Nothing AndAlso doc.dtCoste.GetChanges().Rows.Count > 0 Then
            ' With no filter and no sort, this Select returns every added row plus every modified
            ' row, because ModifiedOriginal yields the same row objects. Writing to dr therefore
            ' sets the current value. Deleted and unchanged rows are never touched.
            For Each dr As DataRow In doc.dtCoste.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If Length(dr("IDObraCoste")) = 0 Then dr("IDObraCoste") = AdminData.GetAutoNumeric
            Next
        End If

    End Sub

    ''' <summary>
    ''' Works like AsignarValoresObraCoste on the supplier table, and also gives a default to the
    ''' tax field when it has no value.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraProveedor(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)

        'Asignamos IDObraProveedor en las líneas nuevas
        If doc.dtProveedores.GetChanges() IsNot Nothing AndAlso doc.dtProveedores.GetChanges().Rows.Count > 0 Then
            For Each dr As DataRow In doc.dtProveedores.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If Length(dr("IDObraProveedor")) = 0 Then dr("IDObraProveedor") = AdminData.GetAutoNumeric

                ' When Length of Impuestos is zero, it is set to the TipoRetencionImpuestos value
                ' whose number is 0.
                If Length(dr("Impuestos")) = 0 Then dr("Impuestos") = CType(0, BusinessEnum.TipoRetencionImpuestos)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Decides once per document whether work changes call for the recalculation chain. Added work
    ''' rows never trigger it, because both checks require the Modified state.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularMaterialesModCentros(ByVal doc As DocumentoObraAlquiler, ByVal services As ServiceProvider)

        If doc.dtTrabajos.GetChanges() IsNot Nothing AndAlso doc.dtTrabajos.GetChanges.Rows.Count > 0 Then
            Dim oRecalcularMOD As Boolean = False
            For Each dr As DataRow In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                ' A rental document only triggers the chain when a work's QPrev differs from its
                ' original value. Any other document triggers it on any modification of a work
                ' row.
                If TypeOf doc Is DocumentoAlquiler Then
                    ' Option Strict Off lets these Object values be compared with <> through late
                    ' binding.
                    If dr.RowState = DataRowState.Modified AndAlso dr("QPrev") <> dr("QPrev", DataRowVersion.Original) Then oRecalcularMOD = True
                Else
                    If dr.RowState = DataRowState.Modified Then oRecalcularMOD = True
                End If
            Next
            ' One qualifying row is enough, and the chain then runs a single time for the whole
            ' document. The tasks run in this fixed order: work quantities, materials, labour,
            ' centres, expenses, miscellaneous.
            If oRecalcularMOD Then
                ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ObraTrabajo.RecalcularQTrabajos, doc, services)
                ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ObraMaterial.RecalcularCantidadesMateriales, doc, services)
                ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ObraMOD.RecalcularHorasMOD, doc, services)
                ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ObraCentro.RecalcularHorasCentros, doc, services)
                ' RecalcularHorasGastos and RecalcularHorasVarios check QPrev again themselves, so
                ' they only act on works whose QPrev actually changed, whatever triggered the
                ' chain.
                ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf RecalcularHorasGastos, doc, services)
                ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf RecalcularHorasVarios, doc, services)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Does nothing for rental documents. For each modified work whose QPrev changed, it looks for
    ''' expense lines of that work with AplicarQ set. Example: work 15 goes from QPrev 10 to 12 and
    ''' has two expense lines with AplicarQ True, which gives one ConfigurarRecalculoImportes call
    ''' for the expense table and work 15. If none of its lines has AplicarQ set, no call is made.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularHorasGastos(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        If doc.Alquiler = False Then
            Dim objDatosRecalcularImportes As GeneralObras.DatosRecalcularImportes
            For Each dr As DataRow In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If dr.RowState = DataRowState.Modified AndAlso dr("QPrev") <> dr("QPrev", DataRowVersion.Original) Then
                    Dim Filter As Filter = New Filter()
                    Filter.Add(New NumberFilterItem("IDTrabajo", dr("IDTrabajo")))
                    Filter.Add(New BooleanFilterItem("AplicarQ", True))
                    ' The filter is turned into an ADO expression string because DataTable.Select
                    ' takes a string filter.
                    Dim strFilter As String = Filter.Compose(New AdoFilterComposer)
                    Dim drGastos As DataRow() = doc.dtGastos.Select(strFilter)
                    ' The recalculation is requested once per work, not once per matching line.
                    If drGastos.Length > 0 Then
                        objDatosRecalcularImportes = New GeneralObras.DatosRecalcularImportes(doc, doc.dtGastos.TableName, CInt(dr("IDTrabajo")))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatosRecalcularImportes, services)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same logic as RecalcularHorasGastos, but applied to the miscellaneous table, so only works
    ''' with AplicarQ lines in dtVarios get recalculated.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularHorasVarios(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        If doc.Alquiler = False Then
            Dim objDatosRecalcularImportes As GeneralObras.DatosRecalcularImportes
            For Each dr As DataRow In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If dr.RowState = DataRowState.Modified AndAlso dr("QPrev") <> dr("QPrev", DataRowVersion.Original) Then
                    Dim Filter As Filter = New Filter()
                    Filter.Add(New NumberFilterItem("IDTrabajo", dr("IDTrabajo")))
                    Filter.Add(New BooleanFilterItem("AplicarQ", True))
                    Dim strFilter As String = Filter.Compose(New AdoFilterComposer)
                    Dim drGastos As DataRow() = doc.dtVarios.Select(strFilter)
                    If drGastos.Length > 0 Then
                        objDatosRecalcularImportes = New GeneralObras.DatosRecalcularImportes(doc, doc.dtVarios.TableName, CInt(dr("IDTrabajo")))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatosRecalcularImportes, services)
                    End If
                End If
            Next
        End If
    End Sub

    <Task()> Public Shared Sub ComprobarActualizacionesImportes(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
#If Not PreviousClass Then
        ' The body is compiled only when PreviousClass is not defined; otherwise this task does
        ' nothing. The per-table checks run first and the control variants afterwards, all on the
        ' same document.
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesMaterial, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesMOD, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesCentro, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesGasto, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesVarios, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesMedicion, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesTrabajo, doc, services)

        ' The control checks start only after every base table check has finished.
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesMaterialControl, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesMODControl, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesCentroControl, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesGastoControl, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesVariosControl, doc, services)
#End If
    End Sub

    ''' <summary>
    ''' Deleted work rows are selected but match neither branch, so they never request a
    ''' recalculation.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesTrabajo(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        If doc.dtTrabajos.GetChanges IsNot Nothing AndAlso doc.dtTrabajos.GetChanges.Rows.Count > 0 Then
            Dim objDatosRecalcularImportes As GeneralObras.DatosRecalcularImportes
            Dim blnActualizarImportes As Boolean
            For Each drTrabajo As DataRow In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedOriginal)
                blnActualizarImportes = False

                If drTrabajo.RowState = DataRowState.Added Then
                    ' For added rows, Nz treats a null amount as 0, so a new work only qualifies
                    ' when at least one of its two previous amounts is non-zero.
                    If Nz(drTrabajo("ImpPrevQTrabajoA"), 0) <> 0 Or Nz(drTrabajo("ImpPrevQTrabajoVentaA"), 0) <> 0 Then blnActualizarImportes = True
                ElseIf drTrabajo.RowState = DataRowState.Modified Then
                    ' Or, not OrElse, is used here, so both comparisons are always evaluated.
                    If Nz(drTrabajo("ImpPrevQTrabajoA"), Nothing) <> Nz(drTrabajo("ImpPrevQTrabajoA", DataRowVersion.Original), Nothing) Or
                        Nz(drTrabajo("ImpPrevQTrabajoVentaA"), Nothing) <> Nz(drTrabajo("ImpPrevQTrabajoVentaA", DataRowVersion.Original), Nothing) Then
                        blnActualizarImportes = True
                    End If
                    ' A change of TipoLinea alone is enough to recalculate that work.
                    If Nz(drTrabajo("TipoLinea"), Nothing) <> Nz(drTrabajo("TipoLinea", DataRowVersion.Original), Nothing) Then
                        blnActualizarImportes = True
                    End If
                End If

                If blnActualizarImportes Then
                    ' One recalculation is requested per qualifying work row, keyed by the works
                    ' table name and its IDTrabajo.
                    objDatosRecalcularImportes = New GeneralObras.DatosRecalcularImportes(doc, doc.dtTrabajos.TableName, CInt(drTrabajo("IDTrabajo")))
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatosRecalcularImportes, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Besides requesting recalculations, this sets doc.RecalcularSecuenciaMateriales when a
    ''' material is added, deleted or changes Secuencia. Deleted rows always request a
    ''' recalculation.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesMaterial(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        If doc.dtMateriales.GetChanges IsNot Nothing AndAlso doc.dtMateriales.GetChanges.Rows.Count > 0 Then
            Dim objDatosRecalcularImportes As GeneralObras.DatosRecalcularImportes
            Dim blnActualizarImportes As Boolean
            Dim dt As DataTable
            For Each drMateriales As DataRow In doc.dtMateriales.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedOriginal)
                blnActualizarImportes = False
                If drMateriales.RowState <> DataRowState.Deleted Then

                    If drMateriales.RowState = DataRowState.Added Then
                        doc.RecalcularSecuenciaMateriales = True
                        ' A new material qualifies when any of its four amounts is non-zero, with
                        ' null counted as 0.
                        If Nz(drMateriales("ImpPrevMatA"), 0) <> 0 Or
                            Nz(drMateriales("ImpPrevMatVentaA"), 0) <> 0 Or
                            Nz(drMateriales("ImpRealMatA"), 0) <> 0 Or
                            Nz(drMateriales("ImpFactMatA"), 0) <> 0 Then
                            blnActualizarImportes = True
                        End If
                    ElseIf drMateriales.RowState = DataRowState.Modified Then

                        If Nz(drMateriales("Secuencia"), Nothing) <> Nz(drMateriales("Secuencia", DataRowVersion.Original), Nothing) Then
                            doc.RecalcularSecuenciaMateriales = True
                        End If

                        ' A modified material qualifies when any amount or QPrev differs from its
                        ' original value.
                        If Nz(drMateriales("ImpPrevMatA"), Nothing) <> Nz(drMateriales("ImpPrevMatA", DataRowVersion.Original), Nothing) Or
                            Nz(drMateriales("ImpPrevMatVentaA"), Nothing) <> Nz(drMateriales("ImpPrevMatVentaA", DataRowVersion.Original), Nothing) Or
                            Nz(drMateriales("ImpRealMatA"), Nothing) <> Nz(drMateriales("ImpRealMatA", DataRowVersion.Original), Nothing) Or
                            Nz(drMateriales("ImpFactMatA"), Nothing) <> Nz(drMateriales("ImpFactMatA", DataRowVersion.Original), Nothing) Or
                            Nz(drMateriales("QPrev"), Nothing) <> Nz(drMateriales("QPrev", DataRowVersion.Original), Nothing) Then
                            blnActualizarImportes = True
                        End If

                        ' A change of Secuencia alone only counts if the same work has increment
                        ' materials, meaning IDTrabajoIncremento is not null and TipoIncremento is
                        ' true. These are looked up through ObraMaterial's Filter rather than the
                        ' document's in-memory table.
                        If blnActualizarImportes = False AndAlso Nz(drMateriales("Secuencia"), Nothing) <> Nz(drMateriales("Secuencia", DataRowVersion.Original), Nothing) Then
                            Dim fil As New Filter
                            fil.Add(New NumberFilterItem("IDTrabajo", drMateriales("IDTrabajo")))
                            fil.Add(New IsNullFilterItem("IDTrabajoIncremento", False))
                            fil.Add(New BooleanFilterItem("TipoIncremento", True))
                            dt = New ObraMaterial().Filter(fil, Nothing, Nothing)
                            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then blnActualizarImportes = True
                        End If

                        ' These last checks run only while no earlier rule has matched, so later
                        ' tests are skipped once a row already qualifies.
                        If blnActualizarImportes = False AndAlso Nz(drMateriales("IDTrabajoIncremento"), Nothing) <> Nz(drMateriales("IDTrabajoIncremento", DataRowVersion.Original), Nothing) Then blnActualizarImportes = True
                        If blnActualizarImportes = False AndAlso Nz(drMateriales("Manual"), Nothing) <> Nz(drMateriales("Manual", DataRowVersion.Original), Nothing) Then blnActualizarImportes = True
                    End If
                Else
                    blnActualizarImportes = True
                    doc.RecalcularSecuenciaMateriales = True
                End If
                If blnActualizarImportes Then
                    ' A deleted row's Default version cannot be read, so its IDTrabajo comes from
                    ' the Original version. Example: deleting a material of work 7 still requests
                    ' a recalculation for work 7.
                    objDatosRecalcularImportes = New GeneralObras.DatosRecalcularImportes(doc, doc.dtMateriales.TableName, CInt(Nz(drMateriales("IDTrabajo", If(drMateriales.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Default)), Nothing)))
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatosRecalcularImportes, services)
                End If
            Next
        End If
    End Sub


End Class
