' Keeps the rows that attach characteristics to a component at a given level and position of a
' product structure. The update pipeline gives new rows without a key an auto number, and
' validation rejects discrete characteristics that have no formula.
' ImportarCaracteristicasArticulo runs a multilevel structure stored procedure and calls
' ImportarCaracteristicas once for the article and once for each returned component, reusing one
' mutable parameter object. Each of those calls deletes the component's stored rows and rebuilds
' them from the characteristics configured for that component and from the characteristic master.
' ActualizarEstructuraCaracteristica applies flagged insert, update and delete lines from a source
' table, uses ExisteCaracteristica to skip inserts that already exist, and saves all changes
' together at the end.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Data.Common

''' <summary>
''' Business object over the entity named by cnEntidad. The shared tasks below create their own
''' instances of it to filter, delete and save rows, because the tasks hold no instance state.
''' </summary>
Public Class CfgEstructuraCaracteristica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCfgEstructuraCaracteristica"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' Added after the base class's tasks. Rows built by the import and update tasks below
        ' already carry IDEstrCaracteristica, so for them the empty-key check in
        ' AsignarClavePrimaria changes nothing.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only newly added rows are keyed, and only when their key is empty. Modified rows keep
        ' their stored key, and an added row that already has a key is left as it is.
        If data.RowState = DataRowState.Added Then
            If Length(data!IDEstrCaracteristica) = 0 Then
                data!IDEstrCaracteristica = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCaracteristica)
    End Sub

    <Task()> Public Shared Sub ValidarCaracteristica(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Raises an error only when both conditions hold: TipoCaracteristica is Discreta and
        ' IDFormula is empty. A discrete row with a formula passes, and so does any row that is
        ' not discrete. And does not short-circuit, so both columns are always read.
        If (Length(data.Item("IDFormula")) = 0 And data.Item("TipoCaracteristica") = enumTipoCaracteristica.Discreta) Then
            ApplicationService.GenerateError("La Característica está siendo utilizada en una Familia de Configuración, como Discreta.")
        End If

    End Sub

    ''' <summary>
    ''' Carries the parameters shared by the import tasks. The constructor sets only IDArticulo and
    ''' IDEstructura, so IDEstrComp and Nivel start at 0. The first import, for the article itself,
    ''' therefore passes the guards in ImportarCaracteristicas with IDEstrComp 0 and Nivel 0.
    ''' </summary>
    <Serializable()> Public Class DataImportarCaracteristicasArticulo
        Public IDArticulo As String
        Public IDEstructura As String
        Public IDEstrComp As Integer
        Public Nivel As Integer
        ''' <summary>
        ''' Holds the component being imported. ImportarCaracteristicasArticulo overwrites it,
        ''' together with IDEstrComp and Nivel, before each call.
        ''' </summary>
        Public IDComponente As String
        Public Sub New(ByVal IDArticulo As String, ByVal IDEstructura As String)
            Me.IDArticulo = IDArticulo
            Me.IDEstructura = IDEstructura
        End Sub
    End Class

    ''' <summary>
    ''' Imports characteristics for an article and for every line of its structure. It fetches the
    ''' structure lines through the stored procedure, then calls ImportarCaracteristicas for the
    ''' article itself and for each line, changing the fields of the same data object between calls.
    ''' </summary>
    <Task()> Public Shared Sub ImportarCaracteristicasArticulo(ByVal data As DataImportarCaracteristicasArticulo, ByVal services As ServiceProvider)
        Dim Consulta As String = "sp_EstructuraInformeMultiNivel"
        Dim cmd As DbCommand = AdminData.GetCommand()
        cmd.CommandText = Consulta
        cmd.CommandType = CommandType.StoredProcedure

        Dim btnCmd As DbParameter = cmd.CreateParameter
        btnCmd.ParameterName = "@pArticulo"
        btnCmd.Value = data.IDArticulo
        cmd.Parameters.Add(btnCmd)
        Dim btnCmd1 As DbParameter = cmd.CreateParameter
        btnCmd1.ParameterName = "@pEstructura"
        btnCmd1.Value = data.IDEstructura
        cmd.Parameters.Add(btnCmd1)

        ' Each returned row is read below only through its IDEstrComp, IDComponente and Nivel
        ' columns.
        Dim dtEstructura As DataTable = AdminData.Execute(cmd, ExecuteCommand.Search)
        'Para el Articulo
        data.IDComponente = data.IDArticulo
        ' The article itself is always imported, even when the procedure returns no rows or
        ' Nothing.
        ProcessServer.ExecuteTask(Of DataImportarCaracteristicasArticulo)(AddressOf ImportarCaracteristicas, data, services)
        If dtEstructura IsNot Nothing AndAlso dtEstructura.Rows.Count > 0 Then
            Dim drEstructura As DataRow
            ' The same data object is passed on every iteration. ImportarCaracteristicas has
            ' finished with the previous values by the time they are overwritten, because
            ' ExecuteTask is called in sequence.
            For Each drEstructura In dtEstructura.Rows
                data.IDEstrComp = drEstructura!IDEstrComp
                data.IDComponente = drEstructura!IDComponente
                data.Nivel = drEstructura!Nivel
                ProcessServer.ExecuteTask(Of DataImportarCaracteristicasArticulo)(AddressOf ImportarCaracteristicas, data, services)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Replaces the rows for one component at one structure position. It deletes the matching
    ''' stored rows, then builds new rows from the component's configured characteristics, taking
    ''' type data from the characteristic master. All new rows are saved in one Update.
    ''' </summary>
    <Task()> Public Shared Sub ImportarCaracteristicas(ByVal data As DataImportarCaracteristicasArticulo, ByVal services As ServiceProvider)
        ' A negative IDEstrComp or Nivel, or an empty component, skips the whole call, including
        ' the deletion.
        If data.IDEstrComp > -1 AndAlso Length(data.IDComponente) > 0 AndAlso data.Nivel > -1 Then
            Dim fltDatos As New Filter()
            fltDatos.Add(New StringFilterItem("IDComponente", data.IDComponente))
            fltDatos.Add(New NumberFilterItem("IDEstrComp", data.IDEstrComp))
            fltDatos.Add(New NumberFilterItem("Nivel", data.Nivel))
            fltDatos.Add(New StringFilterItem("IDEstructura", data.IDEstructura))
            Dim bEstrComp As New CfgEstructuraCaracteristica()
            ' Existing rows for this component, IDEstrComp, Nivel and structure are deleted first, so a
            ' repeated import replaces the characteristics rather than adding duplicates.
            Dim TablaEstructura As DataTable = bEstrComp.Filter(fltDatos)
            ' The deletion happens even when the component turns out to have no configured
            ' characteristics. Such a component ends with no rows for this position after the
            ' import.
            If Not IsNothing(TablaEstructura) AndAlso TablaEstructura.Rows.Count > RowsCount.None Then
                bEstrComp.Delete(TablaEstructura)
            End If
            ' The filter object is reused. After clearing, it matches IDArticulo to the component,
            ' so each component takes the characteristics configured for itself rather than those
            ' of the top article.
            fltDatos.Clear()
            fltDatos.Add(New StringFilterItem("IDArticulo", data.IDComponente))
            Dim bConfg As New CfgArticuloCaractConfg
            'Obtiene las características del artículo padre a importar
            Dim dtCaracteristicasConfg As DataTable = bConfg.Filter(fltDatos)
            Dim bcaract As New Caracteristica
            'Comprueba que existan características
            If Not IsNothing(dtCaracteristicasConfg) AndAlso dtCaracteristicasConfg.Rows.Count > RowsCount.None Then
                ' AddNew provides an empty table with the entity's schema. It is requested only
                ' when at least one configured characteristic exists.
                Dim nTable As DataTable = bEstrComp.AddNew
                Dim dtCaracteristicas As DataTable
                For Each drCaracteristica As DataRow In dtCaracteristicasConfg.Rows
                    'Si existe la caracterísitca, se importan los datos
                    dtCaracteristicas = bcaract.SelOnPrimaryKey(drCaracteristica.Item("IDCaracteristica"))
                    ' A configured characteristic with no master record is skipped without error.
                    ' Type columns come from the master record, while limits and defaults come
                    ' from the configuration row.
                    If Not IsNothing(dtCaracteristicas) AndAlso dtCaracteristicas.Rows.Count > RowsCount.None Then
                        Dim drCaracteristicaNew As DataRow
                        drCaracteristicaNew = nTable.NewRow
                        ' The key is set here, so the row reaches Update already keyed.
                        drCaracteristicaNew.Item("IDEstrCaracteristica") = AdminData.GetAutoNumeric
                        drCaracteristicaNew.Item("IDEstrComp") = data.IDEstrComp
                        drCaracteristicaNew.Item("IDComponente") = data.IDComponente
                        drCaracteristicaNew.Item("Nivel") = data.Nivel
                        drCaracteristicaNew.Item("IDCaracteristica") = dtCaracteristicas.Rows(0).Item("IDCaracteristica")
                        drCaracteristicaNew.Item("IDCaracteristicaPadre") = dtCaracteristicas.Rows(0).Item("IDCaracteristicaPadre")
                        drCaracteristicaNew.Item("CaracteristicaPadreInversa") = dtCaracteristicas.Rows(0).Item("CaracteristicaPadreInversa")
                        drCaracteristicaNew.Item("TipoDato") = dtCaracteristicas.Rows(0).Item("TipoDato")
                        drCaracteristicaNew.Item("TipoValor") = dtCaracteristicas.Rows(0).Item("TipoValor")
                        drCaracteristicaNew.Item("TipoCaracteristica") = dtCaracteristicas.Rows(0).Item("TipoCaracteristica")
                        drCaracteristicaNew.Item("IDFormula") = dtCaracteristicas.Rows(0).Item("IDFormula")
                        ' IDPadre is always the top article from the parameter, not the component.
                        ' This ties every row of one import run to the article that started it.
                        drCaracteristicaNew.Item("IDPadre") = data.IDArticulo
                        drCaracteristicaNew.Item("IDEstructura") = data.IDEstructura
                        ' Empty configuration values are not copied, and the column keeps the
                        ' value NewRow gave it. SignificativaArticulo is the exception and is
                        ' copied as it comes.
                        If Length(drCaracteristica.Item("ValorMin")) > 0 Then drCaracteristicaNew.Item("ValorMin") = drCaracteristica.Item("ValorMin")
                        If Length(drCaracteristica.Item("ValorMax")) > 0 Then drCaracteristicaNew.Item("ValorMax") = drCaracteristica.Item("ValorMax")
                        If Length(drCaracteristica.Item("ValorPredeterminado")) > 0 Then drCaracteristicaNew.Item("ValorPredeterminado") = drCaracteristica.Item("ValorPredeterminado")
                        If Length(drCaracteristica.Item("OrdenAplicacion")) > 0 Then drCaracteristicaNew.Item("OrdenAplicacion") = drCaracteristica.Item("OrdenAplicacion")
                        drCaracteristicaNew.Item("SignificativaArticulo") = drCaracteristica.Item("SignificativaArticulo")
                        nTable.Rows.Add(drCaracteristicaNew)
                    End If
                Next
                ' Saved once per component. When no configured characteristic had a master record,
                ' the table is saved with no rows.
                bEstrComp.Update(nTable)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies pending line changes from dtSource to the stored rows. Insert lines become new rows;
    ''' Delete and Update lines act on the stored rows that match the line's keys. All results go
    ''' into one table that is saved at the end.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarEstructuraCaracteristica(ByVal dtSource As DataTable, ByVal services As ServiceProvider)
        If Not dtSource Is Nothing AndAlso dtSource.Rows.Count > RowsCount.None Then
            Dim fltAConf As New Filter
            Dim fltCaract As New Filter
            Dim bconst As New CfgArticuloCaractConfg
            Dim bCaract As New Caracteristica
            Dim bCfgEstructuraCaracteristica As New CfgEstructuraCaracteristica
            Dim fltEstrAConf As New Filter
            'Obtiene las características a actualizar
            Dim lstCaracteristicas As List(Of DataRow) = (From dr As DataRow In dtSource.AsEnumerable() Where CBool(IIf((dr.IsNull("Actualizar") = False AndAlso dr.Item("Actualizar") = True), True, False)) Select dr).ToList
            Dim nTable As DataTable
            ' nTable is created lazily. The first insert makes it with AddNew; the first update or
            ' delete match makes it as a clone of the filter result. It stays Nothing when no line
            ' produces a row.
            If Not lstCaracteristicas Is Nothing AndAlso lstCaracteristicas.Count > RowsCount.None Then
                For Each drAcarConst As DataRow In lstCaracteristicas
                    fltCaract.Clear()
                    fltCaract.Add(New StringFilterItem("IDCaracteristica", drAcarConst.Item("IDCaracteristica")))
                    fltEstrAConf.Clear()
                    ' Insertar builds a new row. Every other TipoAccion value looks up the
                    ' matching stored rows and handles Delete and Update in the inner Select.
                    Select Case CType(drAcarConst.Item("TipoAccion"), TipoAccion)
                        Case Business.BusinessEnum.TipoAccion.Insertar
                            'Comprueba que no exista, y si no existe lo guarda en memoria para luego actualizarlo
                            If Not ProcessServer.ExecuteTask(Of DataRow, Boolean)(AddressOf ExisteCaracteristica, drAcarConst, services) Then
                                If IsNothing(nTable) Then
                                    nTable = bCfgEstructuraCaracteristica.AddNew
                                End If
                                Dim drNRow As DataRow
                                drNRow = nTable.NewRow
                                drNRow.Item("IDEstrCaracteristica") = AdminData.GetAutoNumeric
                                drNRow.Item("IDEstrComp") = drAcarConst.Item("IDEstrComp")
                                drNRow.Item("IDEstructura") = drAcarConst.Item("IDEstructura")
                                drNRow.Item("IDPadre") = drAcarConst.Item("IDArticulo")
                                ' An empty IDComponente makes the article serve as the component.
                                ' The same fallback appears in the other branch and in
                                ' ExisteCaracteristica, so all three build the same key.
                                If Length(drAcarConst.Item("IDComponente")) > 0 Then
                                    drNRow.Item("IDComponente") = drAcarConst.Item("IDComponente")
                                    drNRow.Item("Nivel") = drAcarConst.Item("Nivel")
                                Else
                                    drNRow.Item("IDComponente") = drAcarConst.Item("IDArticulo")
                                    drNRow.Item("Nivel") = drAcarConst.Item("Nivel")
                                End If
                                drNRow.Item("IDCaracteristica") = drAcarConst.Item("IDCaracteristica")
                                Dim dtCaract As DataTable
                                ' When the characteristic is not found, the type columns are left
                                ' unset, but the row is still added.
                                dtCaract = bCaract.Filter(fltCaract)
                                If Not IsNothing(dtCaract) AndAlso dtCaract.Rows.Count > RowsCount.None Then
                                    drNRow.Item("TipoDato") = dtCaract.Rows(0).Item("TipoDato")
                                    drNRow.Item("TipoValor") = dtCaract.Rows(0).Item("TipoValor")
                                    drNRow.Item("IDCaracteristicaPadre") = dtCaract.Rows(0).Item("IDCaracteristicaPadre")
                                    drNRow.Item("CaracteristicaPadreInversa") = dtCaract.Rows(0).Item("CaracteristicaPadreInversa")
                                    drNRow.Item("TipoCaracteristica") = dtCaract.Rows(0).Item("TipoCaracteristica")
                                    drNRow.Item("IDFormula") = dtCaract.Rows(0).Item("IDFormula")
                                End If
                                fltAConf.Clear()
                                fltAConf.Add(New StringFilterItem("IDArticulo", drNRow.Item("IDComponente")))
                                ' fltCaract is nested in fltAConf, so the configuration lookup
                                ' must match both the article and the characteristic. Only the
                                ' first matching row supplies values.
                                fltAConf.Add(fltCaract)
                                Dim dtACaractConfg As DataTable
                                dtACaractConfg = bconst.Filter(fltAConf)
                                If Not IsNothing(dtACaractConfg) AndAlso dtACaractConfg.Rows.Count > RowsCount.None Then
                                    drNRow.Item("ValorMin") = dtACaractConfg.Rows(0).Item("ValorMin")
                                    drNRow.Item("ValorMax") = dtACaractConfg.Rows(0).Item("ValorMax")
                                    drNRow.Item("ValorPredeterminado") = dtACaractConfg.Rows(0).Item("ValorPredeterminado")
                                    drNRow.Item("OrdenAplicacion") = dtACaractConfg.Rows(0).Item("OrdenAplicacion")
                                    drNRow.Item("SignificativaArticulo") = dtACaractConfg.Rows(0).Item("SignificativaArticulo")
                                End If
                                nTable.Rows.Add(drNRow)
                            End If
                        ' Looks up stored rows by the same five keys that ExisteCaracteristica
                        ' uses: IDEstrComp, component, characteristic, structure and Nivel.
                        Case Else
                            fltEstrAConf.Add(New NumberFilterItem("IDEstrComp", drAcarConst.Item("IDEstrComp")))
                            If Length(drAcarConst.Item("IDComponente")) > 0 Then
                                fltEstrAConf.Add(New StringFilterItem("IDComponente", drAcarConst.Item("IDComponente")))
                            Else
                                fltEstrAConf.Add(New StringFilterItem("IDComponente", drAcarConst.Item("IDArticulo")))
                            End If
                            fltEstrAConf.Add(New StringFilterItem("IDCaracteristica", drAcarConst.Item("IDCaracteristica")))
                            fltEstrAConf.Add(New StringFilterItem("IDEstructura", drAcarConst.Item("IDEstructura")))
                            fltEstrAConf.Add(New NumberFilterItem("Nivel", drAcarConst.Item("Nivel")))
                            Dim dtEAcarConst As DataTable
                            dtEAcarConst = bCfgEstructuraCaracteristica.Filter(fltEstrAConf)
                            If Not IsNothing(dtEAcarConst) AndAlso dtEAcarConst.Rows.Count > RowsCount.None Then
                                Dim drAcar As DataRow
                                ' Select() returns an array snapshot, so deleting rows inside the
                                ' loop does not disturb the iteration.
                                For Each drAcar In dtEAcarConst.Select
                                    Select Case CInt(drAcarConst.Item("TipoAccion"))
                                        ' Delete only marks the row as deleted. The import below
                                        ' keeps that state, so the row is removed when nTable is
                                        ' saved.
                                        Case Business.BusinessEnum.TipoAccion.Delete
                                            drAcar.Delete()

                                        ' Refreshes the limits, default, order and significance
                                        ' from the current configuration. With no configuration
                                        ' row, the stored row is imported unchanged.
                                        Case Business.BusinessEnum.TipoAccion.Update
                                            fltAConf.Clear()
                                            If Length(drAcarConst.Item("IDComponente")) > 0 Then
                                                fltAConf.Add(New StringFilterItem("IDArticulo", drAcarConst.Item("IDComponente")))
                                            Else
                                                fltAConf.Add(New StringFilterItem("IDArticulo", drAcarConst.Item("IDArticulo")))
                                            End If
                                            fltAConf.Add(fltCaract)
                                            Dim dtACaractConfg As DataTable
                                            dtACaractConfg = bconst.Filter(fltAConf)
                                            If Not IsNothing(dtACaractConfg) AndAlso dtACaractConfg.Rows.Count > RowsCount.None Then
                                                drAcar.Item("ValorMin") = dtACaractConfg.Rows(0).Item("ValorMin")
                                                drAcar.Item("ValorMax") = dtACaractConfg.Rows(0).Item("ValorMax")
                                                drAcar.Item("ValorPredeterminado") = dtACaractConfg.Rows(0).Item("ValorPredeterminado")
                                                drAcar.Item("OrdenAplicacion") = dtACaractConfg.Rows(0).Item("OrdenAplicacion")
                                                drAcar.Item("SignificativaArticulo") = dtACaractConfg.Rows(0).Item("SignificativaArticulo")
                                            End If
                                    End Select
                                    ' Rows matched under any TipoAccion other than Delete or
                                    ' Update are also imported, without changes.
                                    If IsNothing(nTable) Then
                                        nTable = dtEAcarConst.Clone
                                    End If
                                    ' ImportRow copies both the values and the row state. Deleted
                                    ' and modified rows therefore keep their state in the combined
                                    ' table, alongside any inserted rows.
                                    nTable.ImportRow(drAcar)
                                Next
                            End If
                    End Select
                Next
                ' One save covers every processed line. nTable is Nothing here when no line
                ' produced a row, for example when every line was an insert that already existed.
                UpdateTable(nTable)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports whether a stored row already has the line's five keys. An empty IDComponente is
    ''' replaced by IDArticulo, the same way the update task does it.
    ''' </summary>
    <Task()> Public Shared Function ExisteCaracteristica(ByVal drLineaActualizar As DataRow, ByVal services As ServiceProvider) As Boolean
        Dim fltCaract As New Filter
        fltCaract.Add(New NumberFilterItem("IDEstrComp", drLineaActualizar.Item("IDEstrComp")))
        If Length(drLineaActualizar.Item("IDComponente")) > 0 Then
            fltCaract.Add(New StringFilterItem("IDComponente", drLineaActualizar.Item("IDComponente")))
        Else
            fltCaract.Add(New StringFilterItem("IDComponente", drLineaActualizar.Item("IDArticulo")))
        End If
        fltCaract.Add(New StringFilterItem("IDCaracteristica", drLineaActualizar.Item("IDCaracteristica")))
        fltCaract.Add(New StringFilterItem("IDEstructura", drLineaActualizar.Item("IDEstructura")))
        fltCaract.Add(New NumberFilterItem("Nivel", drLineaActualizar.Item("Nivel")))
        Dim dtAcart As DataTable = New CfgEstructuraCaracteristica().Filter(fltCaract)
        ' True when at least one stored row matches, and False when the filter returns Nothing or
        ' no rows.
        Return (Not IsNothing(dtAcart) AndAlso dtAcart.Rows.Count > Engine.RowsCount.None)
    End Function
End Class
