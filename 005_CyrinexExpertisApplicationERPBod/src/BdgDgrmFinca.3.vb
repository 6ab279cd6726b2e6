' Code-behind for a plot-diagram form, driven by context-menu actions on the selected shape, a
' variable search box with a date picker, and a tree of plot characteristics. The menu handlers
' look up the selected shape's plot to open a related work order, or change the shape's colours
' and layer and flag the form as edited. Picking a variable stores its row in mCurrentVarRow (plus
' its value list in mCurrentVarValues for list variables), redraws the legend and then recolours
' every shape from the values at the chosen date. Ticking tree nodes rebuilds a row filter on
' mdtFincas, whose DefaultView then decides which shapes stay visible. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class BdgDgrmFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Menú"
    ''' <summary>
    ''' Looks up the plot whose key is the selected shape's key and opens the OBRAFINCA form
    ''' filtered on that plot's IDObra; with no selected key nothing happens.
    ''' </summary>
    Private Sub MnuVerObra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuVerObra.Click
        If Len(SelectedShape.Key) > 0 Then
            Dim oBE As New Business.Bodega.BdgFinca
            Dim dt As DataTable = oBE.SelOnPrimaryKey(SelectedShape.Key)
            If (Not dt Is Nothing) And dt.Rows.Count > 0 Then
                If Length(dt.Rows(0)("IDObra")) > 0 Then
                    ExpertisApp.OpenForm("OBRAFINCA", New NumberFilterItem("IDObra", FilterOperator.Equal, dt.Rows(0)("IDObra")), Nothing, Nothing)
                Else
                    ExpertisApp.GenerateMessage("Esta Finca no tiene asignada ninguna Obra Padre", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only checks that a shape with a key is selected; the MBOBRA form is opened with no filter.
    ''' </summary>
    Private Sub MnuBonosTrabajo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuBonosTrabajo.Click
        If Len(SelectedShape.Key) = 0 Then Exit Sub

        ExpertisApp.OpenForm("MBOBRA", Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the same OBRAFINCA form as MnuVerObra_Click, but matches the IDObra filter against the
    ''' plot's IDObraCampaña value.
    ''' </summary>
    Private Sub MnuVerObraCampaña_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuVerObraCampaña.Click
        If Len(SelectedShape.Key) > 0 Then
            Dim oBE As New Business.Bodega.BdgFinca
            Dim dt As DataTable = oBE.SelOnPrimaryKey(SelectedShape.Key)
            If (Not dt Is Nothing) And dt.Rows.Count > 0 Then
                If Length(dt.Rows(0)("IDObraCampaña")) > 0 Then
                    ExpertisApp.OpenForm("OBRAFINCA", New NumberFilterItem("IDObra", FilterOperator.Equal, dt.Rows(0)("IDObraCampaña")), Nothing, Nothing)
                Else
                    ExpertisApp.GenerateMessage("Esta Finca no tiene asignada ninguna Obra Campaña", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        End If
    End Sub

    Private Sub MnuTextColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTextColor.Click
        Dim dg As New ColorDialog

        ' Seeds the dialog's custom palette with the shape's current text colour so the user can
        ' pick it again.
        dg.CustomColors = New Integer() {SelectedShape.ForeColorToInt}
        If dg.ShowDialog = DialogResult.OK Then
            SelectedShape.ForeColor = dg.Color
            ' Marks the form as edited before repainting, so the colour change is kept as an
            ' unsaved edit.
            Me.CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If
    End Sub

    Private Sub MnuBorderColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuBorderColor.Click
        Dim dg As New ColorDialog

        dg.CustomColors = New Integer() {SelectedShape.BorderColorToInt}
        If dg.ShowDialog = DialogResult.OK Then
            SelectedShape.BorderColor = dg.Color
            Me.CambioEstadoEdicion()
            PaintPanel.Refresh()
        End If

    End Sub

    Private Sub MnuOrderBottom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuOrderBottom.Click
        ' Layer 0 and MnuOrderTop's layer 1 are the only values set here; neither handler repaints
        ' the panel.
        SelectedShape.Layer = 0
        Me.CambioEstadoEdicion()
    End Sub

    Private Sub MnuOrderTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuOrderTop.Click
        SelectedShape.Layer = 1
        Me.CambioEstadoEdicion()
    End Sub
#End Region

#Region " Variables "
    Private Sub AdvVariable_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvVariable.SelectionChanged
        ' Cleared first, so an empty selection, or one whose IDVariable is null, leaves no current
        ' variable and the later steps see none.
        mCurrentVarRow = Nothing
        If Not (e.Selected Is Nothing OrElse e.Selected.Rows(0).IsNull("IDVariable")) Then
            mCurrentVarRow = e.Selected.Rows(0)
            ' For list variables the allowed values, with their colours, are loaded once here and
            ' reused by the legend and by the shape colouring.
            If mCurrentVarRow("Lista") Then
                Dim oBE As New BdgVariableValor
                mCurrentVarValues = oBE.Filter(New StringFilterItem("IDVariable", FilterOperator.Equal, mCurrentVarRow("IDVariable")), Nothing, Nothing)
            End If
        End If

        ' Order matters: the legend is reset and redrawn, the plots are reinitialised, and only
        ' then are the shapes filled for the new variable.
        MostrarColoresVariable()
        InicializaFinca()
        RellenarFincasConColores()
    End Sub

    Private Sub ResetColorVariable()
        pnlVarColors.Maximo = 0R
        pnlVarColors.Minimo = 0R
        pnlVarColors.ColorMaximo = Color.Empty
        pnlVarColors.ColorMinimo = Color.Empty
        pnlVarColors.Refresh()
        ' Besides clearing the legend's range and colours, hides GraficPnl.
        Me.GraficPnl.Visible = False
    End Sub

    Private Sub AdvVariable_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvVariable.LostFocus
        ' Only an empty search box resets the legend and plots; leaving focus with text still in
        ' the box changes nothing.
        If Length(AdvVariable.Text) = 0 Then
            ResetColorVariable()
            InicializaFinca()
        End If
    End Sub

    Private Sub cbxFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFecha.ValueChanged
        RellenarFincasConColores()
    End Sub

    Private Sub RellenarFincasConColores()
        If grf Is Nothing Then Exit Sub
        ' Continues only when a variable is selected and the date picker holds a date.
        If Not (Not mCurrentVarRow Is Nothing AndAlso Not cbxFecha.IsNullDate) Then Exit Sub

        Dim oSt As New BdgFincaVariable.StValoresEnFecha(mCurrentVarRow("IDVariable"), CDate(cbxFecha.Value))
        ' Gets each plot's value of the variable at the chosen date through the ValoresEnFecha
        ' task.
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of BdgFincaVariable.StValoresEnFecha, DataTable)(AddressOf BdgFincaVariable.ValoresEnFecha, oSt)
        Dim strCampo As String
        ' Numeric variables need all four range fields to build a gradient and exit without
        ' repainting if any is null; strCampo then picks ValorNumerico for numeric variables and
        ' Valor otherwise.
        If mCurrentVarRow("TipoVariable") = BdgTipoVariable.Numerico Then
            If _
                mCurrentVarRow.IsNull("Minimo") OrElse mCurrentVarRow.IsNull("Maximo") OrElse _
                mCurrentVarRow.IsNull("ColorMinimo") OrElse mCurrentVarRow.IsNull("ColorMaximo") _
            Then Exit Sub
            strCampo = "ValorNumerico"
        Else
            strCampo = "Valor"
        End If

        If Not dt Is Nothing Then
            Dim dv As New DataView(dt)
            ' Sorting on IDFinca lets Find look up each shape by its key.
            dv.Sort = "IDFinca"
            For Each shp As Shape In grf.Shapes

                ' Every shape loses its fill first, so shapes with no value at this date end up
                ' uncoloured.
                shp.BackColor = Color.Empty
                ' Len is used as a Boolean here: a key of length 0 is False and the shape is
                ' skipped.
                If Len(shp.Key) Then
                    Dim pos As Integer = dv.Find(shp.Key)
                    If pos >= 0 Then
                        Dim rowFinca As DataRow = dv(pos).Row

                        If mCurrentVarRow("Lista") Then
                            If Not mCurrentVarValues Is Nothing Then
                                ' Matches the plot's value against the variable's value list on
                                ' the same column name, and the first matching entry's Color, if
                                ' not null, becomes the fill.
                                Dim FilteredRows As DataRow() = mCurrentVarValues.Select(AdoFilterComposer.ComposeStringFilter(strCampo, FilterOperator.Equal, rowFinca(strCampo)))
                                If FilteredRows.Length <> 0 Then
                                    If Not FilteredRows(0).IsNull("Color") Then shp.BackColor = Color.FromArgb(CInt(FilteredRows(0)("Color")))
                                End If
                            End If
                        Else
                            ' Non-list variables get a colour interpolated between the variable's
                            ' minimum and maximum colours.
                            shp.BackColor = GetVarValueColor(CDbl(mCurrentVarRow("Minimo")), CDbl(mCurrentVarRow("Maximo")), Color.FromArgb(CInt(mCurrentVarRow("ColorMinimo"))), Color.FromArgb(CInt(mCurrentVarRow("ColorMaximo"))), CDbl(rowFinca("ValorNumerico")))
                        End If
                        Dim VarText As String
                        If IsNumeric(rowFinca(strCampo)) Then
                            ' Numeric values are formatted with "#.0#", so 12 shows as "12.0" and
                            ' 3.456 as "3.46".
                            VarText = CDbl(rowFinca(strCampo)).ToString("#.0#")
                        Else
                            VarText = CStr(rowFinca(strCampo))
                        End If
                        ' The label is the value's date, a line break, then the abbreviation and
                        ' value, such as a date followed by "Abbr = 12.0".
                        shp.VarText = rowFinca("Fecha") & vbNewLine & mCurrentVarRow("Abreviatura") & " = " & VarText
                    Else
                        shp.VarText = Nothing
                    End If
                End If
            Next
        End If
        PaintPanel.Refresh()
    End Sub

    Private Sub MostrarColoresVariable()
        ' Resets first so the range and colours of a previously selected variable do not linger in
        ' the legend.
        ResetColorVariable()

        If Not mCurrentVarRow Is Nothing Then
            If mCurrentVarRow("Lista") Then
                pnlVarColors.Continuo = False
                pnlVarColors.Lista = Me.mCurrentVarValues
            Else
                pnlVarColors.Continuo = True
                ' The continuous range is only set when both colours exist; otherwise the legend
                ' stays empty after the reset.
                If Not (mCurrentVarRow.IsNull("ColorMaximo") OrElse mCurrentVarRow.IsNull("ColorMinimo")) Then
                    pnlVarColors.Maximo = CDbl(mCurrentVarRow("Maximo"))
                    pnlVarColors.Minimo = CDbl(mCurrentVarRow("Minimo"))
                    pnlVarColors.ColorMaximo = Color.FromArgb(CInt(mCurrentVarRow("ColorMaximo")))
                    pnlVarColors.ColorMinimo = Color.FromArgb(CInt(mCurrentVarRow("ColorMinimo")))
                End If
            End If
        End If
        pnlVarColors.Refresh()
    End Sub

    ''' <summary>
    ''' Interpolates each RGB channel linearly. With MinValue 0, MaxValue 10, red running from 0 to
    ''' 200 and Value 5, red is 0 + (200 / 10) * 5 = 100. The Double results are converted to
    ''' Integer on the way into FromArgb, and alpha is always 255, whatever the input colours'
    ''' alpha.
    ''' </summary>
    Private Function GetVarValueColor(ByVal MinValue As Double, ByVal MaxValue As Double, ByVal MinColor As Color, ByVal MaxColor As Color, ByVal Value As Double) As Color
        Dim minBlue As Integer = MinColor.B
        Dim maxBlue As Integer = MaxColor.B

        Dim minGreen As Integer = MinColor.G
        Dim maxGreen As Integer = MaxColor.G

        Dim minRed As Integer = MinColor.R
        Dim maxRed As Integer = MaxColor.R

        Dim valueRange As Double = MaxValue - MinValue
        Dim actualRange As Double = Value - MinValue
        If actualRange > valueRange Then actualRange = valueRange
        ' Only values above MinValue are interpolated. A value at or below the minimum gets
        ' MinColor, and a value above the maximum gets MaxColor.
        If actualRange > 0 Then
            Return Color.FromArgb(255, _
                minRed + (((maxRed - minRed) / valueRange) * actualRange), _
                minGreen + (((maxGreen - minGreen) / valueRange) * actualRange), _
                minBlue + (((maxBlue - minBlue) / valueRange) * actualRange) _
            )
        End If
        Return Color.FromArgb(255, minRed, minGreen, minBlue)
    End Function
#End Region

#Region " Cualidades "

    Private Sub PresentarCualidades(ByVal IDFinca As Guid)
        ' Shows the qualities as a two-column name/value table in the grid.
        GridCualidades.DataSource = GetCualidaesFincaDT(IDFinca)
    End Sub

    Private Function GetCualidaesFincaDT(ByVal IDFinca As Guid) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Cualidad")
        dt.Columns.Add("Valor")

        ' Reads the plot through the frmBdgDgrmFincaCualidades view filtered by IDFinca; only the
        ' first returned row is used.
        Dim dtCualidadesFinca As DataTable = (New DataEngine).RetrieveData("frmBdgDgrmFincaCualidades", Nothing, New GuidFilterItem("IDFinca", IDFinca), Nothing, False)
        Dim row As DataRow
        If dtCualidadesFinca.Rows.Count > 0 Then
            row = dtCualidadesFinca.Rows(0)
            ' Each code-based quality is shown as its ID and description joined by " - "; the two
            ' areas are converted to Double and printed with default formatting.
            dt.Rows.Add("Finca", row("CFinca") & " - " & row("DescFinca"))
            dt.Rows.Add("Superficie Ha", CDbl(row("Superficie")).ToString)
            dt.Rows.Add("Superficie Viñedo", CDbl(row("SuperficieViñedo")).ToString)
            dt.Rows.Add("Variedad", row("IDVariedad") & " - " & row("DescVariedad"))
            dt.Rows.Add("Tipo Viñedo", row("IDTipoViñedo") & " - " & row("DescTipoViñedo"))
            dt.Rows.Add("Exposición", row("IDExposicion") & " - " & row("DescExposicion"))
            dt.Rows.Add("Orientación", row("IDOrientacion") & " - " & row("DescOrientacion"))
            dt.Rows.Add("Pedregosidad", row("IDPedregosidad") & " - " & row("DescPedregosidad"))
            dt.Rows.Add("Poda", row("IDPoda") & " - " & row("DescPoda"))
            dt.Rows.Add("Suelo", row("IDSuelo") & " - " & row("DescSuelo"))
            dt.Rows.Add("Riego", row("IDRiego") & " - " & row("DescRiego"))
            dt.Rows.Add("Relieve", row("IDRelieve") & " - " & row("DescRelieve"))
            dt.Rows.Add("PortaInjerto", row("IDPortaInjerto") & " - " & row("DescPortaInjerto"))
            dt.Rows.Add("Marco", row("IDMarco") & " - " & row("DescMarco"))
        Else
            ' With no matching row the same 14 labels are added with " - " as their value, so the
            ' grid keeps the same layout.
            dt.Rows.Add("Finca", " - ")
            dt.Rows.Add("Superficie Ha", " - ")
            dt.Rows.Add("Superficie Viñedo", " - ")
            dt.Rows.Add("Variedad", " - ")
            dt.Rows.Add("Tipo Viñedo", " - ")
            dt.Rows.Add("Exposición", " - ")
            dt.Rows.Add("Orientación", " - ")
            dt.Rows.Add("Pedregosidad", " - ")
            dt.Rows.Add("Poda", " - ")
            dt.Rows.Add("Suelo", " - ")
            dt.Rows.Add("Riego", " - ")
            dt.Rows.Add("Relieve", " - ")
            dt.Rows.Add("PortaInjerto", " - ")
            dt.Rows.Add("Marco", " - ")
        End If

        Return dt
    End Function
#End Region

#Region " Explotacion "
    Private Function GetExplotaciones() As DataRow()
        ' Starts as an empty array, which is what is returned when mdtFincas is Nothing.
        Dim DRows(-1) As DataRow
        If Not mdtFincas Is Nothing Then
            Dim h As New Hashtable
            For Each rowf As DataRow In mdtFincas.Rows
                ' The Hashtable collects each distinct, non-null IDFincaPadre once; duplicates are
                ' skipped by the Contains check.
                If Not (rowf.IsNull("IDFincaPadre") OrElse h.Contains(rowf("IDFincaPadre"))) Then
                    h.Add(rowf("IDFincaPadre"), Nothing)
                End If
            Next

            ReDim DRows(h.Count - 1)
            Dim ii As Integer = 0
            For Each IDExplotacion As Guid In h.Keys
                ' Find searches mdtFincas.DefaultView on its sort key, so the parent row is looked
                ' up among the rows that view currently holds. The output order follows the
                ' Hashtable's key order, not the table's.
                DRows(ii) = mdtFincas.DefaultView(mdtFincas.DefaultView.Find(IDExplotacion)).Row
                ii += 1
            Next
        End If
        Return DRows
    End Function

#End Region

#Region " CheckBoxs "
    Private Sub CualidadesTvw_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles CualidadesTvw.AfterCheck
        ' The handler is detached while the children are ticked, so setting each child's Checked
        ' does not re-enter it and filter again for every child.
        RemoveHandler CualidadesTvw.AfterCheck, AddressOf CualidadesTvw_AfterCheck

        For Each node As TreeNode In e.Node.Nodes
            node.Checked = e.Node.Checked
        Next

        AddHandler CualidadesTvw.AfterCheck, AddressOf CualidadesTvw_AfterCheck

        ' Filtering and recalculating areas run once, after the whole branch has been updated.
        Filtrar()
        CalcularSuperficies()
    End Sub

    Private Sub Filtrar()
        If _
            Not mdtFincas Is Nothing _
        Then
            ' The composed filter becomes the view's RowFilter, and the filtered view is then used
            ' to decide which shapes are visible.
            mdtFincas.DefaultView.RowFilter = GetFilter.Compose(New AdoFilterComposer)
            If Not grf Is Nothing Then
                For Each shp As Shape In grf.Shapes
                    If Len(shp.Key) > 0 Then
                        ' A shape stays visible only if its key is found among the rows that pass
                        ' the filter; shapes without a key are always shown.
                        shp.Visible = (mdtFincas.DefaultView.Find(shp.Key) >= 0)
                    Else
                        shp.Visible = True
                    End If
                Next
                PaintPanel.Refresh()
            End If
        End If
    End Sub

    Private Function GetFilter() As Filter
        Dim ChecksFilter As New Filter


        For Each node As TreeNode In CualidadesTvw.Nodes
            ' Each top-level node's Tag holds the characteristic, whose Campo is the field being
            ' filtered, and each child's Tag is one value of that field.
            Dim tg As CualidadFinca = CType(node.Tag, CualidadFinca)
            Dim nullchild As Boolean = False
            Dim NodeChecks As New Filter
            For Each child As TreeNode In node.Nodes
                If Not child.Checked Then
                    ' Each unticked value adds a "field is not equal to this value" test; a
                    ' characteristic whose children are all ticked adds nothing to the filter.
                    NodeChecks.Add(New FilterItem(tg.Campo, FilterOperator.NotEqual, child.Tag))
                    nullchild = True
                End If
            Next
            ' Any characteristic with an unticked value also adds an IS NULL test. Because that
            ' test is joined to that characteristic's exclusions with Or, rows with a null in that
            ' field still pass that characteristic.
            If nullchild Then
                ' For a field with unticked values A and B this yields the tests against A and B
                ' grouped together, joined by Or with an IS NULL test on the same field.
                Dim NullsFilter As New Filter(FilterUnionOperator.Or)
                NullsFilter.Add(NodeChecks)
                NullsFilter.Add(New IsNullFilterItem(tg.Campo))
                ChecksFilter.Add(NullsFilter)
            End If
        Next

        Dim FiltroFinal As New Filter
        FiltroFinal.Add(ChecksFilter)

        Return FiltroFinal
    End Function
#End Region
End Class
