' Lists the measurement records for the counter typed in AdvContador and lets the user check rows,
' enter a quantity and a date per row, and run one of three toolbar actions on them: delete the
' last measurement, reset, or update the counter. Each action reads the grid's checked rows, saves
' them as a server-side check set, and passes that set's Guid to a task in
' Business.Mnto.PreventivoContadorHist. Any error table that comes back is shown, and QuitarMarcas
' then clears the checks and reruns the query. Checking a row fills default values, and typing a
' quantity checks the row.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class CIContMedida
    Inherits CIMnto

    Public Sub New()
        MyBase.New()

        ' El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Called only from the Load handler, outside design mode, so the actions are registered once
    ''' per form instance.
    ''' </summary>
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Eliminar última medición", New ActionProcedure(AddressOf EliminarUltimaMedida))
        Me.FormActions.Add("Resetear contador", New ActionProcedure(AddressOf ResetearContador))
        Me.FormActions.Add("Actualizar contador", New ActionProcedure(AddressOf ActualizarContador))
    End Sub

    Private Sub EliminarUltimaMedida()
        If ExistenLineasSeleccionadas(Me.Grid) Then
            Dim IdProcess As Guid
            ' Stores the checked rows on the server and returns the Guid that identifies them. It
            ' must run before QuitarMarcas, which deletes these server checks.
            IdProcess = Me.Grid.SaveServerChecks

            Dim DatosElim As New Business.Mnto.PreventivoContadorHist.DatosElimUltMedida
            DatosElim.IDProcess = IdProcess.ToString
            ' The delete task is told not to update the delivery note (albarán); ResetearContador
            ' and ActualizarContador below do not pass such a flag.
            DatosElim.ActAlbaran = False

            ExpertisApp.ExecuteTask(Of Business.Mnto.PreventivoContadorHist.DatosElimUltMedida)(AddressOf Business.Mnto.PreventivoContadorHist.EliminarUltimaMedida, DatosElim)

            QuitarMarcas()

        End If
    End Sub

    Private Sub ResetearContador()
        If ExistenLineasSeleccionadas(Me.Grid) Then
            If ValidarOperarioSeleccionado() Then

                Dim DtErrores As DataTable
                Dim DtAux As DataTable
                Dim IdProcess As Guid
                Dim DatosResetear As Business.Mnto.PreventivoContadorHist.DatosResetearContador
                Dim rFilas() As DataRow

                'Compruebo los contadores que No son de reseteo.
                DtAux = CheckedRecords
                ' This only warns: the rows whose Resetear value is 0 are still saved with the
                ' others, and the warning says that only reset-type counters will be reset.
                rFilas = DtAux.Select("Resetear = " & 0)
                If rFilas.Length > 0 Then
                    ExpertisApp.GenerateMessage("Solo se resetearán los contadores de tipo reseteo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

                IdProcess = Me.Grid.SaveServerChecks

                DatosResetear = New Business.Mnto.PreventivoContadorHist.DatosResetearContador
                DatosResetear.IDProcess = IdProcess.ToString
                ' The operator was already checked as non-empty by ValidarOperarioSeleccionado, so
                ' the task always gets an operator value.
                DatosResetear.IDOperario = AdvOperario.Value

                DtErrores = ExpertisApp.ExecuteTask(Of Business.Mnto.PreventivoContadorHist.DatosResetearContador, DataTable)(AddressOf Business.Mnto.PreventivoContadorHist.ResetearContador, DatosResetear)
                GenerarErrores(DtErrores)

                QuitarMarcas()

            End If
        End If
    End Sub

    Private Sub ActualizarContador()

        ' Commits any cell still being edited into the grid's data, so a quantity or date just
        ' typed is included in the checked records that are read and saved below.
        Me.Grid.UpdateData()

        If ExistenLineasSeleccionadas(Me.Grid) Then
            ' Compruebo la seleccion del Operario
            If ValidarOperarioSeleccionado() Then
                'Compruebo los contadores que No son de reseteo.
                If ValidarContadoresNOReseteo() Then
                    Dim DtErrores As DataTable
                    Dim IdProcess As Guid
                    Dim DatosActuaContador As Business.Mnto.PreventivoContadorHist.DatosActuaContador

                    IdProcess = Me.Grid.SaveServerChecks

                    DatosActuaContador = New Business.Mnto.PreventivoContadorHist.DatosActuaContador
                    DatosActuaContador.IDProcess = IdProcess.ToString
                    DatosActuaContador.IDOperario = AdvOperario.Value
                    DatosActuaContador.ActualizaAlbaran = False

                    DtErrores = ExpertisApp.ExecuteTask(Of Business.Mnto.PreventivoContadorHist.DatosActuaContador, DataTable)(AddressOf Business.Mnto.PreventivoContadorHist.ActualizarContador, DatosActuaContador)
                    GenerarErrores(DtErrores)

                    QuitarMarcas()

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Length treats the value as empty when it has zero length. The user sees the message, and the
    ''' caller stops without touching the server.
    ''' </summary>
    Private Function ValidarOperarioSeleccionado() As Boolean

        'Compruebo la seleccion del Operario
        If Length(AdvOperario.Value) = 0 Then
            ExpertisApp.GenerateMessage("El operario es un dato obligatorio.")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Collects the counter id and date of every checked row with Resetear False that has a date in
    ''' CantidadMarcaFecha2. Rows without a date are skipped. The server task returns the names of
    ''' counters that already have a measurement on that date.
    ''' </summary>
    Private Function ValidarContadoresNOReseteo() As Boolean

        Dim FilterToApply As Filter
        Dim rFilas() As DataRow
        Dim DtNew As DataTable
        Dim DtFecha() As String
        Dim strError As String
        Dim bComprobar As Boolean = False

        DtNew = New DataTable
        DtNew.Columns.Add("IDContadorPrev", GetType(String))
        DtNew.Columns.Add("Fecha", GetType(Date))

        If Me.Grid.CheckedRecordsCount > 0 Then

            ' Comprobamos los contadores que No son de reseteo.
            FilterToApply = New Filter()
            FilterToApply.Add(New BooleanFilterItem("Resetear", False))

            ' The BooleanFilterItem is composed into an ADO expression string so that
            ' DataTable.Select can apply it to the checked records.
            rFilas = Me.Grid.CheckedRecords.Select(FilterToApply.Compose(New AdoFilterComposer))
            If rFilas.Length > 0 Then
                bComprobar = True

                For Each dr As DataRow In rFilas
                    If Length(dr.Item("CantidadMarcaFecha2")) > 0 Then
                        Dim drnFila As DataRow
                        drnFila = DtNew.NewRow
                        drnFila.Item("IDContadorPrev") = dr.Item("IDContadorPrev")
                        drnFila.Item("Fecha") = dr.Item("CantidadMarcaFecha2")
                        DtNew.Rows.Add(drnFila)
                    End If
                Next

            End If

        End If

        If Not DtNew Is Nothing Then
            If DtNew.Rows.Count > 0 Then

                DtFecha = ExpertisApp.ExecuteTask(Of Data.DataTable, String())(AddressOf Business.Mnto.PreventivoContadorHist.ExistenMedidasContadoresEnFecha, DtNew)

                If Not DtFecha Is Nothing Then
                    If DtFecha.Length > 0 Then
                        ' Joins the returned names with ", ". For example, {"C1", "C2"} becomes
                        ' "C1, C2" for the confirmation message.
                        For iCnt As Integer = 0 To DtFecha.Length - 1
                            If Length(strError) > 0 Then
                                strError = strError & ", " & DtFecha(iCnt)
                            Else
                                strError = DtFecha(iCnt)
                            End If
                        Next
                        If bComprobar Then
                            ' vbCrLf and the joined counter list are passed as extra arguments to
                            ' the message text.
                            If ExpertisApp.GenerateMessage("Existen Contadores de Reseteo con una Medida introducida en la misma fecha. ¿Desea introducir la nueva medida?|CONTADORES: |", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf, strError) = Windows.Forms.DialogResult.No Then
                                Return False
                            End If
                        End If
                    End If
                End If

            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' A Nothing table or an empty table shows nothing. More than one row opens a dialog listing
    ''' them all. Exactly one row is shown inline, with the counter name in upper case and its
    ''' MsgError.
    ''' </summary>
    Private Sub GenerarErrores(ByVal Errores As DataTable)
        If Not Errores Is Nothing Then
            Dim fError As frmErroresMedidasCont
            If Errores.Rows.Count > 1 Then
                fError = New frmErroresMedidasCont
                fError.DataSource = Errores
                fError.ShowDialog()
            ElseIf Errores.Rows.Count = 1 Then
                ExpertisApp.GenerateMessage("No ha sido posible la actualizacion de todos los contadores.|Contador: |: |", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Environment.NewLine, UCase(Errores.Rows(0).Item("Contador")), Errores.Rows(0).Item("MsgError"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters: local checks are cleared first, then the server check set is deleted, and
    ''' finally the query reruns so the grid shows the new measurements.
    ''' </summary>
    Private Sub QuitarMarcas()
        Me.UnCheckAllRecords()
        Me.DeleteServerChecks()
        Me.Execute()
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Medida", New ActionProcedure(AddressOf AbrirMedida), ExpertisApp.GetIcon("xEstadistica.ico", Nothing))
    End Sub

    Private Sub AbrirMedida()

        Dim ht As New Hashtable
        ' Takes the id from the grid's current row, not from the checked rows.
        ht.Add("IdContadorPrev", Me.Grid.Value("IdContadorPrev"))

        General.AccionAbrirHistoricoContadores(ht)

    End Sub

#Region " Eventos "

    Private Sub CIContMedida_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Prevents toolbar and grid actions from being registered while the form is open in the
        ' designer.
        If Not Me.DesignMode Then
            LoadToolbarActions()
            LoadGridActions()
        End If
    End Sub

    Private Sub CIContMedida_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Every query is limited to the single counter whose id matches the text in AdvContador.
        e.Filter.Add("IDContadorPrev", FilterOperator.Equal, AdvContador.Text, FilterType.String)
    End Sub

    Private Sub Grid_RecordChecked(ByVal sender As Object, ByVal e As CheckedEventArgs) Handles MyBase.RecordChecked

        e.Row.BeginEdit()

        ' Defaults are filled only when both the quantity and the date are empty. For example,
        ' checking a blank row gives quantity 0 and today's date, while a row that already has
        ' either value is left unchanged.
        If e.CheckState = CheckStates.Checked And _
        Length(e.Row.Cells("cantidadmarca1").Value) = 0 And _
        Length(e.Row.Cells("cantidadmarcaFecha2").Value) = 0 Then

            e.Row.Cells("cantidadmarca1").Value = 0
            e.Row.Cells("cantidadmarcaFecha2").Value = Date.Today

        ElseIf e.CheckState = CheckStates.UnChecked Then
            e.Row.Cells("cantidadmarca1").Value = DBNull.Value
            e.Row.Cells("cantidadmarcaFecha2").Value = DBNull.Value
        End If

        e.Row.EndEdit()

        ' Pushes the edited cells into the grid's data so that CheckedRecords sees them.
        Me.Grid.UpdateData()

    End Sub

    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated

        Select Case e.Column.Key
            ' Option Compare Text makes this Select Case ignore case, so a column key such as
            ' "cantidadmarca1" also matches.
            Case "CantidadMarca1"

                ' Only a non-empty quantity checks the row; clearing the quantity does not uncheck
                ' it.
                If Length(Me.Grid.Value("CantidadMarca1")) > 0 Then
                    Me.Grid.CheckRecord(Me.Grid.Row)
                End If

        End Select
    End Sub

#End Region
End Class
