Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega

''' <summary>The intake's line grids: what each lookup offers, the cells a line keeps, new lines' defaults and the rows' styles.</summary>
Partial Public Class BdgEntrada

#Region "jsgAnalisis"

    ''' <summary>A saved line keeps its variable (chosen on the new line only); what comes with the variable is not typed.</summary>
    Private Sub jsgAnalisis_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsgAnalisis.EditingCell
        Select Case e.Column.Key
            Case "IDVariable"
                If jsgAnalisis.Row = -1 Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                End If
            Case "Abreviatura", "Minimo", "Maximo", "DescUdMedida"
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>A numeric variable's value outside its minimum and maximum (or not a number) shows in the out-of-range style.</summary>
    Private Sub jsgAnalisis_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jsgAnalisis.FormattingRow
        If CInt(Nz(e.Row.Cells("TipoVariable").Value, 0)) <> BdgTipoVariable.Numérico Then Exit Sub
        If Not IsNumeric(e.Row.Cells("Valor").Value) Then
            e.Row.RowStyle = jsgAnalisis.FormatStyles("fmtNotFitValue")
        Else
            Dim dblValor As Double = CDbl(e.Row.Cells("Valor").Value)
            Dim dblMaximo As Double = CDbl(Nz(e.Row.Cells("Maximo").Value, 0))
            Dim dblMinimo As Double = CDbl(Nz(e.Row.Cells("Minimo").Value, 0))
            If dblMaximo = dblMinimo Then
                If dblValor <> dblMaximo Then e.Row.RowStyle = jsgAnalisis.FormatStyles("fmtNotFitValue")
            ElseIf dblValor > dblMaximo Or dblValor < dblMinimo Then
                e.Row.RowStyle = jsgAnalisis.FormatStyles("fmtNotFitValue")
            End If
        End If
    End Sub

    ''' <summary>The value of a line whose variable takes a list is chosen from that variable's values; any other is typed.</summary>
    Private Sub jsgAnalisis_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgAnalisis.SelectionChanged
        Dim colValor As Janus.Windows.GridEX.GridEXColumn = jsgAnalisis.Columns("Valor")
        Dim dtValores As DataTable = Nothing
        If jsgAnalisis.Row <> -1 AndAlso jsgAnalisis.RecordCount > 0 AndAlso Nz(jsgAnalisis.GetValue("Lista"), False) Then
            dtValores = New BdgVariableValor().Filter(New StringFilterItem("IDVariable", jsgAnalisis.GetValue("IDVariable") & String.Empty))
        End If
        If Not dtValores Is Nothing AndAlso dtValores.Rows.Count > 0 Then
            colValor.HasValueList = True
            colValor.ValueList.PopulateValueList(dtValores.DefaultView, "Valor", "Valor")
            colValor.EditType = Janus.Windows.GridEX.EditType.DropDownList
        Else
            colValor.HasValueList = False
            colValor.EditType = Janus.Windows.GridEX.EditType.TextBox
        End If
    End Sub

#End Region

#Region "jsgCartillista"

    ''' <summary>A saved grower's line keeps its grower (chosen on the new line by grower or booklet); his description and supplier come with him.</summary>
    Private Sub jsgCartillista_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsgCartillista.EditingCell
        Select Case e.Column.Key
            Case "IDCartillista", "NCartilla"
                If jsgCartillista.Row = -1 Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                End If
            Case "DescCartillista", "IDProveedor"
                e.Cancel = True
        End Select
    End Sub

#End Region

#Region "jsgDepositos"

    ''' <summary>A new deposit line needs its deposit and takes what is left of the net weight; a line with nothing to put in is refused.</summary>
    Private Sub jsgDepositos_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jsgDepositos.AddingRecord
        If Length(jsgDepositos.GetValue("IDDeposito")) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        If Nz(jsgDepositos.GetValue("Cantidad"), 0) = 0 Then
            Dim dblCantidad As Double = 0
            If IsNumeric(FwiNeto.Value) Then dblCantidad = CDbl(FwiNeto.Value)
            Dim dt As DataTable = jsgDepositos.DataSource
            If Not dt Is Nothing Then
                For Each dr As DataRow In dt.Rows
                    If dr.RowState <> DataRowState.Deleted Then dblCantidad -= CDbl(Nz(dr("Cantidad"), 0))
                Next
            End If
            If dblCantidad > 0 Then jsgDepositos.SetValue("Cantidad", dblCantidad)
        End If
        e.Cancel = Nz(jsgDepositos.GetValue("Cantidad"), 0) <= 0
    End Sub

    Private Sub jsgDepositos_AdvSearchNotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchNotInListEventArgs) Handles jsgDepositos.AdvSearchNotInList
        e.Cancel = True
    End Sub

    ''' <summary>The must goes into tanks: the deposits' lookup offers no barrels, cages or bottle racks.</summary>
    Private Sub jsgDepositos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles jsgDepositos.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDDeposito"
                e.Filter.Add(New NumberFilterItem("TipoDeposito", TipoDeposito.Deposito))
        End Select
    End Sub

    ''' <summary>
    ''' A line whose must stands in its deposit (its wine made on saving) keeps its deposit, item and
    ''' quantity; the wine and what comes with the deposit and item are never typed.
    ''' </summary>
    Private Sub jsgDepositos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsgDepositos.EditingCell
        Select Case e.Column.Key
            Case "IDDeposito", "IDArticulo", "Cantidad"
                If Length(jsgDepositos.GetValue("IDVino")) > 0 Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                ElseIf e.Column.Key <> "Cantidad" Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                End If
            Case "DescArticulo", "IDVino", "Ocupacion", "Capacidad", "CapacidadKg"
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>A line not saved yet whose quantity does not fit in what its deposit has free (its grape capacity, else its capacity) shows in the no-room style.</summary>
    Private Sub jsgDepositos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jsgDepositos.FormattingRow
        If Length(e.Row.Cells("IDVino").Value) > 0 OrElse Length(e.Row.Cells("IDDeposito").Value) = 0 Then Exit Sub
        Dim dblCapacidad As Double = CDbl(Nz(e.Row.Cells("CapacidadKg").Value, 0))
        If dblCapacidad = 0 Then dblCapacidad = CDbl(Nz(e.Row.Cells("Capacidad").Value, 0))
        If CDbl(Nz(e.Row.Cells("Cantidad").Value, 0)) > dblCapacidad - CDbl(Nz(e.Row.Cells("Ocupacion").Value, 0)) Then
            e.Row.RowStyle = jsgDepositos.FormatStyles("fmtSinCapacidad")
        End If
    End Sub

#End Region

#Region "jsgFincas"

    Private Sub jsgFincas_AdvSearchNotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchNotInListEventArgs) Handles jsgFincas.AdvSearchNotInList
        e.Cancel = True
    End Sub

    ''' <summary>The vineyards' lookup by supplier offers those the intake's supplier has on his growers' cards of the intake's harvest (the weighbridge's variant looks among all).</summary>
    Private Sub jsgFincas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles jsgFincas.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "CFinca"
                If jsgFincas.AdvSearchColumns.Item("CFinca").ViewName <> "frmBdgFincaPorProveedor" Then Exit Sub
                If IsNumeric(FwiVendimia.Text) Then e.Filter.Add(New NumberFilterItem("Vendimia", CInt(FwiVendimia.Text)))
                If Length(FwiIdProveedor.Value) > 0 Then e.Filter.Add(New StringFilterItem("IDProveedor", FwiIdProveedor.Value))
        End Select
    End Sub

    ''' <summary>A saved line keeps its vineyard (chosen on the new line only); its id and description come with it.</summary>
    Private Sub jsgFincas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsgFincas.EditingCell
        Select Case e.Column.Key
            Case "CFinca"
                If jsgFincas.Row = -1 Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                End If
            Case "IDFinca", "DescFinca"
                e.Cancel = True
        End Select
    End Sub

#End Region

#Region "jsgVariedades"

    Private Sub jsgVariedades_AdvSearchNotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchNotInListEventArgs) Handles jsgVariedades.AdvSearchNotInList
        e.Cancel = True
    End Sub

    ''' <summary>A saved line keeps its variety (chosen on the new line only); its description comes with it.</summary>
    Private Sub jsgVariedades_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsgVariedades.EditingCell
        Select Case e.Column.Key
            Case "IDVariedad"
                If jsgVariedades.Row = -1 Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                End If
            Case "DescVariedad"
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>Where the intake's breakdowns are checked (ComprobarDesgloses), a line whose variety is not the header's shows in the mismatch style.</summary>
    Private Sub jsgVariedades_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jsgVariedades.FormattingRow
        If Not mblComprobarDesglose OrElse CurrentRow Is Nothing Then Exit Sub
        If (e.Row.Cells("IDVariedad").Value & String.Empty) <> (CurrentRow("IDVariedad") & String.Empty) Then
            e.Row.RowStyle = jsgVariedades.FormatStyles("fmtDesglose")
        End If
    End Sub

#End Region

End Class
