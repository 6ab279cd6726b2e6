' Option Compare Text makes the string comparison in GrdVentasAlb_RecordChecked case-insensitive.
' The handlers keep the screen's filters consistent. Changing the management centre reloads the
' TPV combo. Choosing an article clears the type and family, choosing a type clears the family,
' and the family search only offers families of the chosen type. In the GrdVentasAlb grid,
' EditingCell and RecordChecked must run in that order: EditingCell stores the payment method in
' MStrIDFP, and RecordChecked then gives the new check state to every other row of the same
' albarán that has a different payment method.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine.DAO
Imports Cyrinex.Expertis.Engine.BE.BEDataEngine
Imports Cyrinex.Expertis.Engine.BE.BEBusinessFunctions
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class CIArqueoCajaTPV
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region "Filtros Específicos"

    Private Sub AdvCentroGestionCierre_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvCentroGestionCierre.SelectionChanged
        ' An empty centre leaves the combo's current list untouched.
        If Length(AdvCentroGestionCierre.Value) > 0 Then
            Dim dt As DataTable = LoadMaquinas(CType(AdvCentroGestionCierre.Value, String))
            If (Not dt Is Nothing) AndAlso (dt.Rows.Count > 0) Then
                CmbTPVCierre.DataSource = dt
            Else
                ' The rows of the bound table are emptied rather than the DataSource being
                ' replaced, so this cast assumes the combo is bound to a DataTable.
                If (Not CmbTPVCierre.DataSource Is Nothing) Then
                    CType(CmbTPVCierre.DataSource, DataTable).Rows.Clear()
                End If
            End If
        End If
    End Sub

#End Region

#Region "ValidacionesCentroGestionTipoFamiliaArticulo"

    ''' <summary>
    ''' Both SelectionChanged and Validated reset the family, so it is cleared whichever of the two
    ''' events follows a change of type.
    ''' </summary>
    Protected Overridable Sub AdvTipo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTipoVentasFact.SelectionChanged
        If Length(AdvTipoVentasFact.Value) > 0 Then
            AdvFamiliaVentasFact.Value = Nothing
            AdvFamiliaVentasFact.Text = String.Empty
        End If
    End Sub

    Protected Overridable Sub AdvTipo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvTipoVentasFact.Validated
        If Length(AdvTipoVentasFact.Value()) > 0 Then
            AdvFamiliaVentasFact.Value = Nothing
            AdvFamiliaVentasFact.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' An article overrides both type and family.
    ''' </summary>
    Protected Overridable Sub AdvArticulo_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvArticuloVentasFact.SelectionChanged
        If Length(AdvArticuloVentasFact.Value) > 0 Then
            Me.AdvTipoVentasFact.Value = Nothing
            Me.AdvTipoVentasFact.Text = String.Empty
            Me.AdvFamiliaVentasFact.Value = Nothing
            Me.AdvFamiliaVentasFact.Text = String.Empty
        End If
    End Sub

    Protected Overridable Sub AdvArticulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvArticuloVentasFact.Validated
        If Length(AdvArticuloVentasFact.Value()) > 0 Then
            Me.AdvTipoVentasFact.Value = Nothing
            Me.AdvTipoVentasFact.Text = String.Empty
            Me.AdvFamiliaVentasFact.Value = Nothing
            Me.AdvFamiliaVentasFact.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' With no type chosen, NoRowsFilterItem makes the family search return nothing, so a type must
    ''' be picked before a family.
    ''' </summary>
    Protected Overridable Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamiliaVentasFact.SetPredefinedFilter
        If Length(Me.AdvTipoVentasFact.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipoVentasFact.Value)
        Else
            e.Filter.Add(New NoRowsFilterItem())
        End If
    End Sub
#End Region

#Region " Modificaciones para poder cambiar contadores"
    Protected Delegate Sub SincronizarServidorConBBDDLocal(ByVal info As SincronizacionTPV.infoSincronizacion)

    ''' <summary>
    ''' Runs before the check changes, so MStrIDFP holds the payment method of the row the user is
    ''' checking.
    ''' </summary>
    Protected Overridable Sub GrdVentasAlb_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdVentasAlb.EditingCell
        Select Case Me.GrdVentasAlb.Columns(e.Column.Index).Key
            Case "Expertis.Check"
                MStrIDFP = GrdVentasAlb.Value(GrdVentasAlb.Columns("IDFormaPago").Index)
                Exit Select
        End Select
    End Sub

    Protected Overridable Sub GrdVentasAlb_FormattingRow(sender As Object, e As RowLoadEventArgs) _
        Handles GrdVentasAlb.FormattingRow
        ' Rows whose Estado is 2 take the grid's first format style.
        If (e.Row.Cells("Estado").Value = 2) Then e.Row.RowStyle = GrdVentasAlb.FormatStyles(0)
    End Sub

    Protected Overridable Sub GrdVentasAlb_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs) Handles GrdVentasAlb.RecordChecked
        ' This guard stops the cascade. Rows selected below have a different IDFormaPago, so if
        ' checking them raises this event again, the handler exits here. MStrIDFP is also emptied
        ' at the end.
        If MStrIDFP <> e.Row.DataRow("IDFormaPago") Then
            Exit Sub
        End If

        ' Worked example: the user checks a row of albarán A paid by P1. Rows of A paid by P2 or
        ' P3 match both conditions and get the same state. Other rows of A paid by P1 do not
        ' match.
        Dim GFC As New GridEXFilterCondition()
        GFC.Clear()
        GFC.AddCondition()
        GFC.Conditions(0).Column = GrdVentasAlb.Columns("IDAlbaran")
        GFC.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
        GFC.Conditions(0).Value1 = e.Row.DataRow("IDAlbaran")
        GFC.AddCondition()
        GFC.Conditions(1).Column = GrdVentasAlb.Columns("IDFormaPago")
        GFC.Conditions(1).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.NotEqual
        GFC.Conditions(1).Value1 = e.Row.DataRow("IDFormaPago")
        GrdVentasAlb.FindAll(GFC)
        ' CheckRecord and UnCheckRecord apply the user's new state to the rows FindAll just
        ' matched.
        If e.CheckState = Cyrinex.Expertis.Engine.UI.CheckStates.Checked Then
            GrdVentasAlb.CheckRecord()
        Else
            GrdVentasAlb.UnCheckRecord()
        End If
        ' The stored payment method and the selection are reset, so the next check starts clean.
        MStrIDFP = String.Empty
        GrdVentasAlb.SelectedItems.Clear()
    End Sub
#End Region

End Class
