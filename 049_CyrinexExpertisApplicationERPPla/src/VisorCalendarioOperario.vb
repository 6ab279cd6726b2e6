' Shows a planning grid with one row per operator and that operator's calendar periods, and lets
' the user hide rows by company, section, trade, department or operator. On load, the default
' company is read first, because it decides which operator rows start out visible. Then the rows
' are built from the vVisorCalendarioOperarios view, and the periods from today onward are
' attached to those rows by operator ID. Filtering and refreshing work on the rows already in the
' grid: filtering only toggles row visibility, and refreshing replaces each row's periods. Option
' Compare Text makes the string comparisons below case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.AdvSearch
Imports Cyrinex.Expertis.Business.PlanificadorRecursos
Public Class VisorCalendarioOperario

    ''' <summary>
    ''' Caption of the row action; the action is registered under the key "ABRIROPERARIO", which the
    ''' popup handler uses to find the command.
    ''' </summary>
    Private Const ABRIROPERARIO As String = "Ver Operario"
    ''' <summary>
    ''' Company ID read from tbDatosEmpresa at load; clearing the filters puts it back into the
    ''' company box.
    ''' </summary>
    Private mIDEmpresa As String = String.Empty

#Region " Carga "
    Private Sub VisorCalendarioOperario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Painting is suspended while rows and periods are added in bulk. The load order matters:
        ' the company box must be filled before rows get their visibility, and rows must exist
        ' before periods can be attached to them.
        CFControl1.CanPaint = False
        LoadEmpresa()
        LoadOperarios()
        LoadCalendarioOperarios()
        LoadAddRowActions()
        CFControl1.CanPaint = True
    End Sub

    Private Sub LoadAddRowActions()
        CFControl1.AddSeparator()
        CFControl1.AddRowAction(New RowAction(ABRIROPERARIO, AddressOf VerOperario), "ABRIROPERARIO")
    End Sub


    Private Sub LoadEmpresa()
        Dim dt As DataTable = (New DataEngine).Filter("tbDatosEmpresa", "IDEmpresa", Nothing)
        ' The first row of tbDatosEmpresa supplies the default company; concatenating String.Empty
        ' gives a string.
        mIDEmpresa = dt.Rows(0)("IDEmpresa") & String.Empty
        AdvIDEmpresa.Text = mIDEmpresa
    End Sub

    Private Sub LoadOperarios()
        Dim dt As DataTable

        Dim Fil As New Filter
        dt = New DataEngine().Filter("vVisorCalendarioOperarios", Fil)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dv As New DataView(dt)
            Dim dr As DataRowView
            Dim oOper As OperarioPlanif
            Dim c As Color
            For Each dr In dv
                oOper = New OperarioPlanif(dr.Row)
                ' Operators with a trade get the stored colour if there is one, otherwise a
                ' generated colour per trade; operators without a trade are drawn BurlyWood.
                If Length(dr("IDOficio")) > 0 Then
                    If Length(dr("Color")) > 0 Then
                        ' The stored value is a Win32 colour integer; after conversion, the alpha
                        ' is set to 255 so the stored colour is fully opaque.
                        c = ColorTranslator.FromWin32(CInt(dr("Color")))
                        c = Color.FromArgb(255, c)
                        oOper.Color = c
                    Else
                        oOper.Color = fColor(dr("IDOficio"))
                    End If

                    oOper.IconText = ExpertisApp.Traslate("OFICIO") & " " & dr("IDOficio")
                Else
                    oOper.IconText = ExpertisApp.Traslate("SIN OFICIO")
                    oOper.Color = Color.BurlyWood
                End If
                ' Only operators of the company shown in the company box start visible; the other
                ' rows are still added, so later filtering can reveal them.
                oOper.Visible = dr("IDEmpresa") & String.Empty = AdvIDEmpresa.Text

                CFControl1.AddRow(oOper)
            Next
        End If
    End Sub

    Private Sub LoadCalendarioOperarios()
        Dim dtPlan() As dataOperario

        ' With no rows there is nothing to attach periods to, so the calendar task is skipped.
        If CFControl1.Rows.Length > 0 Then

            dtPlan = ExpertisApp.ExecuteTask(Of Date, dataOperario())(AddressOf DatosPlanificador.GetCalendarioOperarios, Date.Today)

            Dim IDOperActual As String = String.Empty
            Dim lngRow As Integer
            For Each oOp As dataOperario In dtPlan
                ' The row index is looked up only when the operator ID changes, so consecutive
                ' entries for the same operator reuse it. An entry whose ID has no row gets a
                ' negative index and is skipped.
                If IDOperActual <> oOp.IDOperario Then
                    IDOperActual = oOp.IDOperario
                    lngRow = CFControl1.GetRowIndex(oOp.IDOperario)
                End If
                If lngRow >= 0 Then
                    Dim objPeriodo As dataPeriodo = oOp.PrimerPeriodo
                    ' An operator's periods form a chain through SiguientePeriodo; each one
                    ' becomes a lapse on that operator's row.
                    While Not objPeriodo Is Nothing
                        CFControl1.AddLapse(New PeriodoPlanif(objPeriodo.Inicio, objPeriodo.Fin, objPeriodo.Factor), lngRow)
                        objPeriodo = objPeriodo.SiguientePeriodo
                    End While
                End If
            Next

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns the same colour for the same trade key on every call. The Static Hashtable keeps the
    ''' colours between calls. A new key gets a random colour with alpha 128, so generated colours
    ''' are half-transparent, unlike the stored ones.
    ''' </summary>
    Private Function fColor(ByVal key As Object) As System.Drawing.Color
        Static coll As New Hashtable

        If coll.Contains(key) Then Return coll(key)

        Dim c As Color
        c = Color.FromArgb(Rnd() * Int32.MaxValue)
        c = Color.FromArgb(128, c)

        coll.Add(key, c)

        Return c
    End Function

#Region "FILTRAR"


    Private Sub mnuFilter1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuFilter1.Click
        Filtrar()
    End Sub

    Private Sub Filtrar()
        CFControl1.CanPaint = False

        ' With no criteria at all, every row is shown again, including rows of other companies
        ' that were hidden at load.
        If Length(AdvIDEmpresa.Text) > 0 Or _
                Length(advIDSeccion.Text) > 0 Or _
                Length(AdvIDOficio.Text) > 0 Or _
                Length(AdvIDOperario.Text) > 0 Or _
                Length(advIDDepartamento.Text) > 0 Then

            ' One item is added per non-empty box, and the view is queried with the whole set.
            Dim f As New Filter
            If Length(AdvIDOperario.Text) > 0 Then
                f.Add(New StringFilterItem("IDOperario", AdvIDOperario.Text))
            End If

            If Length(AdvIDOficio.Text) > 0 Then
                f.Add(New StringFilterItem("IDOficio", AdvIDOficio.Text))
            End If

            If Length(advIDDepartamento.Text) > 0 Then
                f.Add(New StringFilterItem("IDDepartamento", advIDDepartamento.Text))
            End If

            If Length(AdvIDEmpresa.Text) > 0 Then
                f.Add(New StringFilterItem("IDEmpresa", AdvIDEmpresa.Text))
            End If

            If Length(advIDSeccion.Text) > 0 Then
                f.Add(New StringFilterItem("IDSeccion", advIDSeccion.Text))
            End If


            Dim dt As DataTable = (New DataEngine).Filter("vVisorCalendarioOperarios", f)

            CFControl1.CanPaint = False
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim foundRows() As DataRow

                For lngRow As Integer = 0 To CFControl1.Rows.Length - 1
                    CFControl1.Rows(lngRow).Visible = False
                    ' A row stays visible only if its operator ID appears in the query result.
                    ' Single quotes are doubled so that an ID containing a quote still forms a
                    ' valid DataTable.Select expression.
                    foundRows = dt.Select("IDOperario= '" & Replace(CType(CFControl1.Rows(lngRow), OperarioPlanif).IDOperario & String.Empty, "'", "''") & "'")
                    If foundRows.Length > 0 Then
                        CFControl1.Rows(lngRow).Visible = True
                    End If
                Next
            Else
                ' No matching operators means every row is hidden.
                For lngRow As Integer = 0 To CFControl1.Rows.Length - 1
                    CFControl1.Rows(lngRow).Visible = False
                Next
            End If
        Else
            For lngRow As Integer = 0 To CFControl1.Rows.Length - 1
                CFControl1.Rows(lngRow).Visible = True

            Next
        End If
        CFControl1.CanPaint = True
    End Sub

    ''' <summary>
    ''' F5 runs the filter from the operator, trade, section and department boxes; the company box
    ''' is not hooked here.
    ''' </summary>
    Private Sub F5_Trabajos_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AdvIDOperario.KeyDown, AdvIDOficio.KeyDown, advIDSeccion.KeyDown, advIDDepartamento.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F5 Then Filtrar()
    End Sub
#End Region


    Private Sub mnuDeleteFilter1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDeleteFilter1.Click
        ' Only the boxes are reset and the company returns to the loaded default; row visibility
        ' stays as it is until the filter runs again.
        Me.AdvIDOperario.TextBox.Clear()
        Me.AdvIDOficio.TextBox.Clear()
        Me.advIDDepartamento.TextBox.Clear()
        Me.advIDSeccion.TextBox.Clear()
        Me.AdvIDEmpresa.Text = mIDEmpresa
    End Sub


    Private Sub VerOperario(ByVal objRown As Row)
        Me.Cursor = Cursors.WaitCursor
        ' The clicked row is cast to OperarioPlanif, and its Key opens the MNTOOPER form filtered
        ' to that operator.
        Dim oOper As OperarioPlanif = objRown
        ExpertisApp.OpenForm("MNTOOPER", New StringFilterItem("IDOperario", oOper.Key))
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CFControl1_MenuRowPopup(ByVal objRow As Row, ByVal objMenu As Janus.Windows.UI.CommandBars.UIContextMenu, ByVal e As System.EventArgs) Handles CFControl1.MenuRowPopup
        If TypeOf objRow Is OperarioPlanif Then
            ' The icon is set only for operator rows, on the command registered in
            ' LoadAddRowActions.
            objMenu.Commands("ABRIROPERARIO").Icon = ExpertisApp.GetIcon("xPartesTrabajo.ico")
        End If
    End Sub

    Private Sub advIDSeccion_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSeccion.SetPredefinedFilter
        ' The section lookup is limited to the chosen company.
        If Length(AdvIDEmpresa.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDEmpresa", AdvIDEmpresa.Text))
        End If
    End Sub

    Private Sub advIDOperario_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOperario.SetPredefinedFilter
        ' The operator lookup is limited by company and section when they are filled in.
        If Length(AdvIDEmpresa.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDEmpresa", AdvIDEmpresa.Text))
        End If

        If Length(advIDSeccion.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDSeccion", advIDSeccion.Text))

        End If
    End Sub

    Private Sub AdvIDOficio_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOficio.SetPredefinedFilter
        If Length(AdvIDEmpresa.Text) > 0 Then

            ' A trade matches if it belongs to the chosen company or has no company (IdEmpresa
            ' null), so shared trades stay selectable.
            Dim fil As New Filter(FilterUnionOperator.Or)
            fil.Add("IdEmpresa", FilterOperator.Equal, AdvIDEmpresa.Text)
            fil.Add(New IsNullFilterItem("IdEmpresa", True))

            e.Filter.Add(fil)
        End If
    End Sub

    Private Sub Refresh1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Refresh1.Click
        CFControl1.CanPaint = False

        For lngRow As Integer = 0 To CFControl1.Rows.Length - 1
            ' Each row's periods are deleted from the last one backwards; after each deletion,
            ' FindPrev uses the deleted period's start date to find the next one. When nothing is
            ' found, the row is empty and the calendar is reloaded from today.
            Dim objPeriodo As PeriodoPlanif = CFControl1.Rows(lngRow).Lapses.Last
            While Not objPeriodo Is Nothing
                CFControl1.Rows(lngRow).Lapses.Delete(objPeriodo)
                objPeriodo = CFControl1.Rows(lngRow).Lapses.FindPrev(objPeriodo.StartDate)
            End While
        Next

        LoadCalendarioOperarios()
        CFControl1.CanPaint = True
    End Sub
End Class
