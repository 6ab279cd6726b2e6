' Windows form that lists the lots attached to a production order's component lines and lets the
' user assign, return or unassign them in bulk. On load it reads the default warehouse, adds three
' toolbar actions and, when opened with parameters, fills the order header and runs the query at
' once. Each action follows one pattern: take the checked grid rows, narrow them with a filter,
' ask for confirmation if some were dropped, build the input, run a business task through
' ExpertisApp.ExecuteTask, then uncheck everything and re-query so the grid shows the new state.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.Produccion.OrdenEstructuraLote

Public Class CIOrdenEstructuraLotes

    ''' <summary>
    ''' Default warehouse, read once on load and passed to every lot-assignment dialog.
    ''' </summary>
    Dim mIDAlmacen As String = String.Empty

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        ntxSecuencia.Value = System.DBNull.Value

    End Sub

    Private Sub CIOrdenEstructuraLotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Read before LoadParams, because LoadParams can trigger a query and the assign action
        ' needs this value.
        mIDAlmacen = (New Business.General.Parametro()).AlmacenPredeterminado()

        LoadToolbarActions()
        LoadParams()
    End Sub

    Private Sub LoadToolbarActions()

        Me.FormActions.Add("Asignar Lotes a OF", New ActionProcedure(AddressOf AccionAsignarLotes), ExpertisApp.GetIcon("cube_yellow_add.ico"))

        Me.AddSeparator()

        Me.FormActions.Add("Devolver Lotes", New ActionProcedure(AddressOf AccionDevolverLotes), ExpertisApp.GetIcon("cube_yellow_delete.ico"))
        Me.FormActions.Add("Desasignar Lotes", New ActionProcedure(AddressOf AccionDesasignarLotes), ExpertisApp.GetIcon("cube_yellow_new.ico"))
    End Sub

    Private Sub LoadParams()
        ' Parameters are optional; when present they must be a Hashtable with the keys IDOrden,
        ' NOrden, Secuencia and IDComponente.
        If Not IsNothing(Me.Params) Then
            Dim ht As Hashtable = CType(Me.Params, Hashtable)

            ' The order box keeps the ID as its value and shows the order number as its text.
            Me.advIDOrden.Value = ht.Item("IDOrden")
            Me.advIDOrden.Text = ht.Item("NOrden")
            Me.ntxSecuencia.Value = ht.Item("Secuencia")
            Me.advIDComponente.Text = ht.Item("IDComponente")

            Me.Execute()
        End If
    End Sub

    Private Sub AccionAsignarLotes()
        If Grid.CheckedRecordsCount > 0 Then
            Dim dtCheckedRecords As DataTable = Grid.CheckedRecords
            Dim bCancel As Boolean = False

            ' Keeps only the checked rows that have an operation location, as the confirmation
            ' message below describes.
            Dim dr() As DataRow = dtCheckedRecords.Select((New IsNullFilterItem("UbicacionOperacion", False).Compose(New AdoFilterComposer)))

            ' A count mismatch means some checked rows were dropped, so the user is asked before
            ' going on.
            If dr.Length <> dtCheckedRecords.Rows.Count Then
                If ExpertisApp.GenerateMessage("Sólo se tendrán en cuenta los registros seleccionados que tengan Ubicación en la Operación.{0}¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, vbCrLf) = Windows.Forms.DialogResult.No Then
                    bCancel = True
                End If
            End If

            If Not bCancel AndAlso dr.Length > 0 Then
                Dim dtLotesAsignar As DataTable = Nothing

                ' One dialog opens per work row, and the lots chosen in each dialog are gathered
                ' into a single table.
                For Each drTrabajo As DataRow In dr
                    Using f As New frmAsignarLotes
                    f.IDAlmacen = mIDAlmacen

                    f.ulIDArticulo.Text = CStr(drTrabajo("IDComponente"))
                    f.ulDescArticulo.Text = CStr(drTrabajo("DescComponente") & String.Empty)
                    f.ntxQNecesaria.Value = Nz(drTrabajo("QNecesaria"), 0)
                    f.ntxQAsignada.Value = Nz(drTrabajo("QAsignada"), 0)

                    If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim drAsignados() As DataRow = f.CheckedRecords

                        If drAsignados.Length > 0 Then
                            If (dtLotesAsignar Is Nothing) Then
                                ' The schema is copied from the first dialog's result, so rows
                                ' from later dialogs fit the same table.
                                dtLotesAsignar = drAsignados(0).Table.Clone()
                            End If

                            For Each dr2 As DataRow In drAsignados
                                dr2("IDOrdenEstructura") = drTrabajo("IDOrdenEstructura")
                                dr2("IDAlmacenOF") = drTrabajo("IDAlmacenOF")
                                dr2("UbicacionOperacion") = drTrabajo("UbicacionOperacion")
                                dr2("IDOrden") = drTrabajo("IDOrden")
                                dr2("NOrden") = drTrabajo("NOrden")
                                dr2("Secuencia") = drTrabajo("Secuencia")
                                ' Stock left after what is already assigned, with a null QAsignada
                                ' counted as 0; for example, StockFisico 50 and QAsignada 20 give
                                ' 30.
                                dr2("StockFisicoNew") = (drTrabajo("StockFisico") - Nz(drTrabajo("QAsignada"), 0))
                                ' Values are copied through ItemArray because a DataRow that
                                ' already belongs to one table cannot be added to another.
                                dtLotesAsignar.Rows.Add(dr2.ItemArray)
                            Next
                        End If
                    Else
                        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Cancelling any dialog ends the whole action, and nothing gathered from
                        ' earlier dialogs is sent.
                        Exit Sub
                    End If
                    End Using
                Next

                If Not dtLotesAsignar Is Nothing AndAlso dtLotesAsignar.Rows.Count > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    ' All gathered lots go to the business layer in one call.
                    ExpertisApp.ExecuteTask(Of DataTable)(AddressOf OrdenEstructuraLote.AsignarLotesOF, dtLotesAsignar)
                    Me.Cursor = Cursors.Default
                    Grid.UnCheckAllRecords()

                    ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Me.Execute()
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub AccionDevolverLotes()
        If Grid.CheckedRecordsCount > 0 Then
            Dim dtCheckedRecords As DataTable = Grid.CheckedRecords
            Dim bCancel As Boolean = False

            ' Keeps only rows that already have a lot assignment record.
            Dim dr() As DataRow = dtCheckedRecords.Select((New IsNullFilterItem("IDOrdenEstructuraLote", False).Compose(New AdoFilterComposer)))

            If dtCheckedRecords.Rows.Count <> dr.Length Then
                If ExpertisApp.GenerateMessage("Sólo se tendrán en cuenta líneas que tengan lotes asignados.{0}¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = Windows.Forms.DialogResult.No Then
                    bCancel = True
                End If
            End If

            If Not bCancel AndAlso dr.Length > 0 Then
                Me.Cursor = Cursors.WaitCursor

                Dim strIDAlmacen As String = (New Business.General.Parametro()).AlmacenPredeterminado()
                ' Clone copies only the schema; the filtered rows are added as value copies.
                Dim dt As DataTable = dtCheckedRecords.Clone()

                For Each drChecked As DataRow In dr
                    ' Sets the warehouse to the default warehouse read at this point, not the
                    ' value cached on load; this also changes the row in the checked-records
                    ' table.
                    drChecked("IDAlmacenOf") = strIDAlmacen
                    dt.Rows.Add(drChecked.ItemArray)
                Next

                Dim data As New dataGenerarTransferencia(dt, False)
                ExpertisApp.ExecuteTask(Of dataGenerarTransferencia)(AddressOf OrdenEstructuraLote.GenerarTransferencia, data)

                Me.Cursor = Cursors.Default
                Grid.UnCheckAllRecords()
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub AccionDesasignarLotes()
        If Grid.CheckedRecordsCount > 0 Then
            Dim dtCheckedRecords As DataTable = Grid.CheckedRecords
            Dim bCancel As Boolean = False

            ' Keeps only lots whose consumed quantity is exactly 0, because lots already being
            ' consumed cannot be unassigned.
            Dim drCheckedRecords() As DataRow = dtCheckedRecords.Select((New NumberFilterItem("CantidadConsumidaLote", FilterOperator.Equal, 0).Compose(New AdoFilterComposer())))

            If dtCheckedRecords.Rows.Count <> drCheckedRecords.Length Then
                If ExpertisApp.GenerateMessage("Sólo se tendrán en cuenta lotes que no hayan empezado a consumir.{0}¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = Windows.Forms.DialogResult.No Then
                    bCancel = True
                End If
            End If

            ' There is no row-count check here: if the filter left no rows, the lists below stay
            ' empty and no task runs, but the grid is still refreshed.
            If Not bCancel Then
                Me.Cursor = Cursors.WaitCursor

                Dim lstIDOrdenEstructuraLote As New List(Of Object)
                Dim lstIDOrdenRuta As New List(Of Object)

                For Each drChecked As DataRow In drCheckedRecords
                    ' Empty IDs are skipped, so the two lists can end up with different lengths.
                    If Length(drChecked("IDOrdenEstructuraLote")) > 0 Then lstIDOrdenEstructuraLote.Add(drChecked("IDOrdenEstructuraLote"))
                    If Length(drChecked("IDOrdenRuta")) > 0 Then lstIDOrdenRuta.Add(drChecked("IDOrdenRuta"))
                Next

                ' The unassign task runs only when at least one lot assignment ID was collected.
                If (lstIDOrdenEstructuraLote.Count > 0) Then
                    Dim data As New dataDesasignarLotes(lstIDOrdenEstructuraLote, lstIDOrdenRuta)
                    ExpertisApp.ExecuteTask(Of dataDesasignarLotes)(AddressOf OrdenEstructuraLote.DesasignarLotes, data)
                    ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                Me.Cursor = Cursors.Default
                Grid.UnCheckAllRecords()
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub CIOrdenEstructuraLotes_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Limits the query to the header values: order, sequence, component and lot.
        e.Filter.Add("IDOrden", FilterOperator.Equal, Me.advIDOrden.Value)
        e.Filter.Add("Secuencia", FilterOperator.Equal, Me.ntxSecuencia.Value)

        e.Filter.Add("IDComponente", FilterOperator.Equal, Me.advIDComponente.Text, FilterType.String)
        e.Filter.Add("Lote", FilterOperator.Equal, txtLote.Text, FilterType.String)
    End Sub

End Class
