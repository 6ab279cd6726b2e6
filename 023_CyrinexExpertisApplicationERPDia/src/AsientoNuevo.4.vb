' Manages the line grid of a journal-entry form. It validates each new or edited line and copies
' entry-wide values (date, entry type, entry number) to every line that shares the same NAsiento.
' It also refreshes the account description and balance panel when the account or the selection
' changes. After a record is added, updated or deleted, totals, the imbalance grid and the
' counterpart lines are rebuilt, but only while mintNAsientoOld is -1. UpdatingCell captures the
' old entry number, and CellUpdated then uses it and resets it to -1. Option Compare Text makes
' the string comparisons here, including the Select Case keys, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Batch
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Janus.Windows.GridEX
Imports System.ComponentModel
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.Reporting
Imports Cyrinex.DiarioContable.UI.TabletPC
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Engine.UI.SecureUIElements
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Engine.UI.Resources
Imports Cyrinex.Expertis.Engine.BE.Columns.Connections
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskDefinitions
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Partial Public Class AsientoNuevo
        Inherits FormBase

#Region "Variables de instancia"
#End Region

#Region "Controles"
#End Region

#Region "Eventos de la grid (Gestion Carpeta)"
        ''' <summary>
        ''' A new line is rejected when it has no account, no description or a zero ImpApunteA, or
        ''' when ValidaCContableEjercicio fails. An accepted line enables Aceptar1 and receives a
        ''' provisional IDApunte.
        ''' </summary>
        Protected Overridable Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
            'Comprobar los campos obligatorios
            With Grid
                If Length(.Value("IDCContable")) = 0 _
                        OrElse Length(.Value("DescApunte")) = 0 _
                        OrElse Nz(.Value("ImpApunteA")) = 0 Then
                    e.Cancel = True
                ElseIf Length(.Value("IDCContable")) > 0 Then
                    If Not ValidaCContableEjercicio() Then
                        e.Cancel = True
                    End If
                End If
            End With

            If Not e.Cancel Then
                Me.Aceptar1.Enabled = InheritableBoolean.True
                ' This provisional IDApunte is the value Grid_Click later passes to the
                ' analytic-distribution form for the row.
                Grid.Value("IDApunte") = IDApunteProvisional()
            End If
        End Sub

        ''' <summary>
        ''' Runs before a cell edit is committed, so e.Value can still be replaced. Nothing here
        ''' runs while mblnContraPartida is True.
        ''' </summary>
        Protected Overridable Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
            If Not mblnContraPartida Then
                With Grid
                    Select Case e.Column.Index
                        Case .Columns.Item("IDCContable").Index
                            ' The typed account code is passed through PuntoPorCero with the
                            ' auxiliary digit count and the current fiscal year. The returned text
                            ' replaces e.Value, so the grid stores that result rather than what
                            ' was typed.
                            e.Value = PuntoPorCero(Nz(e.Value, String.Empty), mintDigitosAuxiliar, mstrEjercicioActual)
                            If Len(e.Value) > 0 Then
                                Dim Alta As New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
                                ' Makes sure the account is set up in the row's fiscal year before
                                ' the value is committed. The three optional arguments are
                                ' omitted.
                                Alta.AltaCContableEnEjercicios(.Value("IDEjercicio"), e.Value, , , )
                            End If

                            ' Assigned even when the code came back empty, so mstrNContador always
                            ' holds the last account committed through this column.
                            mstrNContador = e.Value

                        Case .Columns.Item("FechaApunte").Index
                            ' The date is shared by the whole entry. Every row with the same
                            ' NAsiento is wrapped in BusinessData and run through the FechaApunte
                            ' business rule, and every column is copied back so that fields the
                            ' rule derives from the date are also updated. For example, if entry
                            ' 12 has three lines, all three receive the new date and recalculated
                            ' fields.
                            If Grid.RecordCount > 0 Then
                                Dim DC As New Cyrinex.Expertis.Business.Financiero.DiarioContable()
                                Dim fFiltro As New Engine.Filter
                                fFiltro.Add(New NumberFilterItem("NAsiento", .Value("NAsiento")))
                                ' DataTable.Select returns an array of rows, so writing to those
                                ' rows inside the loop does not disturb the enumeration.
                                For Each rwApunte As DataRow In CType(Grid.DataSource, DataTable).Select(fFiltro.Compose(New AdoFilterComposer))
                                    Dim bdBusinessData As BusinessData = New BusinessData(rwApunte)
                                    bdBusinessData = DC.ApplyBusinessRule("FechaApunte", _
                                                                          e.Value, _
                                                                          bdBusinessData)
                                    For Each columna As DataColumn In rwApunte.Table.Columns
                                        rwApunte(columna.ColumnName) = bdBusinessData.Item(columna.ColumnName)
                                    Next
                                Next
                            End If

                        ' The entry type is likewise shared, so it is copied directly to every
                        ' line of the same entry without any business rule.
                        Case .Columns.Item("IDTipoApunte").Index
                            If Grid.RecordCount > 0 Then
                                Dim fFiltro As New Engine.Filter
                                fFiltro.Add(New NumberFilterItem("NAsiento", .Value("NAsiento")))
                                For Each rwApunte As DataRow In CType(Grid.DataSource, DataTable).Select(fFiltro.Compose(New AdoFilterComposer))
                                    rwApunte("IDTipoApunte") = e.Value
                                Next
                            End If

                        Case .Columns.Item("NAsiento").Index
                            ' Saves the entry number before the edit commits. Grid_CellUpdated
                            ' moves sibling lines from this old number to the new one, and the
                            ' record handler skips its recalculation until this value is back to
                            ' -1.
                            mintNAsientoOld = .Value("NAsiento")

                        ' Clearing the work number also clears the linked IDObra. Grid_CellUpdated
                        ' repeats the same check after the commit.
                        Case .Columns.Item("NObra").Index
                            'Si el numero de obra se pone nulo ponemos el nº de obra a relacionar a null
                            If Length(CType(Grid, GridEX).GetValue("NObra")) = 0 Then
                                CType(Grid, GridEX).SetValue("IDObra", DBNull.Value)
                            End If

                    End Select
                End With
            End If
        End Sub

        ''' <summary>
        ''' Runs after a cell value has been committed, reacting to the column key rather than the
        ''' index.
        ''' </summary>
        Protected Overridable Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
            With Grid
                Select Case e.Column.Key
                    Case "IDCContable"
                        If Length(.Value("IDCContable")) > 0 Then
                            ' Refreshes the description and balance panel for the newly entered
                            ' account.
                            MostrarDatosCuenta(.Value("IDCContable") & String.Empty)
                        End If
                    Case "FechaApunte"
                        ' New lines default to the date last entered, so consecutive lines of an
                        ' entry keep the same date.
                        .Columns("FechaApunte").DefaultValue = .Value("FechaApunte")

                    Case "ImpDebeA"
                        mblnEditandoDebe = False

                    Case "NAsiento"
                        ' Renumbers the whole entry: every line still carrying the old number
                        ' moves to the new one. For example, changing a line from 5 to 7 moves all
                        ' lines of entry 5 to 7. Setting -1 afterwards re-enables the
                        ' recalculation in Grid_RecordAdded_Updated_Deleted. When the saved number
                        ' is 0 or already -1, nothing is moved.
                        If mintNAsientoOld > 0 AndAlso Grid.RecordCount > 0 Then
                            Dim intIDAsiento As Integer = .Value("NAsiento")
                            Dim fAsiento As New Cyrinex.Expertis.Engine.Filter
                            fAsiento.Add(New NumberFilterItem("NAsiento", mintNAsientoOld))
                            For Each rwLinea As DataRow In CType(Grid.DataSource, DataTable).Select(fAsiento.Compose(New AdoFilterComposer))
                                rwLinea("NAsiento") = intIDAsiento
                            Next
                            mintNAsientoOld = -1
                        End If

                    Case "NObra"
                        'Si el numero de obra se pone nulo ponemos el nº de obra a relacionar a null
                        If Length(CType(Grid, GridEX).GetValue("NObra")) = 0 Then
                            CType(Grid, GridEX).SetValue("IDObra", DBNull.Value)
                        End If

                End Select
            End With
        End Sub
        ''' <summary>
        ''' Before a row edit is committed, the account is re-validated, and the current row's date
        ''' and entry type are pushed to the other lines of the same entry. That copying runs
        ''' whether or not validation has set e.Cancel.
        ''' </summary>
        Protected Overridable Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord
            If Not ValidaCContableEjercicio() Then e.Cancel = True
            With Grid
                If .RowCount > 0 Then
                    Dim DC As New Cyrinex.Expertis.Business.Financiero.DiarioContable()
                    ' Every row in the table is scanned, and only rows with the same NAsiento
                    ' whose date or type differs from the current row are touched. A differing
                    ' date goes through the FechaApunte business rule, as in Grid_UpdatingCell,
                    ' while the type is copied directly.
                    For Each rwApunte As DataRow In CType(CType(Grid.DataSource, DataTable).Select(), DataRow())
                        If rwApunte("NAsiento") = .Value("NAsiento") AndAlso _
                        (rwApunte("FechaApunte") <> .Value("FechaApunte") OrElse rwApunte("IDTipoApunte") <> .Value("IDTipoAPunte")) Then
                            If rwApunte("FechaApunte") <> .Value("FechaApunte") Then
                                Dim bdBusinessData As BusinessData = New BusinessData(rwApunte)
                                bdBusinessData = DC.ApplyBusinessRule("FechaApunte", _
                                                                      CType(Grid, GridEX).GetValue("FechaApunte"), _
                                                                      bdBusinessData)
                                For Each columna As DataColumn In rwApunte.Table.Columns
                                    rwApunte(columna.ColumnName) = bdBusinessData.Item(columna.ColumnName)
                                Next
                            End If
                            If rwApunte("IDTipoApunte") <> .Value("IDTipoApunte") Then
                                rwApunte("IDTipoApunte") = .Value("IDTipoAPunte")
                            End If
                        End If
                    Next
                End If
            End With
            ' The accept button is enabled only when the edit was not cancelled.
            If Not e.Cancel Then Me.Aceptar1.Enabled = InheritableBoolean.True
        End Sub

        ''' <summary>
        ''' Shared handler for add, update and delete. It does nothing while an entry renumbering is
        ''' still pending (mintNAsientoOld not -1).
        ''' </summary>
        Protected Overridable Sub Grid_RecordAdded_Updated_Deleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.RecordAdded, Grid.RecordUpdated, Grid.RecordsDeleted
            If mintNAsientoOld = -1 Then
                ' Moves the current column back to index 1 after the change.
                Grid.Col = 1

                'Recalcula Totales para contrapartida
                Call CalcularTotales()

                'Rellena la "GridError"
                CrearGridDescuadres()

                'Crea los apuntes de contrapartida
                If jngDescuadres.RowCount > 0 Then mdtContraPartida = CrearAsientoContrapartida()

                ' Totals are recalculated and CrearGridDescuadres fills jngDescuadres; counterpart
                ' lines are rebuilt only when that grid has rows. With no imbalances,
                ' mdtContraPartida keeps whatever it held before.
                Me.Aceptar1.Enabled = InheritableBoolean.True

                'Para que mantenga el tipo de apunte.
                Grid.Columns("IDTipoApunte").DefaultValue = Grid.Value("IDTipoApunte")

            End If
        End Sub

#End Region

#Region "Eventos del GridEx"
        ''' <summary>
        ''' Supplies fixed filters for the grid's advanced search. Account lookups are limited to
        ''' the current fiscal year, and currency lookups are compared against mstrMonedaIntA.
        ''' </summary>
        Protected Overridable Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
            Select Case e.Key
                Case "IDCContable"
                    e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual))
                Case "IDMoneda"
                    e.Filter.Add(New StringFilterItem("IDMoneda", CType(5, FilterOperator), mstrMonedaIntA))
            End Select
        End Sub

        ''' <summary>
        ''' Keeps the account panel in step with the selected row; it is skipped when the grid has
        ''' no rows.
        ''' </summary>
        Protected Overridable Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
            With Grid
                If .RowCount > 0 Then MostrarDatosCuenta(.Value("IDCContable") & String.Empty)
            End With
        End Sub

        ''' <summary>
        ''' The panel is reset first, so an empty account leaves a blank description, a zero balance
        ''' and the positive colour. Otherwise the description starts from the grid row and the
        ''' balance comes from vFrmAsientoSaldoAB, filtered by account and current fiscal year.
        ''' </summary>
        Protected Overridable Sub MostrarDatosCuenta(ByVal strIDCContable As String)
            fwiDescCContable.Text = String.Empty
            fwiSaldoCuenta.Value = 0
            fwiSaldoCuenta.ForeColor = cnColorPositivo

            With Grid
                If Length(strIDCContable) > 0 Then
                    fwiDescCContable.Text = Trim(.Value("DescCContable") & String.Empty)

                    Dim f As New Cyrinex.Expertis.Engine.Filter
                    f.Add("IDCContable", FilterOperator.Equal, strIDCContable)
                    f.Add("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual)

                    Dim dtSaldoCuenta As DataTable = New DataEngine().Filter("vFrmAsientoSaldoAB", f)

                    If dtSaldoCuenta.Rows.Count > 0 Then
                        fwiSaldoCuenta.Value = Nz(dtSaldoCuenta.Rows(0).Item("SaldoA"), 0)

                        ' The description from the balance view takes priority. When that view
                        ' lacks the column, or returns no rows, tbPlancontable is read with the
                        ' same account-and-year filter; if that also returns nothing, the grid's
                        ' description stays.
                        If dtSaldoCuenta.Columns.Contains("DescCContable") Then
                            fwiDescCContable.Text = dtSaldoCuenta.Rows(0).Item("DescCContable") & String.Empty
                        Else
                            Dim dtDescCContable As DataTable = New DataEngine().Filter("tbPlancontable", f)
                            If dtDescCContable.Rows.Count > 0 Then
                                fwiDescCContable.Text = dtDescCContable.Rows(0).Item("DescCContable") & String.Empty
                            End If
                        End If
                    Else
                        Dim dtDescCContable As DataTable = New DataEngine().Filter("tbPlancontable", f)
                        If dtDescCContable.Rows.Count > 0 Then
                            fwiDescCContable.Text = dtDescCContable.Rows(0).Item("DescCContable") & String.Empty
                        End If
                    End If
                    ' A negative balance is shown in cnColorNegativo and zero or positive in
                    ' cnColorPositivo.
                    fwiSaldoCuenta.ForeColor = CType(IIf(fwiSaldoCuenta.Value < 0, cnColorNegativo, cnColorPositivo), System.Drawing.Color)
                End If
            End With
        End Sub
        ''' <summary>
        ''' Acts only on clicks that land on a cell with a resolvable column, opening the analytic
        ''' or note dialog for the current row.
        ''' </summary>
        Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
            Dim grdAreaClicked As Janus.Windows.GridEX.GridArea
            Dim grdColumn As Janus.Windows.GridEX.GridEXColumn
            Dim intIDAsiento As Integer
            Dim blnCuentaAnalitica As Boolean
            Dim dblImpor As Double
            Dim dtmFecha As Date
            Dim strDebeHaber As String
            Dim strCuenta As String
            Dim strLinea As String
            Dim dtcUltimaModificacion As DataTable
            Dim enumTipoAnalitica As enumtaTipoAnalitica

            With Grid
                grdAreaClicked = .HitTest()

                If grdAreaClicked = GridArea.Cell Then
                    grdColumn = .ColumnFromPoint

                    If Not grdColumn Is Nothing Then
                        Select Case grdColumn.Key
                            Case "CuentaAnalitica"
                                ' The analytic amount is the debit when it is non-zero, otherwise
                                ' the credit, with "D" or "H" marking the side. For example, a
                                ' debit of 0 and a credit of 150 gives 150 with "H".
                                If .Row <> -1 AndAlso Length(Grid.Value("IDCContable")) > 0 Then
                                    strLinea = Grid.Value("DescApunte") & String.Empty
                                    dtmFecha = Grid.Value("FechaApunte")
                                    strCuenta = Grid.Value("IDCContable") & String.Empty
                                    blnCuentaAnalitica = Nz(Grid.Value("CuentaAnalitica"), False)
                                    If Nz(Grid.Value("ImpDebeA"), 0) = 0 Then
                                        dblImpor = Nz(Grid.Value("ImpHaberA"), 0)
                                        strDebeHaber = "H"
                                    Else
                                        dblImpor = Nz(Grid.Value("ImpDebeA"), 0)
                                        strDebeHaber = "D"
                                    End If
                                    ' The analytic form opens for analytic accounts when
                                    ' mintContAnaliticaTipo is 1, or for any account when it is 2.
                                    ' The distribution type is Libre unless mTipoPantallaAsiento
                                    ' is 1, in which case it is General.
                                    If (blnCuentaAnalitica AndAlso mintContAnaliticaTipo = 1) OrElse mintContAnaliticaTipo = 2 Then
                                        enumTipoAnalitica = enumtaTipoAnalitica.Libre
                                        If mTipoPantallaAsiento = 1 Then
                                            enumTipoAnalitica = enumtaTipoAnalitica.General
                                        End If

                                        AbrirFormularioDiarioAnalitica(enumTipoAnalitica, _
                                                                       blnCuentaAnalitica, _
                                                                       strCuenta, _
                                                                       strLinea, _
                                                                       dblImpor, _
                                                                       strDebeHaber, _
                                                                       Analitica, _
                                                                       dtmFecha, _
                                                                       Grid.Value("IDApunte"))

                                        ' The row is reformatted after the dialog, and pending
                                        ' changes in Analitica enable the accept button.
                                        FormatearGrid(Grid.GetRow)

                                        dtcUltimaModificacion = Analitica.GetChanges

                                        If Not (dtcUltimaModificacion Is Nothing) AndAlso dtcUltimaModificacion.Rows.Count > 0 Then Me.Aceptar1.Enabled = InheritableBoolean.True

                                    Else
                                        ' When the analytic form is not opened, a message is shown
                                        ' only for non-analytic accounts; both paths leave the
                                        ' handler.
                                        If Not blnCuentaAnalitica Then
                                            ExpertisApp.GenerateMessage("La Cuenta Contable, no es analítica.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Exit Sub
                                        End If

                                        Exit Sub
                                    End If
                                End If

                            ' A row without text opens the notes dialog as a new note, reusing
                            ' MIntNumNota once it has been assigned. A row with text opens it in
                            ' edit mode with its existing number and text.
                            Case "Texto"
                                Dim objNotas As FrmNotasAsientos
                                objNotas = New FrmNotasAsientos
                                If Length(Grid.GetValue("Texto")) = 0 Then
                                    objNotas.ModoVentana = FrmNotasAsientos.Modos.Alta
                                    objNotas.UsuarioNota = ExpertisApp.ExecuteTask(Of String)(AddressOf Operario.ObtenerDescOperarioUsuario)
                                    If MIntNumNota > 0 Then
                                        objNotas.NumeroNota = MIntNumNota
                                    End If
                                Else
                                    objNotas.ModoVentana = FrmNotasAsientos.Modos.Modificacion
                                    objNotas.NumeroNota = Nz(Grid.GetValue("NumeroTexto"), 0)
                                    objNotas.UsuarioNota = ExpertisApp.ExecuteTask(Of String)(AddressOf Operario.ObtenerDescOperarioUsuario)
                                    objNotas.TextoNota = Nz(Grid.GetValue("Texto"), String.Empty)
                                End If
                                If objNotas.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                    Grid.SetValue("Texto", objNotas.TextoNota)
                                    ' On the first note added in this form, the dialog's number
                                    ' becomes MIntNumNota; every later new note is written with
                                    ' that same NumeroTexto.
                                    If objNotas.ModoVentana = FrmNotasAsientos.Modos.Alta Then
                                        If MIntNumNota = 0 Then
                                            MIntNumNota = objNotas.NumeroNota
                                        End If
                                        Grid.SetValue("NumeroTexto", MIntNumNota)
                                    End If
                                End If
                                ' A form shown with ShowDialog is not disposed on close, so it is
                                ' released here.
                                objNotas.Dispose()
                        End Select
                    End If
                End If
            End With
        End Sub

        ''' <summary>
        ''' Each row's appearance is delegated to FormatearGrid, the same routine the analytic click
        ''' calls after its dialog closes.
        ''' </summary>
        Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
            FormatearGrid(e.Row)
        End Sub

#End Region

    End Class

End Namespace
