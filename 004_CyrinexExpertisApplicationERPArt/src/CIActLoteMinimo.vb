' Lets the user check article rows in a filtered grid and, after validation and a confirmation
' prompt, run a bulk minimum-lot update on the server for them. The operation combo decides what
' is validated: value 1 shows and requires the lot textbox, value 0 makes column CantidadMarca1
' editable and requires it on each checked row. ActualizarLoteMinimo, registered as a toolbar
' action, checks input, asks LeerGrid and TratarMensajes whether to go on, runs
' ArticuloAlmacen.ActualizacionDeLoteMinimo, then QuitarMarcas clears checks and reloads. The
' tipo, familia and subfamilia search boxes filter each other and the main query.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIActLoteMinimo
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Grid row current when the update starts, restored by QuitarMarcas after the grid is
    ''' re-queried.
    ''' </summary>
    Private Row As Integer

    ''' <summary>
    ''' Result of LeerGrid, turned into a yes/no prompt by TratarMensajes.
    ''' </summary>
    Private Enum LeerGridMensajes
        Ok
        PlazosVacios
    End Enum

    Private Sub ActualizarLoteMinimo()
        Row = Grid.Row
        If Length(cbOperacion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un tipo de operacion.")
        Else
            Select Case CInt(cbOperacion.Value)
                Case 1
                    ' An empty or zero lot stops the process before any row is checked.
                    If Len(txtLoteMinimo.Value & String.Empty) = 0 OrElse txtLoteMinimo.Value = 0 Then
                        ExpertisApp.GenerateMessage("Falta por rellenar el Lote Minimo.")
                        Exit Sub
                    End If
                Case 0
                    Dim dr As DataRow
                    ' Any checked row with no CantidadMarca1 stops the process.
                    For Each dr In CheckedRecords.Select
                        If dr("CantidadMarca1") Is DBNull.Value Then
                            ExpertisApp.GenerateMessage("Falta por rellenar el Nuevo Precio.")
                            Exit Sub
                        End If
                    Next dr
            End Select
            If Grid.CheckedRecordsCount > 0 Then
                Dim oTable As DataTable = CheckedRecords
                Dim seguir As Boolean
                ' Proceeds only if the user answers Yes to the prompt chosen from the grid check.
                seguir = TratarMensajes(LeerGrid(oTable))
                If seguir Then
                    Dim dataArt As New DataArtAlmAct
                    ' The checked rows are saved server-side and passed as the process id;
                    ' QuitarMarcas later deletes them with DeleteServerChecks.
                    dataArt.IDProcess = Grid.SaveServerChecks.ToString
                    dataArt.OperacionLote = CType(cbOperacion.Value, enumLoteMinimo)
                    Cursor = Cursors.WaitCursor
                    ' The textbox is visible only for operation 1, so other operations send no lot
                    ' value.
                    If txtLoteMinimo.Visible Then dataArt.LoteMinimo = CDbl(txtLoteMinimo.Value)

                    ExpertisApp.ExecuteTask(Of DataArtAlmAct)(AddressOf ArticuloAlmacen.ActualizacionDeLoteMinimo, dataArt)
                    Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.")
                    QuitarMarcas()
                Else
                    ExpertisApp.GenerateMessage("Proceso cancelado.")
                End If
            Else
                ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Sub New()
        ' Llamada requerida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub CIActPrecioEstandar_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Each of the four search boxes adds an equality filter to every query run.
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advIdArticulo.Value, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advIdTipo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.advIDFamilia.Value, FilterType.String)
        e.Filter.Add("IDSubFamilia", FilterOperator.Equal, Me.advIdSubFamilia.Value, FilterType.String)
    End Sub

    Private Sub CIActPlazo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadDiseño()
        LoadEnums()
    End Sub

    Private Sub CIActPlazo_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        ' Clearing filters also resets the operation and lot.
        Me.cbOperacion.Value = Nothing
        Me.txtLoteMinimo.Text = 0
    End Sub

    Private Sub advIdSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIdSubFamilia.SetPredefinedFilter
        ' Limits the subfamily search to the chosen familia, when there is one.
        If Length(Me.advIDFamilia.Text) > 0 Then
            e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.advIDFamilia.Text, FilterType.String)
        End If
    End Sub

    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        ' Limits the familia search to the chosen tipo, when there is one.
        If Length(Me.advIdTipo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advIdTipo.Text, FilterType.String)
        End If
    End Sub

    Private Sub cbOperacion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOperacion.ValueChanged
        Select Case CInt(cbOperacion.Value)
            Case 1
                lblLoteMinimo.Visible = True
                txtLoteMinimo.Visible = True
            Case Else
                lblLoteMinimo.Visible = False
                txtLoteMinimo.Visible = False
        End Select
        ' Only operation 0 lets the user type values into CantidadMarca1.
        If cbOperacion.Value <> 0 Then
            Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Else
            Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.TextBox
        End If
    End Sub

    Private Sub LoadToolbarActions()
        FormActions.Add("Actualizar Lote Minimo", AddressOf ActualizarLoteMinimo)
    End Sub

    Private Sub LoadDiseño()
        ' Starting state matches no operation chosen: lot hidden, CantidadMarca1 read-only; the
        ' first three columns stay frozen while scrolling.
        lblLoteMinimo.Visible = False
        txtLoteMinimo.Visible = False
        Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Grid.FrozenColumns = 3
    End Sub

    Private Sub LoadEnums()
        Me.cbOperacion.DataSource = New EnumData("enumloteminimo")
    End Sub

    Private Function TratarMensajes(ByVal TipoMEnsaje As LeerGridMensajes) As Boolean
        Dim mensaje As String = String.Empty
        Select Case TipoMEnsaje
            Case LeerGridMensajes.PlazosVacios
                ' This case shows its own text and returns the Yes answer directly; Ok falls
                ' through to the translated confirmation below.
                Return ExpertisApp.GenerateMessage("Hay líneas a las que no se les ha dado un Plazo. Estas líneas no seran incluidas en el proceso de actualización.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
            Case LeerGridMensajes.Ok
                mensaje = "Se va a proceder a la actualización de los artículos seleccionados. ¿Desea continuar?."
        End Select
        Return ExpertisApp.GenerateMessage(ExpertisApp.Traslate(mensaje), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
    End Function

    Private Sub QuitarMarcas()
        ' Order matters: uncheck locally, drop the server-side checks made for the process, re-run
        ' the query, then return to the saved row.
        UnCheckAllRecords()
        DeleteServerChecks()
        Execute()
        Grid.Row = Row
    End Sub

    Private Function LeerGrid(ByVal dt As DataTable) As LeerGridMensajes
        ' Only operation 0 needs per-row values; the first row whose CantidadMarca1 is null or
        ' empty ends the scan.
        If cbOperacion.Value = 0 Then
            Dim rw As DataRow
            For Each rw In dt.Select
                If IsDBNull(rw("CantidadMarca1")) OrElse Length(rw("CantidadMarca1")) = 0 Then Return LeerGridMensajes.PlazosVacios
            Next
        End If
        Return LeerGridMensajes.Ok
    End Function

    Private Sub advIdSubFamilia_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIdSubFamilia.SelectionChanged
        If Not e.Selected Is Nothing Then
            ' Order matters: setting tipo fires its TextChanged, which blanks familia and
            ' subfamilia, so those are written after it.
            Me.advIdTipo.Text = e.Selected.Rows(0)("IDTipo")
            Me.advIDFamilia.Text = e.Selected.Rows(0)("IDFamilia")
            Me.advIdSubFamilia.Text = e.Selected.Rows(0)("IDSubFamilia")
        End If
    End Sub

    Private Sub advIDFamilia_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIDFamilia.SelectionChanged
        If Not e.Selected Is Nothing Then
            ' Tipo is set first for the same reason, since its TextChanged clears familia.
            Me.advIdTipo.Text = e.Selected.Rows(0)("IDTipo")
            Me.advIDFamilia.Text = e.Selected.Rows(0)("IDFamilia")
        End If
    End Sub

    Private Sub advIDFamilia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles advIDFamilia.TextChanged
        ' A new familia invalidates the chosen subfamily.
        Me.advIdSubFamilia.Text = String.Empty
    End Sub

    Private Sub advIdTipo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles advIdTipo.TextChanged
        ' A new tipo invalidates both lower levels.
        Me.advIDFamilia.Text = String.Empty
        Me.advIdSubFamilia.Text = String.Empty
    End Sub

End Class
