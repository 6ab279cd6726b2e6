' Handles the grid events of a grouped work-part form. Numeric variable entries are checked and
' rounded. Formulas recomputes derived variable rows in place: 420/520/620 feed TC and IC, DEM
' feeds MVM, MVM/G feed ESTM, and ESTM/AZ feed ENRM. It reads inputs through CargarVariables and
' touches only rows passing the table's current view RowFilter. Observatory grid events control
' which cells are editable, set defaults for new rows, and rebuild the lines grid when an
' observatory is added. Option Compare Text makes string comparisons such as column keys and
' variable ids case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Bodega

Imports Cyrinex.Expertis.Business

#Region "Delegados"
Partial Public Class BdgParteTrabajoAgrup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Private Sub grdVariables_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles grdVariables.UpdatingCell
        ' Only the Valor cell of rows with TipoVariable 0 is checked; the error message treats
        ' that type as numeric, and other types pass through unchecked.
        If e.Column.Key = "Valor" AndAlso grdVariables.Value("TipoVariable") = 0 Then
            If Length(e.Value) > 0 Then
                If IsNumeric(e.Value) Then
                    ' ValorNumerico and the edited text both get the value rounded to the row's
                    ' NDecimales, so the two columns stay consistent.
                    grdVariables.SetValue("ValorNumerico", xRound(e.Value, grdVariables.Value("NDecimales")))
                    e.Value = xRound(e.Value, grdVariables.Value("NDecimales"))
                Else
                    ' Cancelling keeps the previous cell value rather than storing non-numeric
                    ' text.
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("La variable " & Quoted(grdVariables.Value("Abreviatura")) & " es de tipo numérico.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' An emptied Valor clears ValorNumerico to DBNull rather than zero.
                grdVariables.SetValue("ValorNumerico", DBNull.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the derived rows that depend on IdVariable and returns the same table it was
    ''' given. Every Select appends the DefaultView RowFilter, so only rows visible in the current
    ''' view are updated.
    ''' </summary>
    Private Function Formulas(ByVal dt As DataTable, ByVal IdVariable As String) As DataTable

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim val420 As String
            Dim val520 As String
            Dim val620 As String
            Dim valMVM As String
            Dim valG As String
            Dim valEstm As String
            Dim valAz As String
            Select Case IdVariable
                Case "420", "520", "620"
                    val420 = CargarVariables("420", dt)
                    val520 = CargarVariables("520", dt)
                    val620 = CargarVariables("620", dt)
                    ' TC needs both 420 and 520. IC additionally needs 620.
                    If Length(val420) > 0 AndAlso Length(val520) > 0 Then
                        ' A zero divisor sets TC to 0 instead of dividing. For example, 420 = 10
                        ' and 520 = 4 give TC = 2.5, rounded to TC's decimals.
                        If val520 <> 0 Then
                            For Each dr As DataRow In dt.Select("IdVariable = 'TC' AND (" & dt.DefaultView.RowFilter & ")")
                                Dim oVar As New BdgVariable
                                ' The TC variable definition is read for each matching row to get
                                ' its NDecimales; rows are skipped if no definition is found.
                                Dim dtVar As DataTable = oVar.SelOnPrimaryKey("TC")
                                If Not dtVar Is Nothing AndAlso dtVar.Rows.Count > 0 Then
                                    dr("ValorNumerico") = xRound(val420 / val520, dtVar.Rows(0)("NDecimales"))
                                    dr("Valor") = dr("ValorNumerico")
                                End If
                            Next
                        Else
                            For Each dr As DataRow In dt.Select("IdVariable = 'TC' AND (" & dt.DefaultView.RowFilter & ")")
                                dr("ValorNumerico") = 0
                                dr("Valor") = dr("ValorNumerico")
                            Next
                        End If
                        If Length(val620) > 0 Then


                            For Each dr As DataRow In dt.Select("IdVariable = 'IC' AND (" & dt.DefaultView.RowFilter & ")")
                                Dim oVar As New BdgVariable
                                Dim dtVar As DataTable = oVar.SelOnPrimaryKey("IC")
                                ' IC is the plain sum. With 10, 4 and 6 it gives 20, rounded to
                                ' IC's decimals.
                                dr("ValorNumerico") = xRound((CDbl(val420) + CDbl(val520) + CDbl(val620)), dtVar.Rows(0)("NDecimales"))
                                dr("Valor") = dr("ValorNumerico")
                            Next

                        Else
                            For Each dr As DataRow In dt.Select("IdVariable = 'IC' AND (" & dt.DefaultView.RowFilter & ")")
                                dr("ValorNumerico") = 0
                                dr("Valor") = dr("ValorNumerico")
                            Next
                        End If
                    Else
                        ' When 420 or 520 is missing, IC is cleared to DBNull while TC is set to
                        ' 0.
                        For Each dr As DataRow In dt.Select("IdVariable = 'IC' AND (" & dt.DefaultView.RowFilter & ")")
                            dr("ValorNumerico") = DBNull.Value
                            dr("Valor") = dr("ValorNumerico")
                        Next
                        For Each dr As DataRow In dt.Select("IdVariable = 'TC' AND (" & dt.DefaultView.RowFilter & ")")
                            dr("ValorNumerico") = 0
                            dr("Valor") = dr("ValorNumerico")
                        Next
                    End If
                Case "DEM"

                    Dim val As String = CargarVariables("DEM", dt)
                    If Length(val) > 0 Then

                        For Each dr As DataRow In dt.Select("IdVariable = 'MVM' AND (" & dt.DefaultView.RowFilter & ")")
                            Dim oVar As New BdgVariable
                            Dim dtVar As DataTable = oVar.SelOnPrimaryKey("MVM")
                            If Not dtVar Is Nothing AndAlso dtVar.Rows.Count > 0 Then
                                ' MVM is DEM divided by the fixed 1.0018, so DEM 1.0018 gives MVM
                                ' 1.
                                dr("ValorNumerico") = xRound((val / 1.0018), dtVar.Rows(0)("NDecimales"))
                                dr("Valor") = dr("ValorNumerico")
                            End If
                        Next

                        ' Recurses into the MVM case so ESTM, and then ENRM, are recalculated from
                        ' the new MVM. The chain ends because the ESTM case makes no further call.
                        Formulas(dt, "MVM")
                    Else
                        For Each dr As DataRow In dt.Select("IdVariable = 'MVM' AND (" & dt.DefaultView.RowFilter & ")")
                            dr("ValorNumerico") = 0
                            dr("Valor") = dr("ValorNumerico")
                        Next
                        Formulas(dt, "MVM")
                    End If
                Case "MVM", "G"
                    valMVM = CargarVariables("MVM", dt)
                    valG = CargarVariables("G", dt)
                    If Length(valMVM) > 0 AndAlso Length(valG) > 0 Then

                        For Each dr As DataRow In dt.Select("IdVariable = 'ESTM' AND (" & dt.DefaultView.RowFilter & ")")
                            Dim oVar As New BdgVariable
                            Dim dtVar As DataTable = oVar.SelOnPrimaryKey("ESTM")
                            If Not dtVar Is Nothing AndAlso dtVar.Rows.Count > 0 Then
                                ' ESTM is linear in MVM and quadratic in G. With MVM 1 and G 0 it
                                ' is 2589.8 - 2584.2 = 5.6 before rounding.
                                dr("ValorNumerico") = xRound(((2589.8 * valMVM) - (0.026 * valG * valG) + (3.64 * valG) - 2584.2), dtVar.Rows(0)("NDecimales"))
                                dr("Valor") = dr("ValorNumerico")
                            End If
                        Next

                    Else
                        For Each dr As DataRow In dt.Select("IdVariable = 'ESTM' AND (" & dt.DefaultView.RowFilter & ")")
                            dr("ValorNumerico") = 0
                            dr("Valor") = dr("ValorNumerico")
                        Next
                    End If
                    ' Runs whether ESTM was computed or reset to 0, so ENRM always follows the
                    ' current ESTM.
                    Formulas(dt, "ESTM")

                Case "ESTM", "AZ"

                    valEstm = CargarVariables("ESTM", dt)
                    valAz = CargarVariables("AZ", dt)
                    If Length(valEstm) > 0 AndAlso Length(valAz) > 0 Then

                        For Each dr As DataRow In dt.Select("IdVariable = 'ENRM' AND (" & dt.DefaultView.RowFilter & ")")
                            Dim oVar As New BdgVariable
                            Dim dtVar As DataTable = oVar.SelOnPrimaryKey("ENRM")
                            If Not dtVar Is Nothing AndAlso dtVar.Rows.Count > 0 Then
                                ' ENRM is ESTM minus AZ, with the string values converted
                                ' implicitly. For example, 5.6 and 1.6 give 4.
                                dr("ValorNumerico") = xRound((valEstm - valAz), dtVar.Rows(0)("NDecimales"))
                                dr("Valor") = dr("ValorNumerico")
                            End If
                        Next

                    Else
                        For Each dr As DataRow In dt.Select("IdVariable = 'ENRM' AND (" & dt.DefaultView.RowFilter & ")")
                            dr("ValorNumerico") = 0
                            dr("Valor") = dr("ValorNumerico")
                        Next
                    End If
            End Select
        End If

        Return dt
    End Function

    ''' <summary>
    ''' Returns the Valor text of the last visible row for IdVariable. If that row's Valor is empty,
    ''' it returns String.Empty. When no row matches, sResul is never assigned and stays Nothing.
    ''' </summary>
    Private Function CargarVariables(ByVal IdVariable As String, ByVal dt As DataTable) As String
        Dim sResul As String

        Dim Filtro As New Filter
        Filtro.Add("IdVariable", FilterOperator.Equal, IdVariable)
        ' The Filter is composed into an ADO expression and combined with the view filter,
        ' matching the visibility rule used in Formulas.
        For Each dr As DataRow In dt.Select(Filtro.Compose(New AdoFilterComposer) & " AND (" & dt.DefaultView.RowFilter & ")")
            If Not dr Is Nothing AndAlso Length(dr("Valor")) > 0 Then
                sResul = dr("Valor")
            Else
                sResul = String.Empty
            End If
        Next
        Return sResul
    End Function


    Private Sub GrdObservatorios_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdObservatorios.AddingRecord
        ' A new observatory row cannot be committed without an IDObservatorio.
        If Length(GrdObservatorios.GetValue("IDObservatorio")) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir un observatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub GrdObservatorios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdObservatorios.Click
        ' The analysis reloads only for clicks on a record or cell, not on headers or empty grid
        ' space.
        Dim gArea As Janus.Windows.GridEX.GridArea = GrdObservatorios.HitTest()
        If gArea = Janus.Windows.GridEX.GridArea.Record OrElse gArea = Janus.Windows.GridEX.GridArea.Cell Then
            LoadAnalisisObservatorio()
        End If
    End Sub

    Private Sub GrdObservatorios_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdObservatorios.EditingCell
        Select Case e.Column.Key
            Case "IDObservatorio"
                ' IDObservatorio can only be chosen, with its ellipsis button, on the new-record
                ' row (Row -1). Existing rows keep their observatory fixed.
                If GrdObservatorios.Row <> -1 Then
                    e.Cancel = True
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                End If
            Case "Marca"
                ' Marca cannot be edited on the new-record row.
                If GrdObservatorios.Row = -1 Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub GrdObservatorios_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdObservatorios.GotFocus
        ' Defaults are refreshed on focus so new observatory rows link to the header record
        ' currently shown and start unmarked.
        GrdObservatorios.Columns("IDParteAgrupado").DefaultValue = CurrentRow("IDParteAgrupado")
        GrdObservatorios.Columns("Marca").DefaultValue = False

    End Sub

    Private Sub GrdObservatorios_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdObservatorios.RecordAdded
        Dim iID As String = GrdObservatorios.GetValue("IDObservatorio")

        Dim IDParte As Guid = CurrentRow("IDParteAgrupado")
        ' The current lines table is passed in with the new observatory and the header id. The
        ' lines grid is then replaced by the table InsertarFincasObservatorio returns.
        Dim oData As New ObraParteAgrupadoObservatorio.DataInsFincaObs(iID, IDParte, GridLineas.DataSource)
        GridLineas.DataSource = ExpertisApp.ExecuteTask(Of ObraParteAgrupadoObservatorio.DataInsFincaObs, DataTable)(AddressOf ObraParteAgrupadoObservatorio.InsertarFincasObservatorio, oData)

    End Sub
    Private Sub GrdObservatorios_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdObservatorios.SelectionChanged
        LoadAnalisisObservatorio()
    End Sub


    Private Sub MarcarDesmarcarTodos(ByVal blnMarcar As Boolean)

        ' Acts only on saved records; new records are left untouched.
        If RecordsState = UI.RecordsState.Existing Then

            For Each drL As DataRow In CType(GridLineas.DataSource, DataTable).Select
                drL("Marca") = blnMarcar
            Next

            For Each drV As DataRow In CType(GrdObservatorios.DataSource, DataTable).Select
                drV("Marca") = blnMarcar
            Next

            ' Percentages are assigned after all marks change and before the Ok click saves, so
            ' the saved data reflects the new marks.
            AsignarPorcentaje()
            Ok.InvokeOnClick()

        End If

    End Sub

    Private Sub CmdChkAll_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdChkAll.Click
        MarcarDesmarcarTodos(True)
    End Sub

    Private Sub CmdUnChkAll_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdUnChkAll.Click
        MarcarDesmarcarTodos(False)
    End Sub

    Private Sub BtnObservaciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnObservaciones.Click
        Dim frm As New CommonClasses.FormularioTexto
        frm.CrearObservaciones = False
        ' Nz turns a null Observaciones into an empty string for the dialog. Only an OK result
        ' writes the edited text back.
        frm.Texto = Nz(CurrentRow("Observaciones"), String.Empty)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            CurrentRow("Observaciones") = Nz(frm.Texto, String.Empty)
        End If
    End Sub
End Class
#End Region
