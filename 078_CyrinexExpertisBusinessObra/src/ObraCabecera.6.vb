' Copies the dependent records of a work (analytic lines, tasks, operators per job, resources,
' characteristics) from a source work or job to a destination, recalculates a work through a
' stored procedure, and moves a work and its related rows to another customer. Each copy method
' reads source rows with a Filter, builds new rows in a table from AddNew, copies matching columns
' by name, then overwrites keys and resets some fields. The increment update methods run after a
' copy and repoint the destination's IDTrabajoIncremento from source to destination ids. The
' customer change runs its steps as tasks after BeginTransaction. Option Compare Text makes the
' column-name comparisons below case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM

Partial Public Class ObraCabecera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Copia de una obra "

    ''' <summary>
    ''' Duplicates the analytic lines of job IDTrabajoOrigen under IDTrabajoDestino. Every other
    ''' column is copied as is, except the three amount columns, which are left at the new row's
    ''' defaults.
    ''' </summary>
    <Task()> Public Shared Sub CopiarObraTrabajoAnalitica(ByVal data As dataCopiaConceptoObra, ByVal services As ServiceProvider)
        Dim objTrabajoAnalitico As New ObraTrabajoAnalitica

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDTrabajo", FilterOperator.Equal, data.IDTrabajoOrigen))
        Dim tb As DataTable = objTrabajoAnalitico.Filter(f)
        ' AddNew gives an empty table with the entity's schema. All new rows collect here and are
        ' saved together by the single Update after the loop.
        Dim tbDestino As DataTable = objTrabajoAnalitico.AddNew

        For Each rOrigen As DataRow In tb.Rows
            Dim rDestino As DataRow = tbDestino.NewRow
            rDestino("IDTrabajo") = data.IDTrabajoDestino
            For Each col As DataColumn In tb.Columns
                ' Under Option Compare Text these tests ignore case, so a column named "importe"
                ' is also skipped.
                If col.ColumnName <> "IDTrabajo" And col.ColumnName <> "Importe" And col.ColumnName <> "ImporteA" And col.ColumnName <> "ImporteB" Then
                    ' Copies a column only if the destination schema also has it, so extra columns
                    ' in the filtered result are ignored.
                    If rDestino.Table.Columns.Contains(col.ColumnName) Then
                        rDestino(col.ColumnName) = rOrigen(col.ColumnName)
                    End If
                End If
            Next
            tbDestino.Rows.Add(rDestino)
        Next
        objTrabajoAnalitico.Update(tbDestino)
    End Sub

    ''' <summary>
    ''' For each source/destination pair of increment jobs, repoints the destination work's
    ''' materials, labour and cost-centre rows in turn. The three tasks read and write separate
    ''' entities, so their order does not affect the result.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarIncrementosCopiaObra(ByVal data As dataCopia, ByVal services As ServiceProvider)
        For Each datoscopia As dataIncrementos In data.Incrementos
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ActualizarIncrementosMateriales, datoscopia, services)
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ActualizarIncrementosMod, datoscopia, services)
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ActualizarIncrementosCentros, datoscopia, services)
        Next
    End Sub

    ''' <summary>
    ''' Finds the destination work's material rows that still reference the source increment job and
    ''' sets them to the destination increment job. Example: IDDestino 20, origin increment 5,
    ''' destination increment 9 turns every 20/5 row into 20/9.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarIncrementosMateriales(ByVal data As dataIncrementos, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", data.IDDestino))
        f.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncrementoOrigen))
        Dim obja As New ObraMaterial
        Dim dtObra As DataTable = obja.Filter(f)

        ' With no matching rows nothing is written, so a work without such materials is left
        ' unchanged.
        If Not dtObra Is Nothing AndAlso dtObra.Rows.Count > 0 Then
            For Each rObra As DataRow In dtObra.Rows
                rObra("IDTrabajoIncremento") = data.IDTrabajoIncrementoDestino
            Next
            UpdateTable(dtObra)
        End If
    End Sub

    ''' <summary>
    ''' Same repointing as for materials, applied to the labour rows of the destination work.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarIncrementosMod(ByVal data As dataIncrementos, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", data.IDDestino))
        f.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncrementoOrigen))
        Dim obja As New ObraMOD
        Dim dtObra As DataTable = obja.Filter(f)

        If Not dtObra Is Nothing AndAlso dtObra.Rows.Count > 0 Then
            For Each rObra As DataRow In dtObra.Rows
                rObra("IDTrabajoIncremento") = data.IDTrabajoIncrementoDestino
            Next
            UpdateTable(dtObra)
        End If
    End Sub

    ''' <summary>
    ''' Same repointing as for materials, applied to the cost-centre rows of the destination work.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarIncrementosCentros(ByVal data As dataIncrementos, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", data.IDDestino))
        f.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncrementoOrigen))
        Dim obj As New ObraCentro
        Dim dtObra As DataTable = obj.Filter(f)

        If Not dtObra Is Nothing AndAlso dtObra.Rows.Count > 0 Then
            For Each rObra As DataRow In dtObra.Rows
                rObra("IDTrabajoIncremento") = data.IDTrabajoIncrementoDestino
            Next
            UpdateTable(dtObra)
        End If

    End Sub

    ''' <summary>
    ''' Copies the tasks of job IDTrabajoOrigen into job IDTrabajoDestino of work IDObraDestino.
    ''' Nothing happens unless IDTrabajoDestino is positive. A positive IDTarea limits the copy to
    ''' that one task.
    ''' </summary>
    <Task()> Public Shared Sub CopiarTareas(ByVal data As dataCopiaConceptoObra, ByVal services As ServiceProvider)
        If data.IDTrabajoDestino > 0 Then
            Dim filtro As New Filter
            filtro.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajoOrigen))
            If data.IDTarea > 0 Then
                filtro.Add("IDTarea", FilterOperator.Equal, data.IDTarea)
            End If
            Dim obraTareas As New ObraTarea
            Dim dtObraTareas As DataTable = obraTareas.Filter(filtro)
            If Not dtObraTareas Is Nothing AndAlso Not dtObraTareas.Rows.Count <= 0 Then
                Dim dtTareas As DataTable = obraTareas.AddNew
                For Each row As DataRow In dtObraTareas.Rows
                    Dim nRow As DataRow = dtTareas.NewRow
                    For Each col As DataColumn In row.Table.Columns
                        ' Key columns are set after the loop, and FechaFinReal and HorasReal are
                        ' left at their defaults, so the real progress of the source task is not
                        ' carried over.
                        If Not (col.ColumnName = "IDTarea" Or col.ColumnName = "IDObra" Or col.ColumnName = "IDTrabajo" Or col.ColumnName = "FechaFinReal" Or col.ColumnName = "HorasReal") Then
                            If nRow.Table.Columns.Contains(col.ColumnName) Then nRow(col.ColumnName) = row(col.ColumnName)
                        End If
                    Next
                    ' Each copied task gets a fresh identifier from AdminData.GetAutoNumeric
                    ' instead of the source IDTarea.
                    nRow("IDTarea") = AdminData.GetAutoNumeric
                    nRow("IDTrabajo") = data.IDTrabajoDestino
                    nRow("IDObra") = data.IDObraDestino
                    dtTareas.Rows.Add(nRow)
                    UpdateTable(dtTareas)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the operator and trade assignments of job IDTrabajoOrigen to the destination job and
    ''' work when IDTrabajoDestino is positive. Only HorasReal is left out of the column copy.
    ''' </summary>
    <Task()> Public Shared Sub CopiarOperarioOficio(ByVal data As dataCopiaConceptoObra, ByVal services As ServiceProvider)
        If data.IDTrabajoDestino > 0 Then
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajoOrigen))
            Dim obraOpe As New ObraTrabajoOperario
            Dim dtObraOpe As DataTable = obraOpe.Filter(f)
            If dtObraOpe.Rows.Count > 0 Then
                Dim dtNew As DataTable = obraOpe.AddNew
                For Each row As DataRow In dtObraOpe.Rows
                    Dim nRow As DataRow = dtNew.NewRow
                    For Each col As DataColumn In row.Table.Columns
                        If Not (col.ColumnName = "HorasReal") Then
                            If nRow.Table.Columns.Contains(col.ColumnName) Then nRow(col.ColumnName) = row(col.ColumnName)
                        End If
                    Next
                    ' The keys copied from the source row are overwritten here: a new IDTrabajoOpe
                    ' and the destination work and job.
                    nRow("IDTrabajoOpe") = AdminData.GetAutoNumeric
                    nRow("IDObra") = data.IDObraDestino
                    nRow("IDTrabajo") = data.IDTrabajoDestino
                    dtNew.Rows.Add(nRow)
                    UpdateTable(dtNew)
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies every operator row of work IDOrigen to work IDDestino, giving each a new IDOperObra.
    ''' HorasReal is not copied, so the new rows start with no real hours.
    ''' </summary>
    <Task()> Public Shared Sub CopiarRecursos(ByVal data As dataCopiaObra, ByVal services As ServiceProvider)
        Dim oper As New ObraOperario
        Dim dtOper As DataTable = oper.Filter(New NumberFilterItem("IDObra", data.IDOrigen))
        If Not dtOper Is Nothing AndAlso dtOper.Rows.Count > 0 Then
            Dim dtDestino As DataTable = oper.AddNew
            For Each rOrigen As DataRow In dtOper.Rows
                Dim rDestino As DataRow = dtDestino.NewRow
                For Each col As DataColumn In rOrigen.Table.Columns
                    If col.ColumnName <> "IDObra" And col.ColumnName <> "IDOperObra" And col.ColumnName <> "HorasReal" Then
                        If rDestino.Table.Columns.Contains(col.ColumnName) Then
                            rDestino(col.ColumnName) = rOrigen(col.ColumnName)
                        End If
                    End If
                Next
                rDestino("IDOperObra") = AdminData.GetAutoNumeric
                rDestino("IDObra") = data.IDDestino
                dtDestino.Rows.Add(rDestino)
            Next

            ' The new rows are collected in dtDestino and passed to UpdateTable once, after the
            ' loop.
            UpdateTable(dtDestino)
        End If
    End Sub

    ''' <summary>
    ''' Copies every characteristic row of work IDOrigen to work IDDestino, giving each row a new
    ''' IDCaracteristica and saving all of them at the end.
    ''' </summary>
    <Task()> Public Shared Sub CopiarCaracteristica(ByVal data As dataCopiaObra, ByVal services As ServiceProvider)
        Dim objCaracteristica As New ObraCaracteristica

        Dim tb As DataTable = objCaracteristica.Filter(New NumberFilterItem("IDObra", data.IDOrigen))
        If Not tb Is Nothing AndAlso tb.Rows.Count > 0 Then

            Dim tbDestino As DataTable = objCaracteristica.AddNew

            For Each rOrigen As DataRow In tb.Rows
                Dim rDestino As DataRow = tbDestino.NewRow

                For Each col As DataColumn In tb.Columns
                    If col.ColumnName <> "IDObra" And col.ColumnName <> "IDCaracteristica" Then
                        If rDestino.Table.Columns.Contains(col.ColumnName) Then
                            rDestino(col.ColumnName) = rOrigen(col.ColumnName)
                        End If
                    End If
                Next
                rDestino("IDCaracteristica") = AdminData.GetAutoNumeric
                rDestino("IDObra") = data.IDDestino
                tbDestino.Rows.Add(rDestino)
            Next

            UpdateTable(tbDestino)
        End If
    End Sub

#End Region
#Region " Recalculo de la obra "

    ''' <summary>
    ''' Serializable parameter object for RecalculoObra: the work to recalculate and the name of the
    ''' stored procedure that does it.
    ''' </summary>
    <Serializable()> _
    Public Class datosRecalculoObra

        Public IDObra As Integer
        Public NombreProcedimiento As String

        Public Sub New(ByVal IDObra As Integer, ByVal nombreProcedimiento As String)
            Me.IDObra = IDObra
            Me.NombreProcedimiento = nombreProcedimiento
        End Sub
    End Class

    ''' <summary>
    ''' Full recalculation of a work through spRecalcularObra.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularObra(ByVal IDObra As Integer, ByVal services As ServiceProvider)
        Dim data As New datosRecalculoObra(IDObra, "spRecalcularObra")
        ProcessServer.ExecuteTask(Of datosRecalculoObra)(AddressOf RecalculoObra, data, services)
    End Sub

    ''' <summary>
    ''' Differs from RecalcularObra only in the procedure name, spRecalcularObraCabecera.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularObraCabecera(ByVal IDObra As Integer, ByVal services As ServiceProvider)
        Dim data As New datosRecalculoObra(IDObra, "spRecalcularObraCabecera")
        ProcessServer.ExecuteTask(Of datosRecalculoObra)(AddressOf RecalculoObra, data, services)
    End Sub

    ''' <summary>
    ''' Runs the procedure named in data for the work. An IDObra of zero or less does nothing.
    ''' </summary>
    <Task()> Public Shared Sub RecalculoObra(ByVal data As datosRecalculoObra, ByVal services As ServiceProvider)
        If data.IDObra > 0 Then
            Dim oCache As MonedaCache
            Dim info As MonedaInfo
            ' The amount decimals of MonedaA, taken from the MonedaCache service, are sent to the
            ' procedure for rounding.
            oCache = services.GetService(Of MonedaCache)()
            info = oCache.MonedaA

            ' Arguments follow the procedure name and the False flag in this order: work id, then
            ' decimal count.
            AdminData.ExecuteNonQuery(data.NombreProcedimiento, False, data.IDObra, info.NDecimalesImporte)
        End If
    End Sub

#End Region

#Region " Cambio de Datos "

    ''' <summary>
    ''' Opens a transaction, then applies the new customer data in this order: the work header,
    ''' customer addresses linked to the work, contact persons, billing jobs and delivery notes.
    ''' </summary>
    <Task()> Public Shared Sub CambiarDatosCliente(ByVal data As dataCambiarDatosCliente, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
        ProcessServer.ExecuteTask(Of ObraCabecera.dataCambiarDatosCliente)(AddressOf CambiarDatosObraCabecera, data, services)
        ProcessServer.ExecuteTask(Of ObraCabecera.dataCambiarDatosCliente)(AddressOf CambiarDatosClienteDireccion, data, services)
        ProcessServer.ExecuteTask(Of ObraCabecera.dataCambiarDatosCliente)(AddressOf CambiarDatosObraPersonaContacto, data, services)
        ProcessServer.ExecuteTask(Of ObraCabecera.dataCambiarDatosCliente)(AddressOf CambiarDatosObraTrabajoFacturacion, data, services)
        ProcessServer.ExecuteTask(Of ObraCabecera.dataCambiarDatosCliente)(AddressOf CambiarDatosAlbaranVenta, data, services)
    End Sub
    ''' <summary>
    ''' Loads the header row of IDObra and overwrites its customer, payment, shipping and currency
    ''' fields from data, then saves that row's table.
    ''' </summary>
    <Task()> Public Shared Sub CambiarDatosObraCabecera(ByVal data As dataCambiarDatosCliente, ByVal services As ServiceProvider)

        Dim dRow As DataRow
        Dim objObra As New ObraCabecera
        dRow = objObra.GetItemRow(data.IDObra)
        dRow("IDCliente") = data.IDCliente
        dRow("IDFormaPago") = data.IDFormaPago
        dRow("IDCondicionPago") = data.IDCondicionPago
        dRow("IDDiaPago") = data.IDDiaPago
        dRow("IDCondicionEnvio") = data.IDCondicionEnvio
        dRow("IDMoneda") = data.IDMoneda
        dRow("FacturarTasaResiduos") = data.FacturarTasaResiduos
        dRow("AlbaranValorado") = data.AlbaranValorado
        dRow("TipoGeneracionSeguros") = data.TipoGeneracionSeguros

        ' A customer bank id of zero or less is stored as DBNull, clearing any previous bank.
        If data.IDClienteBanco > 0 Then
            dRow("IDClienteBanco") = data.IDClienteBanco
        Else
            dRow("IDClienteBanco") = DBNull.Value
        End If

        ' Only when CondPortesCliente is set are the three freight conditions copied from the new
        ' customer's cached ClienteInfo. Otherwise the work keeps its current freight settings.
        If data.CondPortesCliente = True Then
            Dim objClienteInfo As ClienteInfo
            Dim serviceCache As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))()
            objClienteInfo = serviceCache.GetEntity(data.IDCliente)

            dRow("PortesEspSalidas") = objClienteInfo.PortesEspSalidas
            dRow("PortesEspRetornos") = objClienteInfo.PortesEspRetornos
            dRow("CondicionesEspPortes") = objClienteInfo.CondicionesEspPortes
        End If

        objObra.Update(dRow.Table)
    End Sub
    ''' <summary>
    ''' Repoints every customer address row linked to the work to the new customer and copies its
    ''' company name and tax id from the cached ClienteInfo.
    ''' </summary>
    <Task()> Public Shared Sub CambiarDatosClienteDireccion(ByVal data As dataCambiarDatosCliente, ByVal services As ServiceProvider)

        Dim dtClienteDireccion As DataTable

        dtClienteDireccion = New ClienteDireccion().Filter(New NumberFilterItem("IDObra", data.IDObra))
        If Not IsNothing(dtClienteDireccion) Then
            If dtClienteDireccion.Rows.Count > 0 Then
                Dim objClienteInfo As ClienteInfo
                Dim serviceCache As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))()
                objClienteInfo = serviceCache.GetEntity(data.IDCliente)

                Dim drContacto() As DataRow
                ' Select() with no arguments returns every row of the table, so every address of
                ' the work is changed.
                drContacto = dtClienteDireccion.Select()
                Dim Row As DataRow

                For Each Row In drContacto
                    Row("IDCliente") = data.IDCliente
                    Row("RazonSocial") = objClienteInfo.RazonSocial
                    Row("CifCliente") = objClienteInfo.CifCliente
                Next

                UpdateTable(dtClienteDireccion)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets IDCliente on every contact person row of the work to the new customer. No other contact
    ''' field is changed.
    ''' </summary>
    <Task()> Public Shared Sub CambiarDatosObraPersonaContacto(ByVal data As dataCambiarDatosCliente, ByVal services As ServiceProvider)

        Dim dtContacto As DataTable

        dtContacto = New Obra.ObraPersonaContacto().Filter(New NumberFilterItem("IDObra", data.IDObra))
        If Not IsNothing(dtContacto) Then
            If dtContacto.Rows.Count > 0 Then

                Dim drContacto() As DataRow
                drContacto = dtContacto.Select()
                Dim Row As DataRow

                For Each Row In drContacto
                    Row("IDCliente") = data.IDCliente
                Next

                UpdateTable(dtContacto)
            End If
        End If
    End Sub

#End Region

End Class
