' Maintains inventory closings grouped by accounting exercise, with one tab per exercise and a
' grid of that exercise's closings. On load it registers the grid's row actions, builds the tabs,
' selects the default exercise for today and runs the query, which QueryExecuting restricts to the
' selected tab. Each row's Cerrado and Contabilizado flags decide which actions are shown on
' right-click and which are allowed: an open closing can only be deleted, a closed unposted one
' can be reopened, deleted or posted, and a posted one can only be unposted. Observations can be
' edited only on rows that are neither closed nor posted.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Janus.Windows.UI.Tab
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Financiero


Public Class MntoCierreInv

    ''' <summary>
    ''' Prefix of every tab Key, so exercise "E1" gets Key "TAB_E1" while its Name and Text stay
    ''' "E1"; LoadDatos rebuilds this key to find the default tab.
    ''' </summary>
    Private Const INITTABKEY As String = "TAB_"

    ''' <summary>
    ''' Rebuilds the tabs from every row EjercicioContable.Filter returns; clearing first keeps
    ''' repeated calls from adding duplicate pages, and a null or empty result leaves no tabs.
    ''' </summary>
    Private Sub InicializarTab()
        Dim oDt As New DataTable
        Dim odrW As DataRow
        Dim odebC As New EjercicioContable

        'Primero, borramos los Tabs que hubiera (Todos).
        TbEjercicio.TabPages.Clear()
        oDt = odebC.Filter()
        If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
            Dim oUItp As UITabPage
            For Each odrW In oDt.Select
                oUItp = New UITabPage()
                ' Name holds the bare exercise id that ConsultaInteractiva uses as the query
                ' filter.
                oUItp.Name = odrW("IDEjercicio")
                oUItp.Key = INITTABKEY & odrW("IDEjercicio")
                oUItp.Text = odrW("IDEjercicio")

                TbEjercicio.TabPages.Add(oUItp)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Asks a background task for today's default exercise, selects its tab if one is returned, and
    ''' then runs the query; with no default, the tab already selected stays active.
    ''' </summary>
    Private Sub LoadDatos()

        Dim stEjercicio As String
        Dim dFecha As DateTime

        dFecha = Today
        stEjercicio = ExpertisApp.ExecuteTask(Of DateTime, String) _
        (AddressOf EjercicioContable.Predeterminado, dFecha)

        If Length(stEjercicio) > 0 Then
            TbEjercicio.TabPages(INITTABKEY & stEjercicio).Selected = True
        End If

        Execute()

    End Sub

    ''' <summary>
    ''' Runs on right mouse-up to set command visibility from the current row. Open rows show only
    ''' Eliminar; closed unposted rows show Deshacer, Eliminar and Contabilizar; closed posted rows
    ''' show only Descontabilizar. Mostrar Detalle and Observaciones are not touched, and with an
    ''' empty grid nothing changes.
    ''' </summary>
    Private Sub CheckGridActions()
        Const CERRADO As Boolean = True

        If Not Grid.DataSource Is Nothing AndAlso Grid.RecordCount > 0 Then
            Dim bCerrado As Boolean = CBool(Grid.GetValue("Cerrado"))
            Dim bContabilizado As Boolean = CBool(Grid.GetValue("Contabilizado"))
            With Grid.UiCommandManager1.ContextMenus(2)
                If Not bCerrado Then
                    .Commands("Deshacer Cierre").IsVisible = False
                    .Commands("Contabilizar Cierre").IsVisible = False
                    .Commands("Eliminar Cierre").IsVisible = True
                    .Commands("Descontabilizar Cierre").IsVisible = False
                ElseIf bCerrado = CERRADO Then
                    If Not bContabilizado Then
                        .Commands("Deshacer Cierre").IsVisible = True
                        .Commands("Eliminar Cierre").IsVisible = True
                        .Commands("Contabilizar Cierre").IsVisible = True
                        .Commands("Descontabilizar Cierre").IsVisible = False
                    ElseIf bContabilizado = CERRADO Then
                        .Commands("Deshacer Cierre").IsVisible = False
                        .Commands("Eliminar Cierre").IsVisible = False
                        .Commands("Contabilizar Cierre").IsVisible = False
                        .Commands("Descontabilizar Cierre").IsVisible = True
                    End If
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Adds the row actions in menu order, with separators between groups; CheckGridActions looks
    ''' the commands up by these same names, so a rename here must be matched there.
    ''' </summary>
    Private Sub LoadGridActions()

        Grid.Actions.Add("Contabilizar Cierre", New ActionProcedure(AddressOf Me.AccionContabilizar))
        Grid.Actions.Add("Descontabilizar Cierre", New ActionProcedure(AddressOf Me.AccionDescontabilizar))
        Grid.AddSeparator()
        Grid.Actions.Add("Deshacer Cierre", New ActionProcedure(AddressOf Me.AccionDeshacerCierre))
        Grid.Actions.Add("Eliminar Cierre", New ActionProcedure(AddressOf Me.AccionEliminarCierre))
        Grid.AddSeparator()
        Grid.Actions.Add("Mostrar Detalle", New ActionProcedure(AddressOf Me.AccionMostrarDetalle))
        Grid.Actions.Add("Observaciones", New ActionProcedure(AddressOf Me.AccionObservaciones))

    End Sub

    ''' <summary>
    ''' Adds the selected tab's exercise id to the query filter each time a query runs.
    ''' </summary>
    Private Sub ConsultaInteractiva(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDEjercicio", , TbEjercicio.SelectedTab.Name)
    End Sub

    ''' <summary>
    ''' Reopens a closed, unposted closing. A posted row only gets a message, and an open row is
    ''' ignored silently. The work runs as a task on a DataCierre made from the exercise and month;
    ''' on success the query is rerun so the row's flags and menu state reflect the reopened
    ''' closing.
    ''' </summary>
    Private Sub AccionDeshacerCierre()
        Dim oBE As New Negocio.CierreInventario
        Dim dc As Negocio.CierreInventario.DataCierre
        Dim result As Boolean

        With Grid

            'No se puede deshacer si está marcado como contabilizado
            If Not CBool(.GetValue("Contabilizado")) Then

                If CBool(.GetValue("Cerrado")) Then

                    Dim dr As Windows.Forms.DialogResult = ExpertisApp.GenerateMessage("El estado del cierre actual pasará de Cerrado a No Cerrado." & _
                                                                    " ¿Desea Continuar?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)

                    ' Only Yes goes ahead; No and Cancel both leave the closing unchanged.
                    If dr = System.Windows.Forms.DialogResult.Yes Then

                        dc = New Negocio.CierreInventario.DataCierre(CStr(.GetValue("IdEjercicio")), CInt(.GetValue("IDMesCierre")))
                        result = ExpertisApp.ExecuteTask(Of Negocio.CierreInventario.DataCierre, Boolean)(AddressOf Negocio.CierreInventario.DeshacerCierre, dc)

                        If result Then
                            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Execute()
                        Else
                            ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    End If

                End If

            Else
                ExpertisApp.GenerateMessage("El Cierre está Contabilizado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Opens the CINV form for the current row's exercise, month and FechaHasta, closing any open
    ''' instance first.
    ''' </summary>
    Private Sub AccionMostrarDetalle()

        Dim __params As New Hashtable()

        __params.Add("IDEjercicio", Grid.GetValue("IDEjercicio"))
        __params.Add("IDMesCierre", Grid.GetValue("IDMesCierre"))
        __params.Add("FechaHasta", Grid.GetValue("FechaHasta"))

        If (ExpertisApp.IsFormOpen("CINV")) Then ExpertisApp.CloseForm("CINV")
        ExpertisApp.OpenForm("CINV", , __params)

    End Sub

    ''' <summary>
    ''' Deletes a closing that is not posted, whether open or closed; closed rows get a stronger
    ''' warning. Posted rows are refused with a message.
    ''' </summary>
    Private Sub AccionEliminarCierre()
        Dim oBE As New Negocio.CierreInventario
        Dim dr As DialogResult

        With Grid

            If Not CBool(.GetValue("Contabilizado")) Then
                Dim stMensaje As String
                Dim dtDel As DataTable

                If Not CBool(.GetValue("Cerrado")) Then
                    stMensaje = "Con esta acción eliminará todos los registros relacionados " & _
                        "con el cierre de inventario actual. {0} ¿Desea continuar?"
                Else
                    stMensaje = "El Cierre de Inventario está Cerrado. {0}" & _
                        " ¿Está seguro de que desea eliminar todos los registros relacionados " & _
                        "con el cierre de inventario actual?"

                End If

                ' vbCrLf is passed as the value for the {0} placeholder in either message.
                dr = ExpertisApp.GenerateMessage(stMensaje, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, vbCrLf)

                If dr = System.Windows.Forms.DialogResult.Yes Then
                    ' The row is read back by its primary key, exercise plus month, and that table
                    ' is deleted; the grid is then refreshed with Grid.Refresh rather than by
                    ' rerunning the query.
                    dtDel = oBE.SelOnPrimaryKey(.GetValue("IdEjercicio"), CLng(.GetValue("IDMesCierre")))
                    oBE.Delete(dtDel)
                    ExpertisApp.GenerateMessage("El cierre se ha eliminado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Grid.Refresh()
                End If
            Else
                ExpertisApp.GenerateMessage("El Cierre está Contabilizado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Opens the REGEX form with the row's exercise and month, but only for closed rows that are
    ''' not yet posted. Open rows get a message, and posted rows are ignored silently.
    ''' </summary>
    Private Sub AccionContabilizar()
        Dim __params As Hashtable

        With Grid
            If Not CBool(.GetValue("Contabilizado")) Then
                If CBool(.GetValue("Cerrado")) Then
                    __params = New Hashtable
                    __params.Add("IDEjercicio", Grid.GetValue("IDEjercicio"))
                    __params.Add("IDMesCierre", Grid.GetValue("IDMesCierre"))

                    If ExpertisApp.IsFormOpen("REGEX") Then ExpertisApp.CloseForm("REGEX")
                    ExpertisApp.OpenForm("REGEX", , __params)
                Else
                    ExpertisApp.GenerateMessage("El Cierre no está cerrado", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Unposts a posted closing after confirmation, running DescontabilizarCierre as a task. Only
    ''' success refreshes the grid and reports; a false result shows nothing.
    ''' </summary>
    Private Sub AccionDescontabilizar()

        Dim oBE As New Negocio.CierreInventario
        Dim dc As Negocio.CierreInventario.DataCierre
        Dim result As Boolean

        With Grid
            If CBool(.GetValue("Contabilizado")) Then
                Dim dr As DialogResult
                dr = ExpertisApp.GenerateMessage("Con esta acción eliminará todos los asientos del Diario Contable asociados al cierre seleccionado." & _
                                                                "¿Desea continuar?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                If dr = System.Windows.Forms.DialogResult.Yes Then
                    dc = New Negocio.CierreInventario.DataCierre(CStr(.GetValue("IdEjercicio")), CInt(.GetValue("IDMesCierre")))
                    result = ExpertisApp.ExecuteTask(Of Negocio.CierreInventario.DataCierre, Boolean)(AddressOf Negocio.CierreInventario.DescontabilizarCierre, dc)

                    If result Then
                        Grid.Refresh()
                        ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        End With

    End Sub

    Private Sub AccionObservaciones()
        ' Closed or posted rows open the editor read-only, matching the edit rule in
        ' Grid_EditingCell.
        Dim bReadOnly As Boolean = CBool(Grid.GetValue("Cerrado")) OrElse CBool(Grid.GetValue("Contabilizado"))
        Dim __form As New FormularioTexto
        __form.Text = "Observaciones Linea Parte de Trabajo"

        With __form
            .SoloLectura = bReadOnly
            ' Concatenating String.Empty turns a null cell value into an empty string.
            .Texto = Grid.GetValue("Observaciones") & String.Empty
            ' The text is written back only when the user confirms with OK and the row is
            ' editable.
            If __form.ShowDialog = DialogResult.OK And Not bReadOnly Then
                Dim sNewValue As String
                sNewValue = .Texto
                Grid.SetValue("Observaciones", sNewValue)
            End If
        End With
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        __form.Dispose()

    End Sub

    ''' <summary>
    ''' Actions are registered before the first query, and the tabs must exist before LoadDatos
    ''' selects one by key.
    ''' </summary>
    Private Sub MntoCierreInv_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadGridActions()
        InicializarTab()
        LoadDatos()
    End Sub

    Private Sub MntoCierreInv_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) _
    Handles MyBase.QueryExecuting
        ConsultaInteractiva(e)
    End Sub

    ''' <summary>
    ''' Recomputes the Observaciones edit type on every edit attempt from the flags of the row being
    ''' edited.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal Sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) _
    Handles Grid.EditingCell
        With Grid
            'Sólo permite editar el campo Observaciones y sólo en caso de que esté sin cerrar y sin contabilizar
            If CBool(.GetValue("Cerrado")) OrElse CBool(.GetValue("Contabilizado")) Then
                .Columns("Observaciones").EditType = EditType.NoEdit
            Else
                .Columns("Observaciones").EditType = EditType.TextBox
            End If
        End With
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        With Grid
            ' Only clicks on a cell or row count, so header and blank-area clicks do not open the
            ' editor.
            If .HitTest = GridArea.Cell OrElse .HitTest = GridArea.Row Then
                Dim oCol As GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(oCol) Then
                    Select Case oCol.Key
                        Case "Observaciones"
                            AccionObservaciones()
                    End Select
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Visibility is refreshed only on right-click, which is the click that opens the context menu.
    ''' </summary>
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Grid.MouseUp
        If e.Button = MouseButtons.Right Then
            CheckGridActions()
        End If
    End Sub

    ''' <summary>
    ''' Each tab click reruns the query for the newly selected exercise, but only while tabs exist.
    ''' </summary>
    Private Sub TbEjercicio_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TbEjercicio.Click
        With TbEjercicio
            If TbEjercicio.TabPages.Count > 0 Then
                Execute()
            End If
        End With
    End Sub

End Class
