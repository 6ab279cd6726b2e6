' Builds an editable month-by-month view of the current forecast's lines, and writes edits back to
' those lines. DatosGrid rebuilds DtGrid from OPrevLin.Data with one grid row per key combination.
' The key depends on the forecast type in CmbTipoPrevision, and the grid has twelve month columns
' plus a total. GrdDataColumnChanged maps grid edits back onto OPrevLin.Data: a price edit is
' copied to every matching line, and a month edit updates, deletes or creates lines through
' AddRow. The change handler is detached while DtGrid is refilled, so filling the grid never
' writes back. Option Compare Text makes the string comparisons here case-insensitive, so keys
' that differ only in letter case share one grid row.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class MntoPrevisionCTF
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Configuracion de los datos "

#End Region

#Region " TIPO PREVISION "

    ''' <summary>
    ''' Regroups the forecast lines into DtGrid and binds it to the grid. Call it again whenever
    ''' OPrevLin.Data or the forecast type changes, because the grid is fully rebuilt from the lines
    ''' each time.
    ''' </summary>
    Private Sub DatosGrid()

        ' With no forecast type selected nothing is rebuilt, and the grid keeps its previous
        ' binding and contents.
        If Not IsDBNull(CmbTipoPrevision.Value) Then

            ' Unbinding and detaching the change handler first keeps every value written during
            ' the fill from being treated as a user edit and pushed into OPrevLin.Data.
            Grid.DataSource = Nothing
            RemoveHandler DtGrid.ColumnChanged, AddressOf GrdDataColumnChanged

            ' The schema is created only on the first call and reused afterwards. All types share
            ' one set of columns, and each type fills only its own key columns.
            If DtGrid.Columns.Count = 0 Then

                DtGrid.Columns.Add("IDArticulo", GetType(String))
                DtGrid.Columns.Add("DescArticulo", GetType(String))

                DtGrid.Columns.Add("IDZona", GetType(String))
                DtGrid.Columns.Add("DescZona", GetType(String))

                DtGrid.Columns.Add("IDCliente", GetType(String))
                DtGrid.Columns.Add("DescCliente", GetType(String))

                DtGrid.Columns.Add("IDTipo", GetType(String))
                DtGrid.Columns.Add("DescTipo", GetType(String))

                DtGrid.Columns.Add("IDFamilia", GetType(String))
                DtGrid.Columns.Add("DescFamilia", GetType(String))

                DtGrid.Columns.Add("IDSubFamilia", GetType(String))
                DtGrid.Columns.Add("DescSubFamilia", GetType(String))

                DtGrid.Columns.Add("IDFormatoEnvase", GetType(String))
                DtGrid.Columns.Add("DescFormatoEnvase", GetType(String))

                DtGrid.Columns.Add("PrecioA", GetType(Double))
                DtGrid.Columns.Add("ImporteA", GetType(Double))
                DtGrid.Columns.Add("QPrevista", GetType(Double))

                ' Columns M1 to M12 are indexed by calendar month only. Lines from different years
                ' in the same month therefore add up in the same column.
                For I As Integer = 1 To 12
                    DtGrid.Columns.Add("M" & I, GetType(Double))
                Next

            End If

            ' Old rows are cleared but the columns are kept, so the rebuilt rows land in the same
            ' schema.
            If DtGrid.Rows.Count <> 0 Then DtGrid.Rows.Clear()

            Dim dtPrevLin As DataTable
            Dim Row As DataRow, NewRow As DataRow
            Dim Mes As Integer
            Dim strCampoTotal As String
            Dim strSort As String
            Dim strVarAnt As String
            Dim strCliAnt As String
            Dim strZonAnt As String
            Dim strTipoPrevAnt As String
            Dim strFamiliaAnt As String
            Dim strSubFamiliaAnt As String
            Dim strFormatoEnvaseAnt As String

            dtPrevLin = OPrevLin.Data

            If Not dtPrevLin Is Nothing Then

                ' Sorting by the type's key columns makes lines with the same key adjacent. The
                ' loop below can then open a new grid row only when the key changes from the
                ' previous line.
                Select Case CInt(CmbTipoPrevision.Value)
                    Case enumtpTipoPrevision.Articulo : strSort = "IDArticulo"
                    Case enumtpTipoPrevision.Cliente : strSort = "IDCliente"
                    Case enumtpTipoPrevision.ArticuloCliente : strSort = "IDArticulo, IDCliente"
                    Case enumtpTipoPrevision.Zona : strSort = "IDZona"
                    Case enumtpTipoPrevision.FamiliaCliente : strSort = "IDCliente, IDTipo, IDFamilia, IDSubFamilia"
                    Case enumtpTipoPrevision.FormatoEnvaseCliente : strSort = "IDCliente, IDTipo, IDFamilia, IDSubFamilia, IDFormatoEnvase"
                End Select

                ' These trackers hold the key of the last grid row created. Each sorted line is
                ' compared against them to decide whether it starts a new row.
                strCliAnt = String.Empty
                strVarAnt = String.Empty
                strZonAnt = String.Empty
                strTipoPrevAnt = String.Empty
                strFamiliaAnt = String.Empty
                strSubFamiliaAnt = String.Empty
                strFormatoEnvaseAnt = String.Empty

                ' An empty filter selects every line of OPrevLin.Data, returned in strSort order.
                Dim rows As DataRow() = dtPrevLin.Select("", strSort)

                For Each Row In rows

                    Select Case CInt(CmbTipoPrevision.Value)

                        Case enumtpTipoPrevision.Articulo

                            ' Worked example: sorted article IDs A, A, B produce two grid rows.
                            ' Both A lines accumulate into the first row.
                            If strVarAnt <> Row("IDArticulo") Then

                                NewRow = DtGrid.NewRow()

                                strVarAnt = Row("IDArticulo")

                                NewRow("IDArticulo") = strVarAnt
                                NewRow("DescArticulo") = Row("DescArticulo")

                                DtGrid.Rows.Add(NewRow)

                            End If

                        Case enumtpTipoPrevision.Cliente

                            If strCliAnt <> Row("IDCliente") Then

                                NewRow = DtGrid.NewRow()

                                strCliAnt = Row("IDCliente")

                                NewRow("IDCliente") = strCliAnt
                                NewRow("DescCliente") = Row("DescCliente")

                                DtGrid.Rows.Add(NewRow)

                            End If

                        ' A new row starts when either the client or the article changes. This
                        ' relies on the two-column sort placing each pair together.
                        Case enumtpTipoPrevision.ArticuloCliente

                            If strCliAnt <> Row("IDCliente") OrElse _
                                strVarAnt <> Row("IDArticulo") Then

                                NewRow = DtGrid.NewRow()

                                strCliAnt = Row("IDCliente")
                                strVarAnt = Row("IDArticulo")

                                NewRow("IDCliente") = strCliAnt
                                NewRow("DescCliente") = Row("DescCliente")

                                NewRow("IDArticulo") = strVarAnt
                                NewRow("DescArticulo") = Row("DescArticulo")

                                ' ImporteA is copied from the first line of the group only. For
                                ' this type the summed field is QPrevista, so ImporteA is not
                                ' accumulated.
                                NewRow("ImporteA") = Row("ImporteA")

                                DtGrid.Rows.Add(NewRow)

                            End If

                        Case enumtpTipoPrevision.Zona

                            If strZonAnt <> Row("IDZona") Then

                                NewRow = DtGrid.NewRow()

                                strZonAnt = Row("IDZona")

                                NewRow("IDZona") = strZonAnt
                                NewRow("DescZona") = Row("DescZona")

                                DtGrid.Rows.Add(NewRow)

                            End If

                        Case enumtpTipoPrevision.FamiliaCliente

                            ' A null subfamily is compared as an empty string, so lines without a
                            ' subfamily still group together.
                            If strCliAnt <> Row("IDCliente") OrElse strTipoPrevAnt <> Row("IDTipo") OrElse _
                                    strFamiliaAnt <> Row("IDFamilia") OrElse strSubFamiliaAnt <> Nz(Row("IDSubFamilia"), String.Empty) Then

                                NewRow = DtGrid.NewRow()

                                strCliAnt = Row("IDCliente")
                                strTipoPrevAnt = Row("IDTipo")
                                strFamiliaAnt = Row("IDFamilia")
                                ' The stored tracker uses the same empty-string form as the
                                ' comparison above. Otherwise every line without a subfamily would
                                ' start a new row.
                                strSubFamiliaAnt = CStr(Nz(Row("IDSubFamilia"), DBNull.Value.ToString))


                                NewRow("IDCliente") = strCliAnt
                                NewRow("DescCliente") = Row("DescCliente")

                                NewRow("IDTipo") = strTipoPrevAnt
                                NewRow("DescTipo") = Row("DescTipo")

                                NewRow("IDFamilia") = strFamiliaAnt
                                NewRow("DescFamilia") = Row("DescFamilia")

                                NewRow("IDSubFamilia") = strSubFamiliaAnt
                                NewRow("DescSubFamilia") = Row("DescSubFamilia")

                                ' PrecioA comes from the first line of the group. Later lines in
                                ' the group do not change it.
                                NewRow("PrecioA") = Row("PrecioA")

                                DtGrid.Rows.Add(NewRow)

                            End If

                        Case enumtpTipoPrevision.FormatoEnvaseCliente

                            If strCliAnt <> Row("IDCliente") OrElse strTipoPrevAnt <> Row("IDTipo") OrElse _
                                    strFamiliaAnt <> Row("IDFamilia") OrElse strSubFamiliaAnt <> Nz(Row("IDSubFamilia"), String.Empty) OrElse _
                                    strFormatoEnvaseAnt <> Row("IDFormatoEnvase") Then

                                NewRow = DtGrid.NewRow()

                                strCliAnt = Row("IDCliente")
                                strTipoPrevAnt = Row("IDTipo")
                                strFamiliaAnt = Row("IDFamilia")
                                strSubFamiliaAnt = CStr(Nz(Row("IDSubFamilia"), DBNull.Value.ToString))
                                strFormatoEnvaseAnt = CStr(Nz(Row("IDFormatoEnvase"), String.Empty))

                                NewRow("IDCliente") = strCliAnt
                                NewRow("DescCliente") = Row("DescCliente")

                                NewRow("IDTipo") = strTipoPrevAnt
                                NewRow("DescTipo") = Row("DescTipo")

                                NewRow("IDFamilia") = strFamiliaAnt
                                NewRow("DescFamilia") = Row("DescFamilia")

                                NewRow("IDSubFamilia") = strSubFamiliaAnt
                                NewRow("DescSubFamilia") = Row("DescSubFamilia")

                                NewRow("IDFormatoEnvase") = strFormatoEnvaseAnt
                                NewRow("DescFormatoEnvase") = Row("DescFormatoEnvase")

                                NewRow("PrecioA") = Row("PrecioA")

                                DtGrid.Rows.Add(NewRow)

                            End If

                    End Select

                    ' FechaPrevision must hold a date on every line. Its month alone selects the
                    ' grid column the amount is added to.
                    Dim FechaPrev As Date = Row("FechaPrevision")
                    Mes = FechaPrev.Month

                    ' Articulo and ArticuloCliente add up quantities (QPrevista); all other types
                    ' add up amounts (ImporteA). GrdDataColumnChanged repeats this mapping, so the
                    ' two must stay aligned.
                    Select Case CInt(CmbTipoPrevision.Value)

                        Case enumtpTipoPrevision.Articulo
                            strCampoTotal = "QPrevista"

                        Case enumtpTipoPrevision.Cliente
                            strCampoTotal = "ImporteA"

                        Case enumtpTipoPrevision.ArticuloCliente
                            strCampoTotal = "QPrevista"

                        Case enumtpTipoPrevision.Zona
                            strCampoTotal = "ImporteA"

                        Case enumtpTipoPrevision.FamiliaCliente
                            strCampoTotal = "ImporteA"

                        Case enumtpTipoPrevision.FormatoEnvaseCliente
                            strCampoTotal = "ImporteA"


                    End Select

                    ' NewRow is the last grid row created, which is correct only because the sort
                    ' keeps each group contiguous. The first value is assigned because adding to a
                    ' null cell is not possible. Example: March lines of 10 and 5 give M3 = 15.
                    If NewRow.IsNull("M" & Mes) Then
                        NewRow("M" & Mes) = Row(strCampoTotal)
                    Else
                        NewRow("M" & Mes) += Row(strCampoTotal)
                    End If

                    ' The same field on the grid row keeps a running total over all months. For
                    ' the example above plus 20 in April, the total is 35.
                    If NewRow.IsNull(strCampoTotal) Then
                        NewRow(strCampoTotal) = Row(strCampoTotal)
                    Else
                        NewRow(strCampoTotal) += Row(strCampoTotal)
                    End If

                Next Row

                ' The handler is reattached only after rebinding, so from here on only user edits
                ' reach GrdDataColumnChanged.
                Grid.DataSource = DtGrid
                AddHandler DtGrid.ColumnChanged, AddressOf GrdDataColumnChanged

            End If
        End If

    End Sub

#End Region

#Region "GrdDtColumnChange"
    ''' <summary>
    ''' Pushes an edit of a grid cell back into OPrevLin.Data. It finds the source lines by matching
    ''' the edited row's key columns.
    ''' </summary>
    Private Sub GrdDataColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)

        ' Edits are ignored when the grid has no current row or while blnIsCancel is set.
        If Me.Grid.Row = -1 OrElse blnIsCancel Then Exit Sub

        ' The filter matches the current grid row's key values against the lines, using the same
        ' key columns DatosGrid grouped by. Null keys are turned into String.Empty through Nz.
        Dim strFiltroVar As Cyrinex.Expertis.Engine.Filter

        strFiltroVar = New Cyrinex.Expertis.Engine.Filter

        Select Case CInt(CmbTipoPrevision.Value)

            Case enumtpTipoPrevision.Articulo
                strFiltroVar.Add("IDArticulo", FilterOperator.Equal, Nz(Grid.GetValue("IDArticulo"), String.Empty))

            Case enumtpTipoPrevision.Cliente
                strFiltroVar.Add("IDCliente", FilterOperator.Equal, Nz(Grid.GetValue("IDCliente"), String.Empty))

            Case enumtpTipoPrevision.ArticuloCliente
                strFiltroVar.Add("IDCliente", FilterOperator.Equal, Nz(Grid.GetValue("IDCliente"), String.Empty))
                strFiltroVar.Add("IDArticulo", FilterOperator.Equal, Nz(Grid.GetValue("IDArticulo"), String.Empty))

            Case enumtpTipoPrevision.Zona
                strFiltroVar.Add("IDZona", FilterOperator.Equal, Nz(Grid.GetValue("IDZona"), String.Empty))

            Case enumtpTipoPrevision.FamiliaCliente
                strFiltroVar.Add("IDCliente", FilterOperator.Equal, Nz(Grid.GetValue("IDCliente"), String.Empty))
                strFiltroVar.Add("IDTipo", FilterOperator.Equal, Nz(Grid.GetValue("IDTipo"), String.Empty))
                strFiltroVar.Add("IDFamilia", FilterOperator.Equal, Nz(Grid.GetValue("IDFamilia"), String.Empty))
                strFiltroVar.Add("IDSubFamilia", FilterOperator.Equal, Nz(Grid.GetValue("IDSubFamilia"), String.Empty))

            Case enumtpTipoPrevision.FormatoEnvaseCliente
                strFiltroVar.Add("IDCliente", FilterOperator.Equal, Nz(Grid.GetValue("IDCliente"), String.Empty))
                strFiltroVar.Add("IDTipo", FilterOperator.Equal, Nz(Grid.GetValue("IDTipo"), String.Empty))
                strFiltroVar.Add("IDFamilia", FilterOperator.Equal, Nz(Grid.GetValue("IDFamilia"), String.Empty))
                strFiltroVar.Add("IDSubFamilia", FilterOperator.Equal, Nz(Grid.GetValue("IDSubFamilia"), String.Empty))
                strFiltroVar.Add("IDFormatoEnvase", FilterOperator.Equal, Nz(Grid.GetValue("IDFormatoEnvase"), String.Empty))

        End Select

        ' A price edit goes to every line of the group. If the cell is empty, Precio stays 0 and 0
        ' is written to all the lines.
        If e.Column.ColumnName = "PrecioA" Then

            Dim intCount As Integer
            Dim Precio As Double
            Dim Rows As DataRow()

            If Not IsDBNull(Grid.GetValue("PrecioA")) Then Precio = CDbl(Grid.GetValue("PrecioA"))

            Rows = OPrevLin.Data.Select(strFiltroVar.Compose(New AdoFilterComposer))

            For intCount = 0 To Rows.Length - 1
                Rows(intCount).Item("PrecioA") = Precio
            Next

        ElseIf e.Column.ColumnName.StartsWith("M") Then

            Dim intMes As Integer
            Dim strColumn As String
            Dim existe As Boolean
            Dim Rows As DataRow()

            ' The month number is read from the column name, for example "M11" gives 11.
            intMes = CInt(e.Column.ColumnName.Substring("M".Length))

            ' This must match the field DatosGrid summed into the month columns for the same type.
            ' Otherwise edits would write to a different field than the one displayed.
            Select Case CInt(CmbTipoPrevision.Value)

                Case enumtpTipoPrevision.Articulo
                    strColumn = "QPrevista"

                Case enumtpTipoPrevision.Cliente
                    strColumn = "ImporteA"

                Case enumtpTipoPrevision.ArticuloCliente
                    strColumn = "QPrevista"

                Case enumtpTipoPrevision.Zona
                    strColumn = "ImporteA"

                Case enumtpTipoPrevision.FamiliaCliente
                    strColumn = "ImporteA"

                Case enumtpTipoPrevision.FormatoEnvaseCliente
                    strColumn = "ImporteA"

            End Select

            ' The matching lines are fetched again here, with the same filter as the price branch.
            Rows = OPrevLin.Data.Select(strFiltroVar.Compose(New AdoFilterComposer))

            ' The first line whose month matches takes the new value. Other lines in the
            ' same month are deleted, so the month keeps the total shown in the grid.
            For intCount As Integer = 0 To Rows.Length - 1

                Dim row As DataRow = Rows(intCount)

                Dim fecha As Date
                fecha = row("FechaPrevision")

                If (fecha.Month = intMes) Then

                    ' Clearing the cell or entering 0 deletes every line of that month. Once a
                    ' first line has been handled, all further lines of the month are deleted as
                    ' well.
                    If existe OrElse Me.Grid.GetValue(e.Column.ColumnName) Is DBNull.Value OrElse _
                        Me.Grid.GetValue(e.Column.ColumnName) = 0 Then

                        row.Delete()

                    Else

                        ' The value is read from the grid cell, not from e.ProposedValue.
                        row(strColumn) = Me.Grid.GetValue(e.Column.ColumnName)

                    End If

                    ' Marks that the month already had a line, so AddRow is not called below.
                    existe = True

                End If
            Next

            ' If no line exists for that month, a new one is created. Its year is taken from
            ' the forecast date field, or from the current date when that field is empty.
            If Not existe Then

                ' The current year is the fallback when FwiFechaPrevision is empty.
                Dim anno As Integer = Date.Today.Year

                If Not IsDBNull(FwiFechaPrevision.Value) Then
                    Dim fecha As Date = FwiFechaPrevision.Value
                    anno = fecha.Year
                End If

                ' The new line takes the proposed value. AddRow ignores zero, so clearing a month
                ' that had no lines adds nothing.
                AddRow(CDbl(e.ProposedValue), intMes, anno)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Appends one forecast line to OPrevLin.Data. Its key values are copied from the grid's
    ''' current row, and dblQ is stored in the same field DatosGrid sums for the type. A dblQ of 0
    ''' adds nothing.
    ''' </summary>
    Private Sub AddRow(ByVal dblQ As Double, ByVal intMes As Integer, ByVal intYear As Integer)

        If dblQ <> 0 Then

            Dim tpPrev As New enumtpTipoPrevision
            Dim Precio As Double

            ' The combo value is cast to the enum so that both Select Case blocks below branch on
            ' the same type.
            tpPrev = CInt(CmbTipoPrevision.Value)

            Dim ActId As String, ActCli As String, ActFam As String, ActSFam As String, ActZon As String, ActTipo As String, ActFmt As String

            Select Case tpPrev
                Case enumtpTipoPrevision.Articulo
                    ActId = CStr(Grid.GetValue("IDArticulo"))
                Case enumtpTipoPrevision.Cliente
                    ActCli = CStr(Grid.GetValue("IDCliente"))
                Case enumtpTipoPrevision.ArticuloCliente
                    ActId = CStr(Grid.GetValue("IDArticulo"))
                    ActCli = CStr(Grid.GetValue("IDCliente"))
                Case enumtpTipoPrevision.Zona
                    ActZon = CStr(Grid.GetValue("IDZona"))
                Case enumtpTipoPrevision.FamiliaCliente
                    ActCli = CStr(Grid.GetValue("IDCliente"))
                    ActTipo = CStr(Grid.GetValue("IDTipo"))
                    ActFam = CStr(Grid.GetValue("IDFamilia"))
                    ' The subfamily is copied only when the grid cell has content. Otherwise
                    ' ActSFam stays Nothing when it is assigned to the line.
                    If Length(Grid.GetValue("IDSubFamilia")) > 0 Then
                        ActSFam = CStr(Grid.GetValue("IDSubFamilia"))
                    End If
                Case enumtpTipoPrevision.FormatoEnvaseCliente
                    ActCli = CStr(Grid.GetValue("IDCliente"))
                    ActTipo = CStr(Grid.GetValue("IDTipo"))
                    ActFam = CStr(Grid.GetValue("IDFamilia"))
                    If Length(Grid.GetValue("IDSubFamilia")) > 0 Then
                        ActSFam = CStr(Grid.GetValue("IDSubFamilia"))
                    End If
                    ActFmt = CStr(Grid.GetValue("IDFormatoEnvase"))
            End Select

            ' An empty price cell leaves Precio at 0 for the new line.
            If Not IsDBNull(Grid.GetValue("PrecioA")) Then Precio = CDbl(Grid.GetValue("PrecioA"))

            ' The line is linked to the forecast header currently shown in the form.
            Dim StrPrev As String = CStr(Me.CurrentRow("IDPrevision"))

            Dim dr As DataRow = OPrevLin.Data.NewRow
            dr("IDPrevision") = StrPrev

            Select Case tpPrev
                Case enumtpTipoPrevision.Articulo
                    dr("IDArticulo") = ActId
                    dr("QPrevista") = dblQ
                Case enumtpTipoPrevision.Cliente
                    dr("IDCliente") = ActCli
                    dr("ImporteA") = dblQ
                Case enumtpTipoPrevision.ArticuloCliente
                    dr("IDArticulo") = ActId
                    dr("IDCliente") = ActCli
                    dr("QPrevista") = dblQ
                Case enumtpTipoPrevision.Zona
                    dr("IDZona") = ActZon
                    dr("ImporteA") = dblQ
                Case enumtpTipoPrevision.FamiliaCliente
                    dr("IDCliente") = ActCli
                    dr("IDFamilia") = ActFam
                    dr("IDTipo") = ActTipo
                    dr("IDSubFamilia") = ActSFam
                    dr("ImporteA") = dblQ
                Case enumtpTipoPrevision.FormatoEnvaseCliente
                    dr("IDCliente") = ActCli
                    dr("IDFamilia") = ActFam
                    dr("IDTipo") = ActTipo
                    dr("IDSubFamilia") = ActSFam
                    dr("IDFormatoEnvase") = ActFmt
                    dr("ImporteA") = dblQ
            End Select

            dr("PrecioA") = Precio
            ' The day is fixed at 15. Only the month and year matter, since DatosGrid places a
            ' line by its month.
            dr("FechaPrevision") = New Date(intYear, intMes, 15)
            ' Adding the line to OPrevLin.Data does not rebuild DtGrid. The grid cell already
            ' shows the value that produced it.
            OPrevLin.Data.Rows.Add(dr)

        End If

    End Sub
#End Region

#Region " Datos Mantenimiento"
#End Region

#Region " Datos Lineas Prevision "
#End Region

#Region " Acciones del Mnto "

    ''' <summary>
    ''' Opens the options dialog modally, handing it the form's _Options object, and disposes the
    ''' dialog once it closes.
    ''' </summary>
    Private Sub AccionOpciones()
        Dim DialogOptionsCTF As New frmOpcionesCTF
        DialogOptionsCTF.Options = _Options
        DialogOptionsCTF.ShowDialog()
        DialogOptionsCTF.Dispose()
    End Sub

    ' Si necesito generar líneas de previsión ...
    Private Sub GenerarLineasPrevision()
        ' A forecast header must be selected, because its ID and the current type are passed to
        ' the dialog.
        If Me.CurrentRow Is Nothing Then Exit Sub
        Dim DialogGenLin As New frmGenerarLineas
        ' The dialog receives the selected forecast type as the target type and the current
        ' IDPrevision as the base forecast.
        DialogGenLin.TipoPrevisionDestino = CType(CInt(Me.CmbTipoPrevision.Value), enumtpTipoPrevision)
        DialogGenLin.IdPrevisionBaseForm = CStr(CurrentRow("IDPrevision"))
        ' A summary is reported and the record is reloaded only when the dialog returns OK. Any
        ' other result just disposes it.
        Dim mRes As DialogResult = DialogGenLin.ShowDialog
        If mRes = DialogResult.OK Then
            ' Comprobamos si ha habido alguna linea que no se ha podido pasar por la existencia de un NULL o por duplicidad.
            If DialogGenLin.ResFinal.NLineasNoPasadas > 0 Then
                ' The message lists each reason that applies, chosen from the ValoresNulos and
                ' HayRepeticion flags of the result.
                If DialogGenLin.ResFinal.ValoresNulos = True Then
                    If DialogGenLin.ResFinal.HayRepeticion = True Then
                        ExpertisApp.GenerateMessage("El proceso finalizó correctamente." & _
                            "|Sin embargo, algunas líneas no se pusieron pasar debido a:" & _
                            "|- Existencia de valores vacíos." & _
                            "|- Repetición de líneas de previsión.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf, vbCrLf, vbCrLf)
                    Else
                        ExpertisApp.GenerateMessage("El proceso finalizó correctamente." & _
                            "|Sin embargo, algunas líneas no se pusieron pasar debido a:" & _
                            "|- Existencia de valores vacíos." & _
                            "|", MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf, vbCrLf)
                    End If
                Else
                    If DialogGenLin.ResFinal.HayRepeticion = True Then
                        ExpertisApp.GenerateMessage("El proceso finalizó correctamente." & _
                            "|Sin embargo, algunas líneas no se pusieron pasar debido a:" & _
                            "|- Repetición de líneas de previsión.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf, vbCrLf)
                    Else
                        ' Lines may be reported as not transferred while neither flag is set. In
                        ' that case only the plain success message is shown.
                        ExpertisApp.GenerateMessage("El proceso finalizó correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("El proceso finalizó correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Refrescamos la tabla.
            Me.GotoRecord(DataProviderActions.Current, New FilterItem("IDPrevision", FilterOperator.Equal, Me.CurrentRow("IDPrevision")), Nothing)
        End If
        ' The dialog is disposed whatever result it returned.
        DialogGenLin.Dispose()
        DialogGenLin = Nothing

    End Sub

#End Region

End Class
