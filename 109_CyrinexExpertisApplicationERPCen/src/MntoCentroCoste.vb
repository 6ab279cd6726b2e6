' Maintains cost centres in a grid whose IDCentroCoste code is edited as up to five
' three-character analytic segments in an embedded SubGrid. LoadColumns reads the number of levels
' into MIntNiveles when the form loads, and the other methods use it to decide how many segments
' to split, validate, clear or join. Grid_InitCustomEdit splits the current code into SubGrid
' cells, and SubGrid_CellValueChanged validates each full segment and moves the cursor. The search
' popups and their filters fill segments from related tables, and Grid_EndCustomEdit joins the
' segments back into the code and fetches its description. Option Compare Text makes string
' comparisons in this file case-insensitive, including the column-key Select Case.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine

Public Class MntoCentroCoste
    Inherits GridMnto

    ''' <summary>
    ''' Number of analytic levels, read once in LoadColumns; the cases handled here run from 0 to 5,
    ''' and 0 means the code is not split into segments.
    ''' </summary>
    Private MIntNiveles As Integer
    ''' <summary>
    ''' One search popup per segment, created in LoadAdvSearchSettings and opened by click or F4.
    ''' WithEvents lets the SelectionChanged and SetPredefinedFilter handlers at the end of the
    ''' class attach to them.
    ''' </summary>
    Private WithEvents sctIDAnalitica1 As Cyrinex.Expertis.Engine.UI.AdvancedSearch
    Private WithEvents sctIDAnalitica2 As Cyrinex.Expertis.Engine.UI.AdvancedSearch
    Private WithEvents sctIDAnalitica3 As Cyrinex.Expertis.Engine.UI.AdvancedSearch
    Private WithEvents sctIDAnalitica4 As Cyrinex.Expertis.Engine.UI.AdvancedSearch
    Private WithEvents sctIDAnalitica5 As Cyrinex.Expertis.Engine.UI.AdvancedSearch

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Shapes both grids from the level count: segment columns get a fixed width and mask, unused
    ''' levels are hidden and locked, and the code column is sized to the number of segments.
    ''' </summary>
    Private Sub LoadColumns()
        MIntNiveles = New Cyrinex.Expertis.Business.General.Parametro().NivelesDeAnalitica
        If MIntNiveles <> 0 Then
            With SubGrid
                ' Every segment is three characters with an "AAA" mask built from MaxLength.
                ' Grid_InitCustomEdit, CalcularIDCoste and SubGrid_CellValueChanged all read
                ' MaxLength, so changing it here changes how codes are split, padded and
                ' validated.
                .Columns("IDAnalitica1").MaxLength = 3
                .Columns("IDAnalitica1").InputMask = New String("A", .Columns("IDAnalitica1").MaxLength)
                .Columns("IDAnalitica2").MaxLength = 3
                .Columns("IDAnalitica2").InputMask = New String("A", .Columns("IDAnalitica2").MaxLength)
                .Columns("IDAnalitica3").MaxLength = 3
                .Columns("IDAnalitica3").InputMask = New String("A", .Columns("IDAnalitica3").MaxLength)
                .Columns("IDAnalitica4").MaxLength = 3
                .Columns("IDAnalitica4").InputMask = New String("A", .Columns("IDAnalitica4").MaxLength)
                .Columns("IDAnalitica5").MaxLength = 3
                .Columns("IDAnalitica5").InputMask = New String("A", .Columns("IDAnalitica5").MaxLength)

                ' Columns above the level count are hidden, made non-editable and lose their
                ' search button; a level count of 5, or any value not listed, leaves all five
                ' visible.
                Select Case MIntNiveles
                    Case 1
                        .Columns("IDAnalitica2").Visible = False
                        .Columns("IDAnalitica2").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica2").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                        .Columns("IDAnalitica3").Visible = False
                        .Columns("IDAnalitica3").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica3").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                        .Columns("IDAnalitica4").Visible = False
                        .Columns("IDAnalitica4").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica4").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                        .Columns("IDAnalitica5").Visible = False
                        .Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                    Case 2
                        .Columns("IDAnalitica3").Visible = False
                        .Columns("IDAnalitica3").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica3").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                        .Columns("IDAnalitica4").Visible = False
                        .Columns("IDAnalitica4").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica4").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                        .Columns("IDAnalitica5").Visible = False
                        .Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                    Case 3
                        .Columns("IDAnalitica4").Visible = False
                        .Columns("IDAnalitica4").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica4").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                        .Columns("IDAnalitica5").Visible = False
                        .Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                    Case 4
                        .Columns("IDAnalitica5").Visible = False
                        .Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                End Select
            End With
            ' Width grows with the segments, e.g. 3 levels give 240.
            Grid.Columns("IDCentroCoste").Width = MIntNiveles * 80
        Else
            ' Without levels the code column is kept at a fixed width of 100 and gets NoTextEdit.
            With Grid
                .Columns("IDCentroCoste").EditType = Janus.Windows.GridEX.EditType.NoTextEdit
                .Columns("IDCentroCoste").Width = 100
            End With
        End If
    End Sub

    ''' <summary>
    ''' Joins the SubGrid segments for the active levels into one code and mirrors each segment into
    ''' the main Grid's IDAnalitica column. It returns an empty string when every segment is empty,
    ''' and also when MIntNiveles is 0, because intCount and MIntNiveles are then both 0.
    ''' </summary>
    Private Function CalcularIDCoste() As String
        Dim strValue As String
        Dim i As Integer
        Dim intCount As Integer

        For i = 1 To MIntNiveles
            If Global.Cyrinex.Expertis.Engine.Length(SubGrid.GetValue("IDAnalitica" & i)) = 0 Then
                intCount += 1
            End If
        Next
        If intCount = MIntNiveles Then
            strValue = String.Empty
        Else
            For i = 1 To MIntNiveles
                If Global.Cyrinex.Expertis.Engine.Length(SubGrid.GetValue("IDAnalitica" & i)) = 0 Then
                    ' An empty segment is padded with "@" up to the segment's MaxLength.
                    ' With 3 levels and segments "ABC", "", "GHI", the code becomes
                    ' "ABC@@@GHI".
                    SubGrid.SetValue("IDAnalitica" & i, New String("@", SubGrid.Columns("IDAnalitica" & i).MaxLength))
                End If
                ' Side effect: the Grid row receives each segment, including any "@" padding, even
                ' before the caller decides whether to use the result.
                Grid.SetValue("IDAnalitica" & i, SubGrid.GetValue("IDAnalitica" & i))
                strValue = strValue & SubGrid.GetValue("IDAnalitica" & i)
            Next
        End If
        Return strValue
    End Function

    ''' <summary>
    ''' Builds the five search popups and gives each SubGrid segment column the same 16x16 search
    ''' icon. Level 1 searches AnaliticaNivel1 directly, and levels 2 to 5 search the relation
    ''' entities through their views, so they can be filtered by the previous segment.
    ''' </summary>
    Private Sub LoadAdvSearchSettings()
        Dim ico As New System.Drawing.Icon(Engine.UI.Resources.AdvSearchIcon, 16, 16)

        sctIDAnalitica1 = New Engine.UI.AdvancedSearch
        sctIDAnalitica1.EntityName = "AnaliticaNivel1"
        SubGrid.Columns("IDAnalitica1").ButtonImage = ico.ToBitmap

        sctIDAnalitica2 = New Engine.UI.AdvancedSearch
        sctIDAnalitica2.EntityName = "AnaliticaR12"
        sctIDAnalitica2.ViewName = "vFrmAnaliticaR12"
        SubGrid.Columns("IDAnalitica2").ButtonImage = ico.ToBitmap

        sctIDAnalitica3 = New Engine.UI.AdvancedSearch
        sctIDAnalitica3.EntityName = "AnaliticaR23"
        sctIDAnalitica3.ViewName = "vFrmAnaliticaR23"
        SubGrid.Columns("IDAnalitica3").ButtonImage = ico.ToBitmap

        sctIDAnalitica4 = New Engine.UI.AdvancedSearch
        sctIDAnalitica4.EntityName = "AnaliticaR34"
        sctIDAnalitica4.ViewName = "vFrmAnaliticaR34"
        SubGrid.Columns("IDAnalitica4").ButtonImage = ico.ToBitmap

        sctIDAnalitica5 = New Engine.UI.AdvancedSearch
        sctIDAnalitica5.EntityName = "AnaliticaR45"
        sctIDAnalitica5.ViewName = "vFrmAnaliticaR45"
        SubGrid.Columns("IDAnalitica5").ButtonImage = ico.ToBitmap
    End Sub

    ''' <summary>
    ''' For every Grid row whose cost centre is not found in CentroCosteAnalitica, a new record is
    ''' built with a generated description and its code cut into segments. All of these records are
    ''' then saved in one Update call, which is skipped when none are missing.
    ''' </summary>
    Private Sub ComprobarIDCoste()
        Dim oBE As New Cyrinex.Expertis.Business.Financiero.CentroCosteAnalitica
        Dim m_dtCostes As DataTable
        Dim m_dtAux As DataTable = oBE.AddNew
        Dim m_dtGrid As DataTable = CType(Grid.DataSource, DataTable)
        Dim dr As DataRow, drAux As DataRow
        ' Fixed three-character segment widths, matching the MaxLength set in LoadColumns. The
        ' code must therefore have at least 3 × MIntNiveles characters, or Substring throws.
        Dim intInicio1 As Integer = 3, intInicio2 As Integer = 3
        Dim intInicio3 As Integer = 3, intInicio4 As Integer = 3
        Dim intInicio5 As Integer = 3

        For Each dr In m_dtGrid.Select()
            m_dtCostes = oBE.SelOnPrimaryKey(dr("IDCentroCoste"))
            If m_dtCostes Is Nothing OrElse m_dtCostes.Rows.Count = 0 Then
                drAux = m_dtAux.NewRow()
                drAux("IDCentroCoste") = dr("IDCentroCoste")
                drAux("DescCentroCoste") = "Desc. Centro: " & dr("IDCentroCoste")
                ' Example with 2 levels: "ABCDEF" gives IDAnalitica1 "ABC" and IDAnalitica2 "DEF",
                ' and the description is "Desc. Centro: ABCDEF".
                If MIntNiveles >= 1 Then drAux("IDAnalitica1") = drAux("IDCentroCoste").Substring(0, intInicio1)
                If MIntNiveles >= 2 Then drAux("IDAnalitica2") = drAux("IDCentroCoste").Substring(intInicio1, intInicio2)
                If MIntNiveles >= 3 Then drAux("IDAnalitica3") = drAux("IDCentroCoste").Substring(intInicio1 + intInicio2, intInicio3)
                If MIntNiveles >= 4 Then drAux("IDAnalitica4") = drAux("IDCentroCoste").Substring(intInicio1 + intInicio2 + intInicio3, intInicio4)
                If MIntNiveles >= 5 Then drAux("IDAnalitica5") = drAux("IDCentroCoste").Substring(intInicio1 + intInicio2 + intInicio3 + intInicio4, intInicio5)
                m_dtAux.Rows.Add(drAux)
            End If
        Next
        If m_dtAux.Rows.Count > 0 Then
            oBE.Update(m_dtAux)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the SubGrid's IDAnalitica1 value in AnaliticaNivel1. If it is not found, it shows a
    ''' message, clears that cell and returns False, so the caller can stop moving forward.
    ''' </summary>
    Private Function ComprobarIDAnalitica(ByVal IntLevel As Integer) As Boolean
        Dim oBE As New Cyrinex.Expertis.Business.Financiero.AnaliticaNivel1
        Dim dt As DataTable = oBE.SelOnPrimaryKey(SubGrid.GetValue("IDAnalitica1"))

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("El Código introducido no existe.", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SubGrid.SetValue("IDAnalitica1", String.Empty)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Empties the segments from IntLevelDesde up to MIntNiveles; a start above MIntNiveles clears
    ''' nothing. For example, with 3 levels, a start of 2 clears segments 2 and 3.
    ''' </summary>
    Private Sub LimpiarIDAnaliticas(ByVal IntLevelDesde As Integer)
        Dim i As Integer
        For i = IntLevelDesde To MIntNiveles
            SubGrid.SetValue("IDAnalitica" & i, String.Empty)
        Next
    End Sub

    ''' <summary>
    ''' Copies the stored description of the given cost centre into the current Grid row; if no
    ''' record is found, the row's description is left unchanged.
    ''' </summary>
    Private Sub BuscarDescripcion(ByVal StrIDCentro As String)
        Dim oBE As New Cyrinex.Expertis.Business.Financiero.CentroCosteAnalitica
        Dim dt As DataTable = oBE.SelOnPrimaryKey(StrIDCentro)

        If Not (dt Is Nothing) AndAlso Not (dt.Rows.Count = 0) Then
            Grid.SetValue("DescCentroCoste", dt.Rows(0).Item("DescCentroCoste"))
        End If
    End Sub

    ''' <summary>
    ''' LoadColumns must run first because it fills MIntNiveles and the MaxLength values that the
    ''' edit handlers depend on.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadColumns()

        LoadAdvSearchSettings()

    End Sub

    ''' <summary>
    ''' Each time the code cell enters custom edit, the SubGrid gets a fresh five-column string
    ''' table and becomes the editor. The existing code is then split into segments when its length
    ''' matches the active levels exactly.
    ''' </summary>
    Private Sub Grid_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles Grid.InitCustomEdit
        Dim dtTemp As DataTable
        Dim StrValue As String
        Dim intLen1 As Integer, intLen2 As Integer, intLen3 As Integer
        Dim intLen4 As Integer, intLen5 As Integer
        Dim intTotalLen As Integer = 0

        'Creamos el datatable Auxiliar para asignarselo al Datasource del Subgrid 
        dtTemp = New DataTable()
        dtTemp.Columns.Add("IDAnalitica1", GetType(String))
        dtTemp.Columns.Add("IDAnalitica2", GetType(String))
        dtTemp.Columns.Add("IDAnalitica3", GetType(String))
        dtTemp.Columns.Add("IDAnalitica4", GetType(String))
        dtTemp.Columns.Add("IDAnalitica5", GetType(String))
        SubGrid.DataSource = dtTemp

        e.EditControl = SubGrid

        SubGrid.Row = -1
        StrValue = Nz(e.Value, String.Empty)

        If Global.Cyrinex.Expertis.Engine.Length(StrValue) > 0 Then

            intLen1 = SubGrid.Columns("IDAnalitica1").MaxLength
            intLen2 = SubGrid.Columns("IDAnalitica2").MaxLength
            intLen3 = SubGrid.Columns("IDAnalitica3").MaxLength
            intLen4 = SubGrid.Columns("IDAnalitica4").MaxLength
            intLen5 = SubGrid.Columns("IDAnalitica5").MaxLength

            ' Only the active levels count toward the expected length, e.g. 3 levels × 3
            ' characters = 9.
            If MIntNiveles >= 1 Then intTotalLen = intTotalLen + intLen1
            If MIntNiveles >= 2 Then intTotalLen = intTotalLen + intLen2
            If MIntNiveles >= 3 Then intTotalLen = intTotalLen + intLen3
            If MIntNiveles >= 4 Then intTotalLen = intTotalLen + intLen4
            If MIntNiveles = 5 Then intTotalLen = intTotalLen + intLen5

            ' Example with 3 levels: "ABCDEFGHI" gives "ABC", "DEF" and "GHI". A value of any
            ' other length, including any non-empty value when there are no levels, leaves all
            ' segments empty.
            If Len(StrValue) = intTotalLen Then

                If MIntNiveles >= 1 Then SubGrid.SetValue("IDAnalitica1", StrValue.Substring(0, intLen1))
                If MIntNiveles >= 2 Then SubGrid.SetValue("IDAnalitica2", StrValue.Substring(intLen1, intLen2))
                If MIntNiveles >= 3 Then SubGrid.SetValue("IDAnalitica3", StrValue.Substring(intLen1 + intLen2, intLen3))
                If MIntNiveles >= 4 Then SubGrid.SetValue("IDAnalitica4", StrValue.Substring(intLen1 + intLen2 + intLen3, intLen4))
                If MIntNiveles >= 5 Then SubGrid.SetValue("IDAnalitica5", StrValue.Substring(intLen1 + intLen2 + intLen3 + intLen4, intLen5))

            End If

        End If
    End Sub

    ''' <summary>
    ''' Replaces the edited value with the joined code only when at least one segment was filled;
    ''' otherwise the cell keeps the value the grid supplies. The description is then refreshed for
    ''' the new code.
    ''' </summary>
    Private Sub Grid_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles Grid.EndCustomEdit
        Dim strIDCentroCalculado As String

        strIDCentroCalculado = CalcularIDCoste()
        If Len(strIDCentroCalculado) > 0 Then
            e.Value = strIDCentroCalculado
            BuscarDescripcion(e.Value)
        End If
    End Sub

    ''' <summary>
    ''' Treats the column index plus one as the level, so SubGrid columns must stay in IDAnalitica1
    ''' to IDAnalitica5 order. Indexes 0 to 3 (levels 1 to 4) go through the first branch, and any
    ''' higher index goes through the IDAnalitica5 branch.
    ''' </summary>
    Private Sub SubGrid_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles SubGrid.CellValueChanged
        If e.Column.Index + 1 >= 0 AndAlso e.Column.Index + 1 <= 4 Then
            ' Validation starts only when a segment reaches its full three characters. If the
            ' SetValue calls in LimpiarIDAnaliticas raise this event again, the emptied cells fail
            ' this length test.
            If Len(CStr(SubGrid.GetValue("IDAnalitica" & CStr(e.Column.Index + 1)))) = SubGrid.Columns("IDAnalitica" & CStr(e.Column.Index + 1)).MaxLength Then
                If ComprobarIDAnalitica(e.Column.Index + 1) = True Then
                    'Limpiamos resto columnas adyacentes a la ultima del registro maestro
                    LimpiarIDAnaliticas(e.Column.Index + 2)

                    ' Example with 3 levels: completing IDAnalitica2 clears IDAnalitica3 and moves
                    ' to it, while completing IDAnalitica3 sends focus back to column 1 of the
                    ' main Grid.
                    If (e.Column.Index + 1) = MIntNiveles Then
                        Grid.Col = 1
                    Else
                        SubGrid.Col += 1
                    End If
                Else
                    'Limpiamos resto columnas adyacentes a la ultima del registro maestro
                    LimpiarIDAnaliticas(e.Column.Index + 2)
                End If
            End If
        Else
            ' The fifth segment is the last possible one, so when it is full, focus always returns
            ' to the main Grid and the check result is not used.
            If Len(CStr(SubGrid.GetValue("IDAnalitica5"))) = SubGrid.Columns("IDAnalitica5").MaxLength Then
                ComprobarIDAnalitica(e.Column.Index + 1)
                Grid.Col = 1

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking inside a segment cell opens the search popup for that segment; clicks outside cells
    ''' are ignored.
    ''' </summary>
    Private Sub SubGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubGrid.Click
        Dim intHitTest As Janus.Windows.GridEX.GridArea
        Dim gridColumna As Janus.Windows.GridEX.GridEXColumn


        With SubGrid
            intHitTest = .HitTest()
            If intHitTest = Janus.Windows.GridEX.GridArea.Cell Then
                gridColumna = .ColumnFromPoint()
                If Not IsNothing(gridColumna) Then
                    Select Case gridColumna.Key
                        Case "IDAnalitica1" : sctIDAnalitica1.Open()
                        Case "IDAnalitica2" : sctIDAnalitica2.Open()
                        Case "IDAnalitica3" : sctIDAnalitica3.Open()
                        Case "IDAnalitica4" : sctIDAnalitica4.Open()
                        Case "IDAnalitica5" : sctIDAnalitica5.Open()
                    End Select
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' F4 opens the search for the segment column that has the cursor, matched by column index.
    ''' </summary>
    Private Sub SubGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SubGrid.KeyUp
        If e.KeyCode = Keys.F4 Then
            Select Case SubGrid.Col
                Case SubGrid.Columns("IDAnalitica1").Index : sctIDAnalitica1.Open()
                Case SubGrid.Columns("IDAnalitica2").Index : sctIDAnalitica2.Open()
                Case SubGrid.Columns("IDAnalitica3").Index : sctIDAnalitica3.Open()
                Case SubGrid.Columns("IDAnalitica4").Index : sctIDAnalitica4.Open()
                Case SubGrid.Columns("IDAnalitica5").Index : sctIDAnalitica5.Open()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Every AddingRecord on the SubGrid is cancelled here, and the segments are read back through
    ''' GetValue and SetValue.
    ''' </summary>
    Private Sub SubGrid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SubGrid.AddingRecord
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Each search writes the segment column of the first selected row into its SubGrid cell, and
    ''' that change runs through SubGrid_CellValueChanged like typed input.
    ''' </summary>
    Private Sub sctIDAnalitica1_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica1.SelectionChanged
        SubGrid.SetValue("IDAnalitica1", e.Selected.Rows(0).Item("IDAnalitica1"))
    End Sub

    Private Sub sctIDAnalitica2_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica2.SelectionChanged
        SubGrid.SetValue("IDAnalitica2", e.Selected.Rows(0).Item("IDAnalitica2"))
    End Sub

    Private Sub sctIDAnalitica3_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica3.SelectionChanged
        SubGrid.SetValue("IDAnalitica3", e.Selected.Rows(0).Item("IDAnalitica3"))
    End Sub

    Private Sub sctIDAnalitica4_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica4.SelectionChanged
        SubGrid.SetValue("IDAnalitica4", e.Selected.Rows(0).Item("IDAnalitica4"))
    End Sub

    Private Sub sctIDAnalitica5_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica5.SelectionChanged
        SubGrid.SetValue("IDAnalitica5", e.Selected.Rows(0).Item("IDAnalitica5"))
    End Sub

    ''' <summary>
    ''' Levels 2 to 5 list only relation rows whose previous segment equals the one already entered.
    ''' The filter is added only when that segment is non-empty, so with it empty the search is
    ''' unfiltered. Level 1 has no filter.
    ''' </summary>
    Private Sub sctIDAnalitica2_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica2.SetPredefinedFilter
        If Global.Cyrinex.Expertis.Engine.Length(SubGrid.GetValue("IDAnalitica1")) > 0 Then
            e.Filter.Add("IDAnalitica1", FilterOperator.Equal, SubGrid.GetValue("IDAnalitica1"))
        End If
    End Sub

    Private Sub sctIDAnalitica3_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica3.SetPredefinedFilter
        If Global.Cyrinex.Expertis.Engine.Length(SubGrid.GetValue("IDAnalitica2")) > 0 Then
            e.Filter.Add("IDAnalitica2", FilterOperator.Equal, SubGrid.GetValue("IDAnalitica2"))
        End If
    End Sub

    Private Sub sctIDAnalitica4_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica4.SetPredefinedFilter
        If Global.Cyrinex.Expertis.Engine.Length(SubGrid.GetValue("IDAnalitica3")) > 0 Then
            e.Filter.Add("IDAnalitica3", FilterOperator.Equal, SubGrid.GetValue("IDAnalitica3"))
        End If
    End Sub

    Private Sub sctIDAnalitica5_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica5.SetPredefinedFilter
        If Global.Cyrinex.Expertis.Engine.Length(SubGrid.GetValue("IDAnalitica4")) > 0 Then
            e.Filter.Add("IDAnalitica4", FilterOperator.Equal, SubGrid.GetValue("IDAnalitica4"))
        End If
    End Sub
End Class
