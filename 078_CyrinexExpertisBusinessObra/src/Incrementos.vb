' Adds percentage increment rows to the material, labour (MOD) and centre tables of budget work
' lines or project work lines, and removes them again. ADDPorcentajesPresupuestos and
' ADDPorcentajesObras open one transaction around up to three per-table tasks. Each task selects
' the target work lines and appends one increment row to every selected line that already has rows
' in its table but none for the same IDTrabajoIncremento. It then recurses into the other selected
' lines, and the document's amounts are recalculated after commit. The delete entry points remove
' every row naming a work line as IDTrabajoIncremento, delete that line, commit and recalculate
' the header. One dataIncrementosInterno instance is passed down and overwritten by the recursion,
' so callers restore its identifiers between tasks.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.SQLFunctions
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Interfaces
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero

Public Class Incrementos
    ''' <summary>
    ''' Input for the ADD tasks. IDPresup is read only by the budget path and IDObra only by the
    ''' project path. IDTrabajo and TipoLinea choose the starting work line, and the three flags
    ''' choose which tables receive rows.
    ''' </summary>
    <Serializable()> _
    Public Class dataIncrementos
        Public IDPresup As Integer
        Public IDObra As Integer
        Public IDTrabajo As Integer
        ''' <summary>
        ''' Written to each created row and used both in the duplicate check and by the delete
        ''' tasks, which compare this column with the ID of the work line being deleted.
        ''' </summary>
        Public IDTrabajoIncremento As Integer
        Public DescTrabajo As String
        ''' <summary>
        ''' Zero or negative lets each new row take its work line's last Secuencia plus 10; a
        ''' positive value is written unchanged to every row created in that run.
        ''' </summary>
        Public Secuencia As Integer
        ''' <summary>
        ''' Copied as is into the Incremento column of each created row; no arithmetic is done on it
        ''' in this class.
        ''' </summary>
        Public Incremento As Double
        ''' <summary>
        ''' Coste or Presupuesto limits the first query to the line IDTrabajo and lines whose parent
        ''' is IDTrabajo; any other value selects every budget-type work line of the budget or
        ''' project.
        ''' </summary>
        Public TipoLinea As enumTipoLineaTrabajo
        Public blnMaterial As Boolean
        Public blnMOD As Boolean
        Public blnCentros As Boolean
    End Class

    ''' <summary>
    ''' Adds the document that each created row registers its recalculation on and that is
    ''' recalculated at the end. The ADD tasks overwrite IDTrabajo, TipoLinea and, on the budget
    ''' path, IDPresup on this object while recursing, leaving the caller's dataIncrementos as it
    ''' was.
    ''' </summary>
    Public Class dataIncrementosInterno
        Inherits dataIncrementos
        Public doc As DocumentoPrevistos

        ''' <summary>
        ''' Copies every public field so the recursion can overwrite identifiers without touching
        ''' the caller's object, which the entry points read again to reset state between tasks.
        ''' </summary>
        Public Sub New(ByVal data As dataIncrementos)
            Me.IDPresup = data.IDPresup
            Me.IDObra = data.IDObra
            Me.IDTrabajo = data.IDTrabajo
            Me.IDTrabajoIncremento = data.IDTrabajoIncremento
            Me.DescTrabajo = data.DescTrabajo
            Me.Secuencia = data.Secuencia
            Me.Incremento = data.Incremento
            Me.TipoLinea = data.TipoLinea
            Me.blnMaterial = data.blnMaterial
            Me.blnMOD = data.blnMOD
            Me.blnCentros = data.blnCentros
        End Sub

        ''' <summary>
        ''' Used by the delete entry points, which start from the work line ID alone and fill in the
        ''' parent budget or project ID from the work line row.
        ''' </summary>
        Public Sub New(ByVal IDTrabajo As Integer)
            Me.IDTrabajo = IDTrabajo
        End Sub
    End Class

#Region "PRESUPUESTO - INCREMENTOS"
    ''' <summary>
    ''' Does nothing for a null argument. The document is built from IDPresup before the transaction
    ''' starts, so every per-table task registers its recalculations on the same instance.
    ''' </summary>
    <Task()> Public Shared Sub ADDPorcentajesPresupuestos(ByVal data As dataIncrementos, ByVal services As ServiceProvider)
        If Not data Is Nothing Then
            Dim dataInt As New dataIncrementosInterno(data)
            dataInt.doc = New DocumentoPresupuesto(dataInt.IDPresup)
            ' One transaction covers the inserts into all three tables; the amount recalculation
            ' is started only after it is committed.
            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
            If dataInt.blnMaterial Then ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraPresupMaterial, dataInt, services)
            If dataInt.blnMOD Then
                ' The material task may have moved IDPresup, IDTrabajo and TipoLinea to a child
                ' work line while recursing, so they are restored from the caller's object and the
                ' labour task starts from the original line.
                dataInt.IDPresup = data.IDPresup : dataInt.IDTrabajo = data.IDTrabajo : dataInt.TipoLinea = data.TipoLinea
                ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraPresupMOD, dataInt, services)
            End If
            If dataInt.blnCentros Then
                ' Restored again because either earlier task may have left the identifiers
                ' pointing at the last child line it visited.
                dataInt.IDPresup = data.IDPresup : dataInt.IDTrabajo = data.IDTrabajo : dataInt.TipoLinea = data.TipoLinea
                ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraPresupCentro, dataInt, services)
            End If
            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
            ' Runs once, after commit, on the document that the tasks configured row by row.
            ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.RecalcularImportes, dataInt.doc, services)
        End If
    End Sub

    ''' <summary>
    ''' Exits without work unless both IDPresup and IDTrabajo are positive. Each selected work line
    ''' that already has material rows, but none for this IDTrabajoIncremento, gets one new row,
    ''' which is saved immediately. Every selected line other than the current one is then processed
    ''' by a recursive call.
    ''' </summary>
    <Task()> Public Shared Sub ADDPorcentajeObraPresupMaterial(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dtLinea As DataTable
        If data.IDPresup > 0 AndAlso data.IDTrabajo > 0 Then
            Dim f As New Filter
            Dim fO As Filter
            f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
            f.Add(New NumberFilterItem("TipoLinea", enumTipoLineaTrabajo.Presupuesto))  'Sólo líneas de presupuesto
            If data.TipoLinea = enumTipoLineaTrabajo.Coste Or data.TipoLinea = enumTipoLineaTrabajo.Presupuesto Then
                'Si es un padre de varios, debe cogerse también el padre
                fO = New Filter(FilterUnionOperator.Or)
                fO.Add(New NumberFilterItem("IDTrabajoPresupPadre", data.IDTrabajo))
                fO.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajo))
                f.Add(fO)
            End If

            dtLinea = New ObraTrabajoPresup().Filter(f)
            If Not IsNothing(dtLinea) AndAlso dtLinea.Rows.Count > 0 Then
                Dim BusinessHelper As BusinessHelper = New ObraPresupMaterial
                ' Created once and reused for every work line in the loop, so rows added in
                ' earlier iterations are still in this table when later ones are saved.
                Dim dtDestino As DataTable = BusinessHelper.AddNew()
                Dim drOrigen As DataRow
                For Each drOrigen In dtLinea.Rows
                    Dim fAux As New Filter
                    fAux.Add(New NumberFilterItem("IDTrabajoPresup", drOrigen("IDTrabajoPresup")))
                    ' Existing material rows of this work line, ordered by Secuencia so the last
                    ' row holds the numbering base. A work line without any material rows receives
                    ' no increment.
                    Dim dtLAux As DataTable = BusinessHelper.Filter(fAux, "Secuencia")

                    If Not IsNothing(dtLAux) AndAlso dtLAux.Rows.Count > 0 Then
                        Dim dv As New DataView(dtLAux)
                        ' The query filter has served its purpose once the lines are loaded, so it
                        ' is cleared and reused to check in memory whether this increment is
                        ' already on the work line.
                        f.Clear()
                        f.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncremento))
                        f.Add(New NumberFilterItem("IDTrabajoPresup", drOrigen("IDTrabajoPresup")))
                        dv.RowFilter = f.Compose(New AdoFilterComposer)
                        If dv.Count = 0 Then
                            'No añadimos más de una vez cada incremento
                            Dim drNew As DataRow = dtDestino.NewRow
                            drNew("IDLineaMaterial") = AdminData.GetAutoNumeric
                            drNew("IDPresup") = drOrigen("IDPresup")
                            drNew("IDTrabajoPresup") = drOrigen("IDTrabajoPresup")
                            drNew("DescMaterial") = data.DescTrabajo
                            drNew("QUnidad") = 1
                            drNew("QPresup") = 1
                            drNew("IDTrabajoIncremento") = data.IDTrabajoIncremento
                            drNew("Incremento") = data.Incremento
                            drNew("TipoIncremento") = enumSiNo.Si
                            ' For example, a last existing Secuencia of 30 gives 40, and a null
                            ' Secuencia counts as 0, giving 10; a positive data.Secuencia then
                            ' replaces the computed value.
                            drNew("Secuencia") = Nz(dtLAux.Rows(dtLAux.Rows.Count - 1)("Secuencia"), 0) + 10
                            If data.Secuencia > 0 Then drNew("Secuencia") = data.Secuencia
                            ' The values are copied into a fresh row of dtDestino; drNew itself is
                            ' never added to a table.
                            dtDestino.Rows.Add(drNew.ItemArray)

                            ' Registers the table and work line on the shared document before the
                            ' row is saved.
                            Dim objDatos As New GeneralObras.DatosRecalcularImportes(data.doc, dtDestino.TableName, CInt(drOrigen("IDTrabajoPresup")))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatos, services)

                            ' When called from ADDPorcentajesPresupuestos, this save happens
                            ' inside its transaction.
                            BusinessHelper.Update(dtDestino)
                        End If
                    End If
                    ' The shared data object is overwritten with this line's values and not
                    ' restored, so later iterations compare against the child's ID, and the caller
                    ' gets the object back pointing at the last line visited. Only
                    ' Presupuesto-type rows are selected, so the recursive call always takes the
                    ' branch that limits it to that child and its children. The per-line duplicate
                    ' check keeps a line that is reached twice from receiving a second row.
                    If data.IDTrabajo <> drOrigen("IDTrabajoPresup") Then
                        data.IDPresup = drOrigen("IDPresup")
                        data.IDTrabajo = drOrigen("IDTrabajoPresup")
                        data.TipoLinea = drOrigen("TipoLinea")
                        ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraPresupMaterial, data, services)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same selection, numbering, duplicate check and recursion as the material task, applied to
    ''' labour rows. Each new row fills DescCategoria and sets HorasUnidad and HorasPresupMod to 1.
    ''' </summary>
    <Task()> Public Shared Sub ADDPorcentajeObraPresupMOD(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dtLinea As DataTable
        If data.IDPresup > 0 AndAlso data.IDTrabajo > 0 Then
            Dim f As New Filter
            Dim fO As Filter
            f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
            f.Add(New NumberFilterItem("TipoLinea", enumTipoLineaTrabajo.Presupuesto))  'Sólo líneas de presupuesto
            ' Coste and Presupuesto keep the query to this line and its direct children; any other
            ' type lets every budget-type line of IDPresup through.
            If data.TipoLinea = enumTipoLineaTrabajo.Coste Or data.TipoLinea = enumTipoLineaTrabajo.Presupuesto Then
                'Si es un padre de varios, debe cogerse también el padre
                fO = New Filter(FilterUnionOperator.Or)
                fO.Add(New NumberFilterItem("IDTrabajoPresupPadre", data.IDTrabajo))
                fO.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajo))
                f.Add(fO)
            End If

            dtLinea = New ObraTrabajoPresup().Filter(f)
            If Not IsNothing(dtLinea) AndAlso dtLinea.Rows.Count > 0 Then
                Dim BusinessHelper As BusinessHelper = New ObraPresupMOD
                Dim dtDestino As DataTable = BusinessHelper.AddNew()
                Dim drOrigen As DataRow
                For Each drOrigen In dtLinea.Rows
                    Dim fAux As New Filter
                    fAux.Add(New NumberFilterItem("IDTrabajoPresup", drOrigen("IDTrabajoPresup")))
                    ' Only work lines that already have labour rows receive the increment, and the
                    ' Secuencia order makes the last row the numbering base.
                    Dim dtLAux As DataTable = BusinessHelper.Filter(fAux, "Secuencia")

                    If Not IsNothing(dtLAux) AndAlso dtLAux.Rows.Count > 0 Then
                        Dim dv As New DataView(dtLAux)
                        ' The query filter is reused for the in-memory duplicate check on
                        ' IDTrabajoIncremento and this work line.
                        f.Clear()
                        f.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncremento))
                        f.Add(New NumberFilterItem("IDTrabajoPresup", drOrigen("IDTrabajoPresup")))
                        dv.RowFilter = f.Compose(New AdoFilterComposer)
                        If dv.Count = 0 Then
                            'No añadimos más de una vez cada incremento
                            Dim drNew As DataRow = dtDestino.NewRow
                            drNew("IDLineaMOD") = AdminData.GetAutoNumeric
                            drNew("IDPresup") = drOrigen("IDPresup")
                            drNew("IDTrabajoPresup") = drOrigen("IDTrabajoPresup")
                            drNew("DescCategoria") = data.DescTrabajo
                            drNew("HorasUnidad") = 1
                            drNew("HorasPresupMod") = 1
                            drNew("IDTrabajoIncremento") = data.IDTrabajoIncremento
                            drNew("Incremento") = data.Incremento
                            drNew("TipoIncremento") = enumSiNo.Si
                            ' A last Secuencia of 20 gives 30; a positive data.Secuencia overrides
                            ' this for every row created.
                            drNew("Secuencia") = Nz(dtLAux.Rows(dtLAux.Rows.Count - 1)("Secuencia"), 0) + 10
                            If data.Secuencia > 0 Then drNew("Secuencia") = data.Secuencia
                            dtDestino.Rows.Add(drNew.ItemArray)

                            Dim objDatos As New GeneralObras.DatosRecalcularImportes(data.doc, dtDestino.TableName, CInt(drOrigen("IDTrabajoPresup")))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatos, services)

                            BusinessHelper.Update(dtDestino)
                        End If
                    End If
                    ' Overwrites the shared data with the child line before recursing, which is
                    ' why ADDPorcentajesPresupuestos restores the identifiers before the centre
                    ' task.
                    If data.IDTrabajo <> drOrigen("IDTrabajoPresup") Then
                        data.IDPresup = drOrigen("IDPresup")
                        data.IDTrabajo = drOrigen("IDTrabajoPresup")
                        data.TipoLinea = drOrigen("TipoLinea")
                        ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraPresupMOD, data, services)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Centre counterpart of the material and labour tasks. New rows fill DescCentro and set
    ''' HorasUnidad and HorasPresupCentro to 1; the selection, duplicate check, numbering and
    ''' recursion are unchanged.
    ''' </summary>
    <Task()> Public Shared Sub ADDPorcentajeObraPresupCentro(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dtLinea As DataTable
        If data.IDPresup > 0 AndAlso data.IDTrabajo > 0 Then
            Dim f As New Filter
            Dim fO As Filter
            f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
            f.Add(New NumberFilterItem("TipoLinea", enumTipoLineaTrabajo.Presupuesto))  'Sólo líneas de presupuesto
            If data.TipoLinea = enumTipoLineaTrabajo.Coste Or data.TipoLinea = enumTipoLineaTrabajo.Presupuesto Then
                'Si es un padre de varios, debe cogerse también el padre
                fO = New Filter(FilterUnionOperator.Or)
                fO.Add(New NumberFilterItem("IDTrabajoPresupPadre", data.IDTrabajo))
                fO.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajo))
                f.Add(fO)
            End If

            dtLinea = New ObraTrabajoPresup().Filter(f)
            If Not IsNothing(dtLinea) AndAlso dtLinea.Rows.Count > 0 Then
                Dim BusinessHelper As BusinessHelper = New ObraPresupCentro
                Dim dtDestino As DataTable = BusinessHelper.AddNew()
                Dim drOrigen As DataRow
                For Each drOrigen In dtLinea.Rows
                    Dim fAux As New Filter
                    fAux.Add(New NumberFilterItem("IDTrabajoPresup", drOrigen("IDTrabajoPresup")))
                    ' A work line without existing centre rows is skipped; it is still recursed
                    ' into below if it differs from the current line.
                    Dim dtLAux As DataTable = BusinessHelper.Filter(fAux, "Secuencia")

                    If Not IsNothing(dtLAux) AndAlso dtLAux.Rows.Count > 0 Then
                        Dim dv As New DataView(dtLAux)
                        f.Clear()
                        f.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncremento))
                        f.Add(New NumberFilterItem("IDTrabajoPresup", drOrigen("IDTrabajoPresup")))
                        dv.RowFilter = f.Compose(New AdoFilterComposer)
                        If dv.Count = 0 Then
                            'No añadimos más de una vez cada incremento
                            Dim drNew As DataRow = dtDestino.NewRow
                            drNew("IDLineaCentro") = AdminData.GetAutoNumeric
                            drNew("IDPresup") = drOrigen("IDPresup")
                            drNew("IDTrabajoPresup") = drOrigen("IDTrabajoPresup")
                            drNew("DescCentro") = data.DescTrabajo
                            drNew("HorasUnidad") = 1
                            drNew("HorasPresupCentro") = 1
                            drNew("IDTrabajoIncremento") = data.IDTrabajoIncremento
                            drNew("Incremento") = data.Incremento
                            drNew("TipoIncremento") = enumSiNo.Si
                            ' A null last Secuencia yields 10; otherwise the new row follows the
                            ' last one by 10 unless data.Secuencia is positive.
                            drNew("Secuencia") = Nz(dtLAux.Rows(dtLAux.Rows.Count - 1)("Secuencia"), 0) + 10
                            If data.Secuencia > 0 Then drNew("Secuencia") = data.Secuencia
                            dtDestino.Rows.Add(drNew.ItemArray)

                            ' The document receives the centre table name and this work line
                            ' before the save.
                            Dim objDatos As New GeneralObras.DatosRecalcularImportes(data.doc, dtDestino.TableName, CInt(drOrigen("IDTrabajoPresup")))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatos, services)

                            BusinessHelper.Update(dtDestino)
                        End If
                    End If
                    ' Leaves the shared data pointing at the child after the call returns, so the
                    ' next loop iteration compares against that child's ID.
                    If data.IDTrabajo <> drOrigen("IDTrabajoPresup") Then
                        data.IDPresup = drOrigen("IDPresup")
                        data.IDTrabajo = drOrigen("IDTrabajoPresup")
                        data.TipoLinea = drOrigen("TipoLinea")
                        ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraPresupCentro, data, services)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ignores non-positive IDs. It removes a budget work line together with every material, labour
    ''' and centre row naming it as IDTrabajoIncremento, all in one transaction. The budget header
    ''' is then recalculated.
    ''' </summary>
    <Task()> Public Shared Sub DeletePorcentajesPresupuestos(ByVal IDTrabajoPresup As Integer, ByVal services As ServiceProvider)
        If IDTrabajoPresup > 0 Then
            Dim dataInt As New dataIncrementosInterno(IDTrabajoPresup)
            Dim BusinessHelperTrabajo As New ObraTrabajoPresup
            Dim drTrabajoPresup As DataRow = BusinessHelperTrabajo.GetItemRow(IDTrabajoPresup)
            ' IDPresup is read from the work line before it is deleted, because the header
            ' recalculation after commit needs it.
            dataInt.IDPresup = CInt(drTrabajoPresup("IDPresup"))
            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

            ' The increment rows in all three tables are deleted before the work line itself; each
            ' task receives the deleted line's ID in IDTrabajo.
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf DeletePorcentajeObraPresupMaterial, dataInt, services)
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf DeletePorcentajeObraPresupMOD, dataInt, services)
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf DeletePorcentajeObraPresupCentro, dataInt, services)

            ' Deletes through the table holding the work line row fetched above.
            BusinessHelperTrabajo.Delete(drTrabajoPresup.Table)

            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
            ' Runs after commit, outside the transaction, with the IDPresup saved before the
            ' deletion.
            ProcessServer.ExecuteTask(Of Integer)(AddressOf ObraPresupCabecera.RecalcularPresupuesto, dataInt.IDPresup, services)
        End If
    End Sub


    ''' <summary>
    ''' Matches rows whose IDTrabajoIncremento equals data.IDTrabajo, across every work line.
    ''' Nothing is deleted when no row matches.
    ''' </summary>
    <Task()> Public Shared Sub DeletePorcentajeObraPresupMaterial(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim bHelperLinea As New ObraPresupMaterial

        dt = bHelperLinea.Filter(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajo))

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            bHelperLinea.Delete(dt)
        End If
    End Sub

    ''' <summary>
    ''' Labour rows are matched on IDTrabajoIncremento the same way as material rows. An empty or
    ''' null result leaves the table untouched.
    ''' </summary>
    <Task()> Public Shared Sub DeletePorcentajeObraPresupMOD(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim bHelperLinea As New ObraPresupMOD

        dt = bHelperLinea.Filter(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajo))

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            bHelperLinea.Delete(dt)
        End If
    End Sub

    ''' <summary>
    ''' Centre rows are removed by the same IDTrabajoIncremento match, and the call skips the delete
    ''' when nothing matches.
    ''' </summary>
    <Task()> Public Shared Sub DeletePorcentajeObraPresupCentro(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim bHelperLinea As New ObraPresupCentro

        dt = bHelperLinea.Filter(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajo))

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            bHelperLinea.Delete(dt)
        End If
    End Sub

#End Region

#Region "OBRA - INCREMENTOS"

    ''' <summary>
    ''' Project counterpart of ADDPorcentajesPresupuestos. It builds the document from IDObra and
    ''' runs the selected tasks in one transaction, committing before it recalculates the project's
    ''' amounts. Null input is ignored.
    ''' </summary>
    <Task()> Public Shared Sub ADDPorcentajesObras(ByVal data As dataIncrementos, ByVal services As ServiceProvider)
        If Not data Is Nothing Then
            Dim dataInt As New dataIncrementosInterno(data)
            dataInt.doc = New DocumentoObra(dataInt.IDObra)

            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

            If dataInt.blnMaterial Then ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraMaterial, dataInt, services)
            If dataInt.blnMOD Then
                ' The material task may have moved IDTrabajo and TipoLinea to a child line, so the
                ' identifiers are restored before the labour task.
                dataInt.IDObra = data.IDObra : dataInt.IDTrabajo = data.IDTrabajo : dataInt.TipoLinea = data.TipoLinea
                ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraMOD, dataInt, services)
            End If
            If dataInt.blnCentros Then
                ' Restored again before the centre task, since the labour task may also have
                ' recursed into children.
                dataInt.IDObra = data.IDObra : dataInt.IDTrabajo = data.IDTrabajo : dataInt.TipoLinea = data.TipoLinea
                ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraCentro, dataInt, services)
            End If

            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)

            ' The project's amounts are recalculated once, after the inserts are committed.
            ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes, dataInt.doc, services)
        End If
    End Sub

    ''' <summary>
    ''' Works on project work lines keyed by IDObra and IDTrabajo, with IDTrabajoPadre as the parent
    ''' column. In addition to the budget version's fields, each new material row takes the work
    ''' line's IDArticulo as IDMaterial and its CContable. A warehouse is also assigned to the row
    ''' before it is copied into dtDestino.
    ''' </summary>
    <Task()> Public Shared Sub ADDPorcentajeObraMaterial(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dtLinea As DataTable
        If data.IDObra > 0 AndAlso data.IDTrabajo > 0 Then
            Dim f As New Filter
            Dim fO As Filter
            f.Add(New NumberFilterItem("IDObra", data.IDObra))
            f.Add(New NumberFilterItem("TipoLinea", enumTipoLineaTrabajo.Presupuesto))  'Sólo líneas de presupuesto
            If data.TipoLinea = enumTipoLineaTrabajo.Coste Or data.TipoLinea = enumTipoLineaTrabajo.Presupuesto Then
                'Si es un padre de varios, debe cogerse también el padre
                fO = New Filter(FilterUnionOperator.Or)
                fO.Add(New NumberFilterItem("IDTrabajoPadre", data.IDTrabajo))
                fO.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajo))
                f.Add(fO)
            End If

            dtLinea = New ObraTrabajo().Filter(f)
            If Not IsNothing(dtLinea) AndAlso dtLinea.Rows.Count > 0 Then
                Dim BusinessHelper As BusinessHelper = New ObraMaterial
                Dim dtDestino As DataTable = BusinessHelper.AddNew()
                Dim drOrigen As DataRow
                For Each drOrigen In dtLinea.Rows
                    Dim fAux As New Filter
                    fAux.Add(New NumberFilterItem("IDTrabajo", drOrigen("IDTrabajo")))
                    ' Existing material rows of this project work line, sorted by Secuencia. A
                    ' line with none is skipped here.
                    Dim dtLAux As DataTable = BusinessHelper.Filter(fAux, "Secuencia")

                    If Not IsNothing(dtLAux) AndAlso dtLAux.Rows.Count > 0 Then
                        Dim dv As New DataView(dtLAux)
                        f.Clear()
                        f.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncremento))
                        f.Add(New NumberFilterItem("IDTrabajo", drOrigen("IDTrabajo")))
                        dv.RowFilter = f.Compose(New AdoFilterComposer)
                        If dv.Count = 0 Then
                            'No añadimos más de una vez cada incremento
                            Dim drNew As DataRow = dtDestino.NewRow
                            drNew("IDLineaMaterial") = AdminData.GetAutoNumeric
                            drNew("IDObra") = drOrigen("IDObra")
                            drNew("IDTrabajo") = drOrigen("IDTrabajo")
                            drNew("DescMaterial") = data.DescTrabajo
                            drNew("IDMaterial") = drOrigen("IDArticulo")
                            'el centro coste se debe cargar por defecto tal y como se hace en expertisplus
                            drNew("CContable") = drOrigen("CContable")
                            ' Runs on drNew before its values are copied into dtDestino, so
                            ' whatever it sets is carried over by the ItemArray copy.
                            ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarAlmacen, drNew, services)
                            drNew("QUnidad") = 1
                            drNew("QPrev") = 1
                            drNew("IDTrabajoIncremento") = data.IDTrabajoIncremento
                            drNew("Incremento") = data.Incremento
                            drNew("TipoIncremento") = enumSiNo.Si
                            ' A last Secuencia of 50 gives 60, and a null one gives 10; a positive
                            ' data.Secuencia replaces the result.
                            drNew("Secuencia") = Nz(dtLAux.Rows(dtLAux.Rows.Count - 1)("Secuencia"), 0) + 10
                            If data.Secuencia > 0 Then drNew("Secuencia") = data.Secuencia
                            dtDestino.Rows.Add(drNew.ItemArray)

                            Dim objDatos As New GeneralObras.DatosRecalcularImportes(data.doc, dtDestino.TableName, CInt(drOrigen("IDTrabajo")))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatos, services)

                            BusinessHelper.Update(dtDestino)
                        End If
                    End If
                    ' IDObra is not overwritten here, because every selected line was filtered on
                    ' data.IDObra. IDTrabajo and TipoLinea stay set to the child after the call.
                    If data.IDTrabajo <> drOrigen("IDTrabajo") Then
                        data.IDTrabajo = drOrigen("IDTrabajo")
                        data.TipoLinea = drOrigen("TipoLinea")
                        ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraMaterial, data, services)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Labour rows for project work lines follow the same steps as the material task. They fill
    ''' DescCategoria, set HorasUnidad and HorasPrevMod to 1, and copy IDArticulo and CContable from
    ''' the work line.
    ''' </summary>
    <Task()> Public Shared Sub ADDPorcentajeObraMOD(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dtLinea As DataTable
        If data.IDObra > 0 AndAlso data.IDTrabajo > 0 Then
            Dim f As New Filter
            Dim fO As Filter
            f.Add(New NumberFilterItem("IDObra", data.IDObra))
            f.Add(New NumberFilterItem("TipoLinea", enumTipoLineaTrabajo.Presupuesto))  'Sólo líneas de presupuesto
            ' Coste and Presupuesto restrict the query to this line and its direct children; other
            ' types reach every budget-type line of the project.
            If data.TipoLinea = enumTipoLineaTrabajo.Coste Or data.TipoLinea = enumTipoLineaTrabajo.Presupuesto Then
                'Si es un padre de varios, debe cogerse también el padre
                fO = New Filter(FilterUnionOperator.Or)
                fO.Add(New NumberFilterItem("IDTrabajoPadre", data.IDTrabajo))
                fO.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajo))
                f.Add(fO)
            End If

            dtLinea = New ObraTrabajo().Filter(f)
            If Not IsNothing(dtLinea) AndAlso dtLinea.Rows.Count > 0 Then
                Dim BusinessHelper As BusinessHelper = New ObraMOD
                Dim dtDestino As DataTable = BusinessHelper.AddNew()
                Dim drOrigen As DataRow
                For Each drOrigen In dtLinea.Rows
                    Dim fAux As New Filter
                    fAux.Add(New NumberFilterItem("IDTrabajo", drOrigen("IDTrabajo")))
                    ' Only lines that already have labour rows get the increment, and the last row
                    ' by Secuencia gives the numbering base.
                    Dim dtLAux As DataTable = BusinessHelper.Filter(fAux, "Secuencia")

                    If Not IsNothing(dtLAux) AndAlso dtLAux.Rows.Count > 0 Then
                        Dim dv As New DataView(dtLAux)
                        f.Clear()
                        f.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncremento))
                        f.Add(New NumberFilterItem("IDTrabajo", drOrigen("IDTrabajo")))
                        dv.RowFilter = f.Compose(New AdoFilterComposer)
                        ' A row with the same IDTrabajoIncremento on this line means the increment
                        ' is already present, and nothing is added.
                        If dv.Count = 0 Then
                            'No añadimos más de una vez cada incremento
                            Dim drNew As DataRow = dtDestino.NewRow
                            drNew("IDLineaMOD") = AdminData.GetAutoNumeric
                            drNew("IDObra") = drOrigen("IDObra")
                            drNew("IDTrabajo") = drOrigen("IDTrabajo")
                            drNew("DescCategoria") = data.DescTrabajo
                            drNew("HorasUnidad") = 1
                            drNew("HorasPrevMod") = 1
                            drNew("IDTrabajoIncremento") = data.IDTrabajoIncremento
                            drNew("Incremento") = data.Incremento
                            drNew("TipoIncremento") = enumSiNo.Si
                            ' For example, a last Secuencia of 10 gives 20, unless data.Secuencia
                            ' is positive.
                            drNew("Secuencia") = Nz(dtLAux.Rows(dtLAux.Rows.Count - 1)("Secuencia"), 0) + 10
                            If data.Secuencia > 0 Then drNew("Secuencia") = data.Secuencia
                            ' Set before the copy into dtDestino, so these values reach the saved
                            ' row.
                            drNew("IDArticulo") = drOrigen("IDArticulo")
                            drNew("CContable") = drOrigen("CContable")
                            dtDestino.Rows.Add(drNew.ItemArray)

                            Dim objDatos As New GeneralObras.DatosRecalcularImportes(data.doc, dtDestino.TableName, CInt(drOrigen("IDTrabajo")))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatos, services)

                            BusinessHelper.Update(dtDestino)
                        End If
                    End If
                    ' The child line replaces the shared identifiers before recursing, and
                    ' ADDPorcentajesObras resets them before the centre task.
                    If data.IDTrabajo <> drOrigen("IDTrabajo") Then
                        data.IDTrabajo = drOrigen("IDTrabajo")
                        data.TipoLinea = drOrigen("TipoLinea")
                        ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraMOD, data, services)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Centre rows for project work lines use the same selection, duplicate check, numbering and
    ''' recursion. Each new row fills DescCentro, sets HorasUnidad and HorasPrevCentro to 1, and
    ''' copies IDArticulo and CContable from the work line.
    ''' </summary>
    <Task()> Public Shared Sub ADDPorcentajeObraCentro(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dtLinea As DataTable
        If data.IDObra > 0 AndAlso data.IDTrabajo > 0 Then
            Dim f As New Filter
            Dim fO As Filter
            f.Add(New NumberFilterItem("IDObra", data.IDObra))
            f.Add(New NumberFilterItem("TipoLinea", enumTipoLineaTrabajo.Presupuesto))  'Sólo líneas de presupuesto
            ' Any type other than Coste or Presupuesto drops the parent condition, so every
            ' budget-type line of the project is processed.
            If data.TipoLinea = enumTipoLineaTrabajo.Coste Or data.TipoLinea = enumTipoLineaTrabajo.Presupuesto Then
                'Si es un padre de varios, debe cogerse también el padre
                fO = New Filter(FilterUnionOperator.Or)
                fO.Add(New NumberFilterItem("IDTrabajoPadre", data.IDTrabajo))
                fO.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajo))
                f.Add(fO)
            End If

            dtLinea = New ObraTrabajo().Filter(f)
            If Not IsNothing(dtLinea) AndAlso dtLinea.Rows.Count > 0 Then
                Dim BusinessHelper As BusinessHelper = New ObraCentro
                Dim dtDestino As DataTable = BusinessHelper.AddNew()
                Dim drOrigen As DataRow
                For Each drOrigen In dtLinea.Rows
                    Dim fAux As New Filter
                    fAux.Add(New NumberFilterItem("IDTrabajo", drOrigen("IDTrabajo")))
                    ' Lines without existing centre rows are skipped for insertion but still
                    ' recursed into when they differ from the current line.
                    Dim dtLAux As DataTable = BusinessHelper.Filter(fAux, "Secuencia")

                    If Not IsNothing(dtLAux) AndAlso dtLAux.Rows.Count > 0 Then
                        Dim dv As New DataView(dtLAux)
                        f.Clear()
                        f.Add(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajoIncremento))
                        f.Add(New NumberFilterItem("IDTrabajo", drOrigen("IDTrabajo")))
                        dv.RowFilter = f.Compose(New AdoFilterComposer)
                        If dv.Count = 0 Then
                            'No añadimos más de una vez cada incremento
                            Dim drNew As DataRow = dtDestino.NewRow
                            drNew("IDLineaCentro") = AdminData.GetAutoNumeric
                            drNew("IDObra") = drOrigen("IDObra")
                            drNew("IDTrabajo") = drOrigen("IDTrabajo")
                            drNew("DescCentro") = data.DescTrabajo
                            drNew("HorasUnidad") = 1
                            drNew("HorasPrevCentro") = 1
                            drNew("IDTrabajoIncremento") = data.IDTrabajoIncremento
                            drNew("Incremento") = data.Incremento
                            drNew("TipoIncremento") = enumSiNo.Si
                            ' A last Secuencia of 40 yields 50, and a null one yields 10; a
                            ' positive data.Secuencia wins.
                            drNew("Secuencia") = Nz(dtLAux.Rows(dtLAux.Rows.Count - 1)("Secuencia"), 0) + 10
                            If data.Secuencia > 0 Then drNew("Secuencia") = data.Secuencia
                            drNew("IDArticulo") = drOrigen("IDArticulo")
                            drNew("CContable") = drOrigen("CContable")
                            dtDestino.Rows.Add(drNew.ItemArray)

                            ' Registers the centre table and this work line on the shared project
                            ' document before the save.
                            Dim objDatos As New GeneralObras.DatosRecalcularImportes(data.doc, dtDestino.TableName, CInt(drOrigen("IDTrabajo")))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, objDatos, services)

                            BusinessHelper.Update(dtDestino)
                        End If
                    End If
                    ' Leaves data pointing at the child after returning, so the next iteration
                    ' compares against that child's ID.
                    If data.IDTrabajo <> drOrigen("IDTrabajo") Then
                        data.IDTrabajo = drOrigen("IDTrabajo")
                        data.TipoLinea = drOrigen("TipoLinea")
                        ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf ADDPorcentajeObraCentro, data, services)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ignores non-positive IDs. It deletes a project work line and every material, labour and
    ''' centre row naming it as IDTrabajoIncremento in one transaction, then recalculates the
    ''' project header.
    ''' </summary>
    <Task()> Public Shared Sub DeletePorcentajesObras(ByVal IDTrabajo As Integer, ByVal services As ServiceProvider)
        If IDTrabajo > 0 Then
            Dim dataInt As New dataIncrementosInterno(IDTrabajo)
            Dim BusinessHelperTrabajo As New ObraTrabajo
            Dim drTrabajo As DataRow = BusinessHelperTrabajo.GetItemRow(IDTrabajo)
            ' IDObra is captured before the work line is deleted, because the recalculation after
            ' commit needs it.
            dataInt.IDObra = CInt(drTrabajo("IDObra"))

            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

            ' The three tables are cleared of this line's increment rows before the work line
            ' itself is deleted.
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf DeletePorcentajeObraMaterial, dataInt, services)
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf DeletePorcentajeObraMOD, dataInt, services)
            ProcessServer.ExecuteTask(Of dataIncrementos)(AddressOf DeletePorcentajeObraCentro, dataInt, services)

            BusinessHelperTrabajo.Delete(drTrabajo.Table)

            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)

            ' Runs outside the committed transaction, using the IDObra read before the deletion.
            ProcessServer.ExecuteTask(Of Integer)(AddressOf ObraCabecera.RecalcularObra, dataInt.IDObra, services)
        End If
    End Sub

    ''' <summary>
    ''' Matches project material rows whose IDTrabajoIncremento equals data.IDTrabajo, on any work
    ''' line, and deletes nothing when none match.
    ''' </summary>
    <Task()> Public Shared Sub DeletePorcentajeObraMaterial(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim bHelperLinea As New ObraMaterial

        dt = bHelperLinea.Filter(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajo))

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            bHelperLinea.Delete(dt)
        End If
    End Sub

    ''' <summary>
    ''' Project labour rows carrying this work line as their increment are deleted; an empty result
    ''' is skipped.
    ''' </summary>
    <Task()> Public Shared Sub DeletePorcentajeObraMOD(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim bHelperLinea As New ObraMOD

        dt = bHelperLinea.Filter(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajo))

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            bHelperLinea.Delete(dt)
        End If
    End Sub

    ''' <summary>
    ''' Project centre rows with this IDTrabajoIncremento are deleted when any exist.
    ''' </summary>
    <Task()> Public Shared Sub DeletePorcentajeObraCentro(ByVal data As dataIncrementosInterno, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim bHelperLinea As New ObraCentro

        dt = bHelperLinea.Filter(New NumberFilterItem("IDTrabajoIncremento", data.IDTrabajo))

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            bHelperLinea.Delete(dt)
        End If
    End Sub

#End Region
End Class
