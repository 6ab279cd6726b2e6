' Lets the user compare articles of an origin añada with the codes computed for a destination
' añada, then recode them or copy them into the destination añada. A query runs the article
' explosion through a progress window, filters the result in memory by the Correcto and Existe
' combos, and binds it to a checkable grid. The form actions and grid actions send grid rows to
' the business tasks. Those rows are either the whole grid, the current article's rows or the
' checked rows, and the tasks are recoding and añada copy. The check events share two fields so
' that checking one row checks every row of the same article, unless any of that article's rows is
' incorrect. Option Compare Text makes every String comparison in this class case-insensitive,
' including the IDArticulo and IDComponente matches below.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Bodega.BdgAnada
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine

#End Region

Public Class BdgCIAltaArticulo
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region "Variables Miembro"

    ''' <summary>
    ''' Set to True when a check-all starts and to False when any other bulk check action starts or
    ''' an uncheck-all completes. A finished check-all leaves it True. While True, CheckingRecord
    ''' vetoes rows and RecordChecked skips the per-article propagation.
    ''' </summary>
    Protected MBlnCheckAll As Boolean = False
    ''' <summary>
    ''' IDArticulo of the row whose check cell the user began to edit, set in Grid_EditingCell.
    ''' RecordChecked empties it before calling CheckRecord or UnCheckRecord itself, so those nested
    ''' check events no longer match it and do not propagate again.
    ''' </summary>
    Protected MIDArticuloCheck As String = String.Empty

#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New()

        'Llamada necesaria en el Windows Form Diseñador.
        InitializeComponent()

        'Añada el código de inicialización después de llamar a InitializeComponent

    End Sub

#End Region

#Region "Métodos de soporte a la carga"

    ''' <summary>
    ''' Both combos start at None, which QueryExecuting reads as "no filter" for that column.
    ''' </summary>
    Private Sub LoadEnums()
        CmbCorrecto.DataSource = EnumData.EnumView("enumboolean")
        CmbCorrecto.Value = Business.BusinessEnum.enumBoolean.enumBooleanNone

        CmbExiste.DataSource = EnumData.EnumView("enumboolean")
        CmbExiste.Value = Business.BusinessEnum.enumBoolean.enumBooleanNone

        AdvCodifAnada.Focus()
    End Sub

    Private Sub LoadFormActions()
        FormActions.Add("Rehacer Codificación", AddressOf AccionRehacerCodificacion, ExpertisApp.GetIcon("branch_find.ico"))
        FormActions.Add("Abrir Mantenimiento Codificación", AddressOf AccionAbrirMantenimientoCodificacion, ExpertisApp.GetIcon("BarCode.ico"))
        AddSeparator()
        FormActions.Add("Copiar Añada", AddressOf AccionCopiarAnada, ExpertisApp.GetIcon("branch_element_new.ico"))
    End Sub

    Private Sub AccionAbrirMantenimientoCodificacion()
        ExpertisApp.OpenForm("MNTOCODART")
    End Sub

    ''' <summary>
    ''' Wrapped by the LanzarExplosion delegate so the progress window can run the explosion and
    ''' hand back its DataTable.
    ''' </summary>
    Private Function AccionExplosionGrid(ByVal data As DataGetExpArt) As DataTable
        Return ExpertisApp.ExecuteTask(Of BdgAnada.DataGetExpArt, DataTable)(AddressOf BdgAnada.GetExplosionArticulos, data)
    End Function

    ''' <summary>
    ''' Recodes every row currently in the grid and requires the destination añada. The progress
    ''' window runs RehacerCodificacion, which swaps the grid source itself, so nothing is read back
    ''' from Start here.
    ''' </summary>
    Private Sub AccionRehacerCodificacion()
        If Length(AdvCodifAnada.Value) > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea rehacer la codificación de los artículos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                Dim pantalla As Application.ERP.CommonClasses.FrmProgresoProceso

                Dim Msg As String = "Codificando artículos, el proceso tardará unos minutos."
                Dim Titulo As String = "Lanzando Codificación Artículos"

                pantalla = New Application.ERP.CommonClasses.FrmProgresoProceso
                pantalla.Start(AddressOf RehacerCodificacion, Msg, Titulo)

                Me.UnCheckAllRecords()
                Me.Cursor = Cursors.Default
            End If
        Else
            ExpertisApp.GenerateMessage("La Añada de destino es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub RehacerCodificacion()
        ' The whole grid table goes out with the destination añada, and the returned table becomes
        ' the new grid source as it comes back.
        Dim DataEnv As New DataCheckCodif(CType(Grid.DataSource, DataTable), AdvCodifAnada.Value)
        Grid.DataSource = ExpertisApp.ExecuteTask(Of DataCheckCodif, DataTable)(AddressOf BdgAnada.CheckCodifArticulos, DataEnv)
    End Sub

    ''' <summary>
    ''' Recodes only the current row's article. Every grid row with that IDArticulo is sent, but
    ''' only the current row is refreshed from the result, matched on IDArticulo plus IDComponente.
    ''' The other rows of that article keep their displayed values.
    ''' </summary>
    Private Sub AccionRehacerCodificacionArticulo()
        If Length(AdvCodifAnada.Value) > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea rehacer la codificación del Artículo seleccionado?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                Dim DrGrid() As DataRow
                ' Clone copies the columns without rows, so each ItemArray added below fits the
                ' schema.
                Dim DtDatosAProcesar As DataTable = CType(Grid.DataSource, DataTable).Clone

                'Seleccionamos todas las líneas del mismo artículo, que van a ser recodificadas
                DrGrid = CType(Grid.DataSource, DataTable).Select("IDArticulo = '" & Grid.GetRow.Cells("IDArticulo").Value & "'")
                If DrGrid.Length > 0 Then
                    For Each Dr As DataRow In DrGrid
                        DtDatosAProcesar.Rows.Add(Dr.ItemArray)
                    Next
                End If

                Dim Msg As String = "Codificando artículo seleccionado, el proceso tardará unos minutos."
                Dim Titulo As String = "Lanzando Codificación Artículo"

                Dim pantalla As New Application.ERP.CommonClasses.FrmProgresoProceso
                Dim task As New LanzarRecodifArticulo(AddressOf RehacerCodificacionArticulo)
                ' The object array carries the rows and the añada in the same order as the
                ' LanzarRecodifArticulo parameters.
                Dim DtRes As DataTable = CType(pantalla.Start(task, New Object() {DtDatosAProcesar, AdvCodifAnada.Value}, Msg, Titulo), DataTable)

                'Buscamos el registro recodificado para actualizar los datos en el grid
                DrGrid = DtRes.Select("IDArticulo = '" & Grid.GetRow.Cells("IDArticulo").Value & "' AND IDComponente = '" & Grid.GetRow.Cells("IDComponente").Value & "'")
                If DrGrid.Length > 0 Then
                    Grid.SetValue("NuevoCodigo", DrGrid(0).Item("NuevoCodigo"))
                    Grid.SetValue("NuevoDescCodigo", DrGrid(0).Item("NuevoDescCodigo"))
                    Grid.SetValue("Existe", DrGrid(0).Item("Existe"))
                    Grid.SetValue("Correcto", DrGrid(0).Item("Correcto"))
                    ' Nz turns a null error into an empty string, so the Length test in
                    ' Grid_FormattingRow shows no error icon for that row.
                    Grid.SetValue("Error", Nz(DrGrid(0).Item("Error"), String.Empty))

                    ' The copied values become the row's current state without leaving pending
                    ' changes, and the form is then flagged Modified.
                    CType(Grid.DataSource, DataTable).AcceptChanges()
                End If

                Me.RecordsState = RecordsState.Modified
                Me.UnCheckAllRecords()

                Me.Cursor = Cursors.Default
            End If
        Else
            ExpertisApp.GenerateMessage("La Añada de destino es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Delegate Function LanzarRecodifArticulo(ByVal DtGrid As DataTable, ByVal IDAnada As String) As DataTable
    Private Function RehacerCodificacionArticulo(ByVal DtGrid As DataTable, ByVal IDAnada As String) As DataTable
        Dim DataEnv As New DataCheckCodif(DtGrid, IDAnada)

        Return ExpertisApp.ExecuteTask(Of DataCheckCodif, DataTable)(AddressOf BdgAnada.CheckCodifArticulos, DataEnv)
    End Function

    ''' <summary>
    ''' Runs only with at least one checked row, a destination añada, a confirmation and an OK from
    ''' the copy options dialog. Afterwards the checks are cleared and the query is re-run through
    ''' ExecuteQuery, which raises QueryExecuting again so the grid shows the new state.
    ''' </summary>
    Private Sub AccionCopiarAnada()
        If Grid.CheckedRecordsCount > 0 Then
            If Length(AdvCodifAnada.Value) > 0 Then
                If ExpertisApp.GenerateMessage("¿Desear lanzar el proceso de copiado de Añada con los datos actuales?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    'Pedimos las carácteristicas que hay que copiar
                    Dim OpFiltro As New Application.ERP.Articulos.FrmCopiaArticulo
                    OpFiltro.CopiaCaract = True
                    If OpFiltro.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim OpcionesCopia As Business.Negocio.Articulo.InfoCopiaArticulo = OpFiltro.DatosACopiar

                        Me.Cursor = Cursors.WaitCursor
                        Dim Msg As String = "Procesando copiado de añada, el proceso tardará unos minutos."
                        Dim Titulo As String = "Lanzando Copiado de Añada"

                        Dim pantalla As New Application.ERP.CommonClasses.FrmProgresoProceso
                        Dim task As New LanzarCopiarAnada(AddressOf CopiarAnada)
                        Dim LogProcess As Business.General.LogProcess

                        LogProcess = CType(pantalla.Start(task, New Object() {Grid.CheckedRecords, OpcionesCopia}, Msg, Titulo), Business.General.LogProcess)

                        ' The last argument is True only when the copy task returned a log.
                        Application.ERP.CommonClasses.CommonMembers.TratarLog(LogProcess, Business.BusinessEnum.enumTipoDocumentoCreado.PedidoClienteWBC, IIf(Not LogProcess Is Nothing, True, False))

                        Me.UnCheckAllRecords()
                        Me.ExecuteQuery.InvokeOnClick()

                        Me.Cursor = Cursors.Default
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("La Añada de destino es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No se ha seleccionado ningún registro.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' List.Find takes a one-argument predicate, so the IDComponente being searched for is passed
    ''' to FindElem through this field.
    ''' </summary>
    Private MIDElem As String = String.Empty
    Private Function FindElem(ByVal Elem As DataCopiarAnada) As Boolean
        Return MIDElem = Elem.IDArticuloOrigen
    End Function

    Private Delegate Function LanzarCopiarAnada(ByVal DtChecks As DataTable, ByVal OpcionesCopia As Business.Negocio.Articulo.InfoCopiaArticulo) As Business.General.LogProcess
    ''' <summary>
    ''' Builds one DataCopiarAnada per distinct component. The component is taken from the grid rows
    ''' with Correcto = 1 of each checked article, walked in descending Orden. For example, checked
    ''' rows A/X, A/Y and B/Y produce the items X and Y, both from article A's first pass. The later
    ''' passes find them already listed, so the first occurrence's NuevoCodigo and description win.
    ''' </summary>
    Private Function CopiarAnada(ByVal DtChecks As DataTable, ByVal OpcionesCopia As Business.Negocio.Articulo.InfoCopiaArticulo) As Business.General.LogProcess
        Dim DrGrid() As DataRow
        Dim ListAnadasDestino As New List(Of DataCopiarAnada)
        Dim DatCopiarAnada As DataCopiarAnada
        Dim DtGrid As DataTable = CType(Grid.DataSource, DataTable)
        Dim LogProc As Business.General.LogProcess

        ' Any row filter on the grid table's default view is cleared before the table is searched
        ' below.
        DtGrid.DefaultView.RowFilter = String.Empty

        ' Several checked rows may belong to the same article, so the same article can be
        ' processed more than once. The Find check keeps the list free of duplicates.
        For Each DrChecked As DataRow In DtChecks.Select(String.Empty, "ORDEN DESC")
            'Filtramos por el Artículo 
            DrGrid = DtGrid.Select("IDArticulo = '" & DrChecked.Item("IDArticulo") & "' AND Correcto = 1", "Orden DESC")

            If DrGrid.Length > 0 Then
                'Recorremos las lineas del grid, a los artículos seleccionados
                For Each Dr As DataRow In DrGrid
                    MIDElem = CStr(Dr.Item("IDComponente"))
                    DatCopiarAnada = ListAnadasDestino.Find(AddressOf FindElem)

                    If DatCopiarAnada Is Nothing Then
                        DatCopiarAnada = New DataCopiarAnada
                        DatCopiarAnada.IDArticuloOrigen = CStr(Dr.Item("IDComponente"))
                        DatCopiarAnada.IDArticuloNew = CStr(Dr.Item("NuevoCodigo"))
                        DatCopiarAnada.DescArticulo = CStr(Dr.Item("NuevoDescCodigo"))
                        DatCopiarAnada.AnadaDestino = AdvCodifAnada.Value
                        DatCopiarAnada.OpcionesCopia = OpcionesCopia
                        ListAnadasDestino.Add(DatCopiarAnada)
                    End If
                Next
            End If
        Next

        'Lanzamo la tarea que realizará el proceso
        LogProc = ExpertisApp.ExecuteTask(Of List(Of DataCopiarAnada), Business.General.LogProcess)(AddressOf BdgAnada.CopiarAnada, ListAnadasDestino)
        Return LogProc
    End Function

    Private Sub LoadGridActions()
        ' The command captions double as keys. Grid_MouseUp looks up "Abrir Artículo Codificado"
        ' by this exact text.
        Grid.Actions.Add("Recodificar Artículo", AddressOf AccionRehacerCodificacionArticulo, ExpertisApp.GetIcon("branch_find.ico"))
        Grid.AddSeparator()
        Grid.Actions.Add("Abrir Artículo Origen", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add("Abrir Artículo Codificado", AddressOf AccionAbrirArticuloCodificado, ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add("Abrir Codificación", AddressOf AccionAbrirCodificacion, ExpertisApp.GetIcon("BarCode.ico"))
    End Sub

    Private Sub AccionAbrirArticulo()
        ' IDComponente is the row's source article, while AccionAbrirArticuloCodificado opens
        ' NuevoCodigo instead.
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDComponente")))
    End Sub

    Private Sub AccionAbrirArticuloCodificado()
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("NuevoCodigo")))
    End Sub

    Private Sub AccionAbrirCodificacion()
        ' Rows without an IDCodigo open nothing.
        If Length(Grid.GetValue("IDCodigo")) > 0 Then
            ExpertisApp.OpenForm("MNTOCODART", New FilterItem("IDCodigo", FilterOperator.Equal, Grid.GetValue("IDCodigo")))
        End If
    End Sub

#End Region

#Region "Eventos del formulario"

    Private Sub BdgCIAltaArticulo_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        'Inicializamos los combos a valor ALL
        CmbCorrecto.Value = Business.BusinessEnum.enumBoolean.enumBooleanNone
        CmbExiste.Value = Business.BusinessEnum.enumBoolean.enumBooleanNone
    End Sub

    Private Sub BdgCIAltaArticulo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The enums, form actions and grid actions are loaded once, when the form loads.
        LoadEnums()
        LoadFormActions()
        LoadGridActions()
    End Sub

#End Region

#Region "Eventos del Grid"

    Private Delegate Function LanzarExplosion(ByVal Data As BdgAnada.DataGetExpArt) As DataTable

    ''' <summary>
    ''' Cancels the query unless both the destination añada and the origin añada are set. Otherwise
    ''' the optional filters are copied into the request only when filled, the explosion runs in the
    ''' progress window, and the Correcto and Existe combos are applied to the returned rows in
    ''' memory.
    ''' </summary>
    Private Sub BdgCIAltaArticulo_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Not (Length(AdvCodifAnada.Value) > 0 AndAlso Length(AdvAnada.Value) > 0) Then
            ExpertisApp.GenerateMessage("Debe establecer la añada de destino y la añada de origen de filtrado.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True

            Exit Sub
        End If

        If Length(AdvCodifAnada.Value) > 0 AndAlso Length(AdvAnada.Value) > 0 Then
            'Llamamos a la explosión, la cual nos va a cargar un datable
            Dim Data As New DataGetExpArt
            Dim DtGrid As DataTable

            If Length(AdvAnada.Value) > 0 Then Data.IDAnada = AdvAnada.Value
            If Length(AdvArticulo.Value) > 0 Then Data.IDArticulo = AdvArticulo.Value
            If Length(AdvTipo.Value) > 0 Then Data.IDTipo = AdvTipo.Value
            If Length(AdvFamilia.Value) > 0 Then Data.IDFamilia = AdvFamilia.Value
            If Length(AdvSubFamilia.Value) > 0 Then Data.IDSubFamilia = AdvSubFamilia.Value
            Data.IDAnadaDestino = AdvCodifAnada.Value

            Me.Cursor = Cursors.WaitCursor
            Dim Msg As String = "La Explosión de Artículos se está realizando, el proceso tardará unos minutos."
            Dim Titulo As String = "Lanzando Explosión Artículos..."

            Dim pantalla As New Application.ERP.CommonClasses.FrmProgresoProceso
            Dim task As New LanzarExplosion(AddressOf AccionExplosionGrid)
            DtGrid = CType(pantalla.Start(task, New Object() {Data}, Msg, Titulo), DataTable)

            Dim Filter As String = String.Empty

            ' With only Correcto chosen the filter is "Correcto = <value>". With both chosen it
            ' becomes "Correcto = <value> AND Existe = <value>". With neither it stays empty, and
            ' Select then returns every row.
            If CmbCorrecto.Value <> enumBoolean.enumBooleanNone Then Filter = "Correcto = " & CmbCorrecto.Value
            If CmbExiste.Value <> enumBoolean.enumBooleanNone Then
                If Length(Filter) > 0 Then
                    Filter = Filter & " AND "
                End If
                Filter = Filter & "Existe = " & CmbExiste.Value
            End If

            ' CopyToDataTable throws on an empty row set, so when nothing matches the original
            ' table is cleared instead. That keeps its columns for the grid.
            Dim DtResult As DataRow() = DtGrid.Select(Filter)
            If DtResult.Length > 0 Then
                DtGrid = DtResult.CopyToDataTable
            Else
                DtGrid.Clear()
            End If

            ' The check column is added to the table before it is bound, and the edit events are
            ' attached to the newly bound table.
            Grid.AddCheckColumnToDataSource(DtGrid)
            Grid.DataSource = DtGrid
            BindEditEvents(DtGrid)

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Restricts the family lookup to the chosen tipo when there is one. The predefined filter is
    ''' forced even when no tipo is set.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        If Length(AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value)
        End If

        e.ForcePredefinedFilter = True
    End Sub

    ''' <summary>
    ''' The subfamily lookup is narrowed by tipo and family independently, so either, both or
    ''' neither condition can apply.
    ''' </summary>
    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubFamilia.SetPredefinedFilter
        If Length(AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value)
        End If

        If Length(AdvFamilia.Value) > 0 Then
            e.Filter.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Value)
        End If

        e.ForcePredefinedFilter = True
    End Sub

    ''' <summary>
    ''' Runs before a bulk check action and records whether it is a check-all.
    ''' </summary>
    Private Sub BdgCIAltaArticulo_CheckingAllRecord(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingAllEventArgs) Handles Me.CheckingAllRecord
        If e.CheckAction = CheckAction.CheckAll Then
            MBlnCheckAll = True
        Else
            MBlnCheckAll = False
        End If
    End Sub

    Private Sub BdgCIAltaArticulo_AllRecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AllCheckedEventArgs) Handles Me.AllRecordChecked
        If e.CheckAction = CheckAction.UnCheckAll Then
            MBlnCheckAll = False
        End If
    End Sub

    ''' <summary>
    ''' During a check-all, a row is vetoed if its own Existe is true. It is also vetoed if any row
    ''' of its article in the grid table has Correcto = 0. The result is that a check-all only
    ''' checks rows whose article is fully correct and whose own Existe is false.
    ''' </summary>
    Private Sub BdgCIAltaArticulo_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles Me.CheckingRecord
        If MBlnCheckAll Then
            If CType(e.Row.Cells("Existe").Value, Boolean) Then
                e.Cancel = True
            End If

            Dim DrGrid() As DataRow = CType(Grid.DataSource, DataTable).Select("IDArticulo = '" & e.Row.Cells("IDArticulo").Value & "' AND Correcto = 0")
            If DrGrid.Length > 0 Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a single row check made from the check cell, every row of the same article is selected
    ''' with FindAll. If all of those rows are Correcto, the clicked state is applied to them
    ''' through CheckRecord or UnCheckRecord. If any is incorrect, UnCheckRecord is called instead.
    ''' The selection is then cleared and the current column moved to NuevoCodigo.
    ''' </summary>
    Private Sub BdgCIAltaArticulo_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs) Handles Me.RecordChecked
        'Si es cuando hacemos un check individual todo, no es CheckAll
        If Not MBlnCheckAll Then
            If MIDArticuloCheck = e.Row.DataRow("IDArticulo") Then
                Dim FilterCondition As New Janus.Windows.GridEX.GridEXFilterCondition

                FilterCondition.AddCondition()
                FilterCondition.Conditions(0).Column = Grid.Columns("IDArticulo")
                FilterCondition.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
                FilterCondition.Conditions(0).Value1 = e.Row.DataRow("IDArticulo")

                ' Emptied before CheckRecord or UnCheckRecord run, so the check events they raise
                ' no longer match and do not repeat this block.
                MIDArticuloCheck = String.Empty

                Grid.FindAll(FilterCondition)

                Dim TieneIncorrectos As Boolean = False
                For Each item As Janus.Windows.GridEX.GridEXSelectedItem In Grid.SelectedItems
                    ' The Correcto cell value is used directly as a Boolean, and the first false
                    ' value stops the scan.
                    If Not item.GetRow.Cells("Correcto").Value Then
                        TieneIncorrectos = True
                        Exit For
                    End If
                Next

                If Not TieneIncorrectos Then
                    If e.CheckState = CheckStates.Checked Then
                        Grid.CheckRecord()
                    Else
                        Grid.UnCheckRecord()
                    End If
                Else
                    Grid.UnCheckRecord()
                End If

                Grid.SelectedItems.Clear()
                Grid.CurrentColumn = Grid.Columns("NuevoCodigo")
            End If
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' Only starting to edit the check column arms the per-article propagation in
        ' RecordChecked.
        Select Case Grid.Columns(e.Column.Index).Key
            Case "Expertis.Check"
                MIDArticuloCheck = Grid.GetValue("IDArticulo")
        End Select
    End Sub

    ''' <summary>
    ''' Both new-code columns get FMTNuevoCol first. A row that is not Correcto and has a new code
    ''' then gets FMTIncorrecto on the code alone if the code contains "?", or FMTCodIguales on both
    ''' columns if it does not. Rows with an empty new code keep the base style.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        e.Row.Cells("NuevoCodigo").FormatStyle = Grid.FormatStyles("FMTNuevoCol")
        e.Row.Cells("NuevoDescCodigo").FormatStyle = Grid.FormatStyles("FMTNuevoCol")

        'Sólo coloreamos el nuevo código
        If Not e.Row.Cells("Correcto").Value Then
            If Length(e.Row.Cells("NuevoCodigo").Value) > 0 Then
                If CStr(e.Row.Cells("NuevoCodigo").Value).Contains("?") Then
                    e.Row.Cells("NuevoCodigo").FormatStyle = Grid.FormatStyles("FMTIncorrecto")
                Else
                    e.Row.Cells("NuevoCodigo").FormatStyle = Grid.FormatStyles("FMTCodIguales")
                    e.Row.Cells("NuevoDescCodigo").FormatStyle = Grid.FormatStyles("FMTCodIguales")
                End If
            End If
        End If

        ' Any non-empty error text shows image 0 in the Error cell, and clicking that cell opens
        ' the full text in Grid_Click.
        If Length(e.Row.Cells("Error").Value) > 0 Then
            e.Row.Cells("Error").ImageIndex = 0
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' Only a click inside a cell of the Error column that holds text opens the read-only text
        ' window.
        If Grid.HitTest = Janus.Windows.GridEX.GridArea.Cell Then
            Dim Col As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint
            Dim ColKey As String = Col.Key
            Select Case ColKey
                Case "Error"
                    If Length(Grid.GetValue("Error")) > 0 Then
                        Dim Form As New Application.ERP.CommonClasses.FormularioTexto
                        Form.SoloLectura = True
                        Form.CrearObservaciones = False
                        Form.Texto = CStr(Grid.GetValue("Error"))
                        Form.ShowDialog()
                    End If
            End Select
        End If
    End Sub

    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        ' On right-click, "Abrir Artículo Codificado" is shown only when the current row's Existe
        ' is true, so it is hidden when the coded article does not exist.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CType(Grid.GetValue("Existe"), Boolean) Then
                Grid.UiCommandManager1.Commands("Abrir Artículo Codificado").Visible = Janus.Windows.UI.InheritableBoolean.True
            Else
                Grid.UiCommandManager1.Commands("Abrir Artículo Codificado").Visible = Janus.Windows.UI.InheritableBoolean.False
            End If
        End If
    End Sub

#End Region

End Class
