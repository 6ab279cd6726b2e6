' Lets the user split one movement across cost centres by percentage, with the rows held in jsGrid
' and the split having to total 100 % before it is saved. When Parametro reports analytic levels,
' each cost centre code is built from one 3-character code per level, entered in SubGrid as the
' custom editor of the IDCentroCoste cell and joined back into the cell when editing ends. Each
' level has its own AdvancedSearch, narrowed by the previous level when a relation table has data.
' Load must run LoadColumns before LoadAdvSearchSettings, because LoadColumns sets the shared
' MIntNiveles that both depend on. On OK, cost centres that do not exist yet are created and then
' the grid is saved. Option Compare Text makes every string comparison here ignore case, including
' the Select Case on column keys and the entity name tests.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports System.Windows.Forms


''' <summary>
''' ButtonOK sets TieneAnalitica and DialogResult before closing, while Cancel only sets
''' DialogResult, so TieneAnalitica then keeps whatever value it had before.
''' </summary>
Public Class frmAnalitica
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Each analytic level code is exactly this many characters, and a cost centre code is the
    ''' level codes joined, so with 2 levels a code has 6 characters. The Mid offsets 1, 4, 7, 10,
    ''' 13 and the Substring offsets 0, 3, 6, 9, 12 in other methods are written out and match this
    ''' value of 3.
    ''' </summary>
    Private Const cnLENGTH_NIVELES_ANALITICA As Integer = 3
    ''' <summary>
    ''' Decimals used when rounding the percentage total before it is compared with 100 in
    ''' ButtonOK_Click.
    ''' </summary>
    Private Const cn_DECIMALES_PORCENTAJE As Integer = 2

    ''' <summary>
    ''' Set only by ButtonOK_Click: True when the grid has rows at the moment OK is pressed.
    ''' </summary>
    Private mblnTieneAnalitica As Boolean

    Private mIDEjercicio As String

    Private mIDTipoMovimiento As Integer
    Private mDescTipoMovimiento As String

    ''' <summary>
    ''' Number of analytic levels read in LoadColumns. 0 means the cost centre is typed directly
    ''' with a search button, and 1 to 5 means it is composed in SubGrid. It is the upper bound of
    ''' every level loop.
    ''' </summary>
    Private MIntNiveles As Integer

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        jsGrid.RelationMode = RelationMode.OneToMany

    End Sub


    Public Overrides ReadOnly Property RequeryRecords() As RequeryMode
        Get
            Return RequeryMode.Always
        End Get
    End Property

    Public Property TieneAnalitica() As Boolean
        Get
            Return mblnTieneAnalitica
        End Get
        Set(ByVal Value As Boolean)
            mblnTieneAnalitica = Value
        End Set
    End Property

    Public Property IDEjercicio() As String
        Get
            Return mIDEjercicio
        End Get
        Set(ByVal Value As String)
            mIDEjercicio = Value
        End Set
    End Property

    ''' <summary>
    ''' Besides being shown in the header, this becomes the default IDTipoMovimiento of new grid
    ''' rows each time jsGrid gets focus.
    ''' </summary>
    Public Property IDTipoMovimiento() As Integer
        Get
            Return mIDTipoMovimiento
        End Get
        Set(ByVal Value As Integer)
            mIDTipoMovimiento = Value

        End Set
    End Property

    Public Property DescTipoMovimiento() As String
        Get
            Return mDescTipoMovimiento
        End Get
        Set(ByVal Value As String)
            mDescTipoMovimiento = Value
        End Set
    End Property

    ''' <summary>
    ''' Created only in LoadAdvSearchSettings and only when MIntNiveles is not 0. WithEvents
    ''' attaches their SelectionChanged and SetPredefinedFilter handlers once they are assigned.
    ''' </summary>
    Private WithEvents sctIDAnalitica1 As UI.AdvancedSearch
    Private WithEvents sctIDAnalitica2 As UI.AdvancedSearch
    Private WithEvents sctIDAnalitica3 As UI.AdvancedSearch
    Private WithEvents sctIDAnalitica4 As UI.AdvancedSearch
    Private WithEvents sctIDAnalitica5 As UI.AdvancedSearch

#Region "Form Events..."

    Private Sub frmAnalitica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Format "#,0.00" gives, for example, 1234.5 as "1,234.50 %".
            lblPorcentajeAsignado.Text = Format(SumaPorcentaje, "#,0.00") & " %"

            ' Order matters: LoadAdvSearchSettings reads MIntNiveles, which only LoadColumns sets.
            LoadColumns()
            LoadAdvSearchSettings()


        End If
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the header text boxes always show the property values the
    ''' caller set before showing the form.
    ''' </summary>
    Private Sub frmAnalitica_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Not Me.DesignMode Then
            jsGrid.DataManager = Me
            txtIdEjercicio.Text = mIDEjercicio
            ' The Integer is converted implicitly to text for the box.
            txtIdTipoMovimiento.Text = mIDTipoMovimiento
            txtDescTipoMovimiento.Text = mDescTipoMovimiento
        End If
    End Sub
#End Region

#Region "Private Functions..."

    ''' <summary>
    ''' With levels, the IDCentroCoste cell uses custom editing, so InitCustomEdit and EndCustomEdit
    ''' swap SubGrid in and out. Without levels, the cell is a plain text box with a search on
    ''' CentroCosteAnalitica.
    ''' </summary>
    Private Sub LoadColumns()

    ' A new Parametro is read on each load, so a changed level count takes effect the next time
    ' the form opens.
    MIntNiveles = New Parametro().NivelesDeAnalitica

    If MIntNiveles <> 0 Then

            Dim DataEngine As New DataEngine

            jsGrid.Columns("IDCentroCoste").EditType = Janus.Windows.GridEX.EditType.Custom

            SubGrid.Columns("IDAnalitica1").MaxLength = cnLENGTH_NIVELES_ANALITICA
            ' New String("A"c, 3) gives the mask "AAA", one mask character per code position.
            SubGrid.Columns("IDAnalitica1").InputMask = New String("A"c, cnLENGTH_NIVELES_ANALITICA)

            SubGrid.Columns("IDAnalitica2").MaxLength = cnLENGTH_NIVELES_ANALITICA
            SubGrid.Columns("IDAnalitica2").InputMask = New String("A"c, cnLENGTH_NIVELES_ANALITICA)

            SubGrid.Columns("IDAnalitica3").MaxLength = cnLENGTH_NIVELES_ANALITICA
            SubGrid.Columns("IDAnalitica3").InputMask = New String("A"c, cnLENGTH_NIVELES_ANALITICA)

            SubGrid.Columns("IDAnalitica4").MaxLength = cnLENGTH_NIVELES_ANALITICA
            SubGrid.Columns("IDAnalitica4").InputMask = New String("A"c, cnLENGTH_NIVELES_ANALITICA)

            SubGrid.Columns("IDAnalitica5").MaxLength = cnLENGTH_NIVELES_ANALITICA
            SubGrid.Columns("IDAnalitica5").InputMask = New String("A"c, cnLENGTH_NIVELES_ANALITICA)

            ' Hides and locks every level above the configured count. For 5, or any value not
            ' listed, all five columns stay as they are.
            Select Case MIntNiveles
                Case 1
                    SubGrid.Columns("IDAnalitica2").Visible = False
                    SubGrid.Columns("IDAnalitica2").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica2").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                    SubGrid.Columns("IDAnalitica3").Visible = False
                    SubGrid.Columns("IDAnalitica3").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica3").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                    SubGrid.Columns("IDAnalitica4").Visible = False
                    SubGrid.Columns("IDAnalitica4").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica4").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                    SubGrid.Columns("IDAnalitica5").Visible = False
                    SubGrid.Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                Case 2
                    SubGrid.Columns("IDAnalitica3").Visible = False
                    SubGrid.Columns("IDAnalitica3").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica3").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                    SubGrid.Columns("IDAnalitica4").Visible = False
                    SubGrid.Columns("IDAnalitica4").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica4").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                    SubGrid.Columns("IDAnalitica5").Visible = False
                    SubGrid.Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                Case 3
                    SubGrid.Columns("IDAnalitica4").Visible = False
                    SubGrid.Columns("IDAnalitica4").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica4").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                    SubGrid.Columns("IDAnalitica5").Visible = False
                    SubGrid.Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                Case 4
                    SubGrid.Columns("IDAnalitica5").Visible = False
                    SubGrid.Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

            End Select

            ' 80 pixels per level, so 3 levels give a width of 240.
            jsGrid.Columns("IDCentroCoste").Width = MIntNiveles * 80

        Else

        jsGrid.Columns("IDCentroCoste").EditType = Janus.Windows.GridEX.EditType.TextBox
            ' The search returns IDCentroCoste into the cell and is registered with no predefined
            ' filter.
            jsGrid.AdvSearchColumns.Add("CentroCosteAnalitica", "IDCentroCoste", "IDCentroCoste", CType(Nothing, Filter))
        Dim AddedColumn As New UI.ASSelectedColumn("DescCentroCoste", "DescCentroCoste")
         ' Adds the description to the entry at index 0, which is the one just added when the
         ' collection held nothing before.
         jsGrid.AdvSearchColumns(0).SelectedColumns.Add(AddedColumn)

        Dim bm As New System.Drawing.Icon(Resources.AdvSearchIcon, 16, 16)
        jsGrid.Columns("IDCentroCoste").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
        jsGrid.Columns("IDCentroCoste").ButtonImage = bm.ToBitmap()

        jsGrid.Columns("IDCentroCoste").Width = 100

        End If

    End Sub

    ''' <summary>
    ''' For levels 2 to 5, reads at most one row (TOP 1 *) of the matching relation entity. If that
    ''' entity has any row, the search uses it and its view, so SetPredefinedFilter can restrict
    ''' choices to the parent level. Otherwise it uses the plain level entity. All five searches are
    ''' built whenever there are levels, not just the configured count.
    ''' </summary>
    Private Sub LoadAdvSearchSettings()
        Dim objFilter As Expertis.Engine.Filter

        If MIntNiveles <> 0 Then
            ' One icon is shared, and each column gets its own bitmap through ToBitmap.
            Dim bm As New System.Drawing.Icon(Resources.AdvSearchIcon, 16, 16)


            'Setting NivelesAnaliticos
            Me.sctIDAnalitica1 = New UI.AdvancedSearch
            Me.sctIDAnalitica1.EntityName = "AnaliticaNivel1"
            SubGrid.Columns("IDAnalitica1").ButtonImage = bm.ToBitmap

            Me.sctIDAnalitica2 = New UI.AdvancedSearch

            ' objFilter is never assigned, so each probe passes Nothing as its filter.
            Dim dtvfrmMntoAnaliticaR12 As DataTable = New AnaliticaR12().Filter(objFilter, Nothing, "TOP 1 *")
            If Not dtvfrmMntoAnaliticaR12 Is Nothing AndAlso dtvfrmMntoAnaliticaR12.Rows.Count() > 0 Then
                Me.sctIDAnalitica2.EntityName = "AnaliticaR12"
                Me.sctIDAnalitica2.ViewName = "vFrmAnaliticaR12"
            Else
                Me.sctIDAnalitica2.EntityName = "AnaliticaNivel2"
            End If

            SubGrid.Columns("IDAnalitica2").ButtonImage = bm.ToBitmap

            Me.sctIDAnalitica3 = New UI.AdvancedSearch

            Dim dtvfrmMntoAnaliticaR23 As DataTable = New AnaliticaR23().Filter(objFilter, Nothing, "TOP 1 *")
            If Not dtvfrmMntoAnaliticaR23 Is Nothing AndAlso dtvfrmMntoAnaliticaR23.Rows.Count() > 0 Then
                Me.sctIDAnalitica3.EntityName = "AnaliticaR23"
                Me.sctIDAnalitica3.ViewName = "vFrmAnaliticaR23"
            Else
                Me.sctIDAnalitica3.EntityName = "AnaliticaNivel3"
            End If

            SubGrid.Columns("IDAnalitica3").ButtonImage = bm.ToBitmap

            Me.sctIDAnalitica4 = New UI.AdvancedSearch

            Dim dtvfrmMntoAnaliticaR34 As DataTable = New AnaliticaR34().Filter(objFilter, Nothing, "TOP 1 *")
            If Not dtvfrmMntoAnaliticaR34 Is Nothing AndAlso dtvfrmMntoAnaliticaR34.Rows.Count() > 0 Then
                Me.sctIDAnalitica4.EntityName = "AnaliticaR34"
                Me.sctIDAnalitica4.ViewName = "vFrmAnaliticaR34"
            Else
                Me.sctIDAnalitica4.EntityName = "AnaliticaNivel4"
            End If
            SubGrid.Columns("IDAnalitica4").ButtonImage = bm.ToBitmap

            Me.sctIDAnalitica5 = New UI.AdvancedSearch

            Dim dtvfrmMntoAnaliticaR45 As DataTable = New AnaliticaR45().Filter(objFilter, Nothing, "TOP 1 *")
            If Not dtvfrmMntoAnaliticaR45 Is Nothing AndAlso dtvfrmMntoAnaliticaR45.Rows.Count() > 0 Then
                Me.sctIDAnalitica5.EntityName = "AnaliticaR45"
                Me.sctIDAnalitica5.ViewName = "vFrmAnaliticaR45"
            Else
                Me.sctIDAnalitica5.EntityName = "AnaliticaNivel5"
            End If

            SubGrid.Columns("IDAnalitica5").ButtonImage = bm.ToBitmap
        End If

    End Sub

    ''' <summary>
    ''' Keeps the label and the default percentage of the next new row in step with the grid. Rows
    ''' of 60 and 25.5 give a label of "85.50 %" and a default of 14.5. A total of 120 gives a
    ''' default of -20.
    ''' </summary>
    Private Sub RefrescarPorcentajeAsignado()

        Dim dblPorcentaje As Double
        dblPorcentaje = SumaPorcentaje()
        lblPorcentajeAsignado.Text = Format(dblPorcentaje, "#,0.00") & " %"
        ' Rounded to 2 decimals, the same precision the OK check uses.
        jsGrid.Columns("Porcentaje").DefaultValue = xRound(100 - dblPorcentaje, 2)

    End Sub

    Private Function SumaPorcentaje() As Double

        Return jsGrid.GetTotal(jsGrid.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum)

    End Function


    Private Function CalcularIDCoste() As String
        Dim cont As Integer = 0
        For i As Integer = 1 To MIntNiveles
            If Length(SubGrid.GetValue("IDAnalitica" & i)) = 0 Then
                cont = cont + 1
            End If
        Next

        If cont = MIntNiveles Then
            Return String.Empty
        Else

            For i As Integer = 1 To MIntNiveles
                If Length(SubGrid.GetValue("IDAnalitica" & i)) = 0 Then
                    SubGrid.SetValue("IDAnalitica" & i, New String("@"c, cnLENGTH_NIVELES_ANALITICA))
                End If
                ' The function name starts as Nothing, which & treats as an empty string, so the
                ' first level starts the code.
                CalcularIDCoste = CalcularIDCoste & SubGrid.GetValue("IDAnalitica" & i)
            Next

        End If

    End Function

    ''' <summary>
    ''' Runs from ButtonOK_Click. For every current grid row whose IDCentroCoste is not found by
    ''' primary key, it adds a new centre whose description is "Desc. Centro: " plus the code and
    ''' whose level codes are cut from the code in 3-character slices. All new rows are written in
    ''' one Update. With 2 levels, "A01B02" gives IDAnalitica1 "A01" and IDAnalitica2 "B02".
    ''' </summary>
    Private Sub ComprobarIDCoste()
        Dim lCentroCosteAnalitica As New CentroCosteAnalitica

        Dim dtCentroCosteAnalitica As DataTable = lCentroCosteAnalitica.AddNew
        Dim dtGrid As DataTable = jsGrid.DataSource
        Dim dr As DataRow
        Dim drCentro As DataRow

        ' DataTable.Select() with no arguments returns the current rows, so rows deleted in the
        ' grid are not checked.
        For Each dr In dtGrid.Select

            Dim dt As DataTable = lCentroCosteAnalitica.SelOnPrimaryKey(dr("IDCentroCoste"))

            If dt Is Nothing OrElse dt.Rows.Count() = 0 Then
                drCentro = dtCentroCosteAnalitica.NewRow

                drCentro("IDCentroCoste") = dr("IDCentroCoste")
                drCentro("DescCentroCoste") = "Desc. Centro: " & dr("IDCentroCoste")
                If MIntNiveles >= 1 Then
                    ' A code shorter than 3 × MIntNiveles characters leaves the missing levels
                    ' short or empty.
                    drCentro("IDAnalitica1") = Mid(drCentro("IDCentroCoste"), 1, 3)
                End If

                If MIntNiveles >= 2 Then
                    drCentro("IDAnalitica2") = Mid(drCentro("IDCentroCoste"), 4, 3)
                End If

                If MIntNiveles >= 3 Then
                    drCentro("IDAnalitica3") = Mid(drCentro("IDCentroCoste"), 7, 3)
                End If

                If MIntNiveles >= 4 Then
                    drCentro("IDAnalitica4") = Mid(drCentro("IDCentroCoste"), 10, 3)
                End If

                If MIntNiveles >= 5 Then
                    drCentro("IDAnalitica5") = Mid(drCentro("IDCentroCoste"), 13, 3)
                End If

                dtCentroCosteAnalitica.Rows.Add(drCentro)
            End If
        Next dr

        ' Update is called only when at least one centre was missing.
        If dtCentroCosteAnalitica.Rows.Count > 0 Then
            lCentroCosteAnalitica.Update(dtCentroCosteAnalitica)
        End If

    End Sub

    ''' <summary>
    ''' When the code of level IntLevel is not found in its AnaliticaNivel entity, this warns the
    ''' user, clears that level and returns False.
    ''' </summary>
    Private Function ComprobarIDAnalitica(ByVal IntLevel As Integer) As Boolean

        Dim o As BusinessHelper
        ' Levels 2 to 5 use their own entity, and level 1 or any other number falls to
        ' AnaliticaNivel1.
        Select Case IntLevel
            Case 2
                o = New AnaliticaNivel2
            Case 3
                o = New AnaliticaNivel3
            Case 4
                o = New AnaliticaNivel4
            Case 5
                o = New AnaliticaNivel5
            Case Else
                o = New AnaliticaNivel1
        End Select
        Dim dtAnalitica As DataTable = o.SelOnPrimaryKey(SubGrid.GetValue("IDAnalitica" & IntLevel))

        If dtAnalitica Is Nothing OrElse dtAnalitica.Rows.Count() = 0 Then
            ExpertisApp.GenerateMessage("El Código introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SubGrid.SetValue("IDAnalitica" & IntLevel, String.Empty)
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Copies the stored description into the current grid row when the centre exists. For a code
    ''' not found, the previous description is left as it was.
    ''' </summary>
    Private Sub BuscarDescripcion(ByVal StrIDCentro As String)

        Dim objCentroCoste As New CentroCosteAnalitica
        Dim dt As DataTable = objCentroCoste.SelOnPrimaryKey(StrIDCentro)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            jsGrid.SetValue("DescCentroCoste", dt.Rows(0).Item("DescCentroCoste"))
        End If

    End Sub


    ''' <summary>
    ''' Clears levels from IntLevelDesde up to the last configured one, for example level 3 only
    ''' when level 2 of 3 was just accepted. When IntLevelDesde is above MIntNiveles, nothing is
    ''' cleared.
    ''' </summary>
    Private Sub LimpiarIDAnaliticas(ByVal IntLevelDesde As Integer)

        For i As Integer = IntLevelDesde To MIntNiveles
            SubGrid.SetValue("IDAnalitica" & i, String.Empty)
        Next i

    End Sub

#End Region

#Region "jsGrid..."
    ''' <summary>
    ''' Adding, updating and deleting rows all change the total, so each one refreshes the label and
    ''' the default remainder.
    ''' </summary>
    Private Sub jsGrid_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles jsGrid.RecordAdded
        RefrescarPorcentajeAsignado()
    End Sub

    Private Sub jsGrid_RecordUpdated(ByVal sender As Object, ByVal e As EventArgs) Handles jsGrid.RecordUpdated
        RefrescarPorcentajeAsignado()
    End Sub

    Private Sub jsGrid_RecordsDeleted(ByVal sender As Object, ByVal e As EventArgs) Handles jsGrid.RecordsDeleted
        RefrescarPorcentajeAsignado()
    End Sub

    ''' <summary>
    ''' Clicking a level cell opens that level's search, and other columns do nothing.
    ''' </summary>
    Private Sub jsGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsGrid.Click
        With jsGrid
            If .HitTest() = Janus.Windows.GridEX.GridArea.Cell Then
                Dim gridColumn As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(gridColumn) Then

                    Dim k As String = gridColumn.Key
                    Select Case k
                        Case "IDAnalitica1"
                            sctIDAnalitica1.Open()
                        Case "IDAnalitica2"
                            sctIDAnalitica2.Open()
                        Case "IDAnalitica3"
                            sctIDAnalitica3.Open()
                        Case "IDAnalitica4"
                            sctIDAnalitica4.Open()
                        Case "IDAnalitica5"
                            sctIDAnalitica5.Open()
                    End Select

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' F4 opens the search whose level column index equals the current column. Select Case takes
    ''' the first matching case.
    ''' </summary>
    Private Sub jsGrid_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jsGrid.KeyUp
        If e.KeyCode = Keys.F4 Then
            Select Case jsGrid.Col
                Case jsGrid.Columns("IDAnalitica1").Index
                    Me.sctIDAnalitica1.Open()
                Case jsGrid.Columns("IDAnalitica2").Index
                    Me.sctIDAnalitica2.Open()
                Case jsGrid.Columns("IDAnalitica3").Index
                    Me.sctIDAnalitica3.Open()
                Case jsGrid.Columns("IDAnalitica4").Index
                    Me.sctIDAnalitica4.Open()
                Case jsGrid.Columns("IDAnalitica5").Index
                    Me.sctIDAnalitica5.Open()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh table of five string columns on every edit, so SubGrid starts empty each
    ''' time, then hands SubGrid to the grid as the editor.
    ''' </summary>
    Private Sub jsGrid_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles jsGrid.InitCustomEdit
        'Inizialize la tabla que soportará el SubGrid
        Dim dtSubGrid As New DataTable
        dtSubGrid.Columns.Add("IDAnalitica1", GetType(String))
        dtSubGrid.Columns.Add("IDAnalitica2", GetType(String))
        dtSubGrid.Columns.Add("IDAnalitica3", GetType(String))
        dtSubGrid.Columns.Add("IDAnalitica4", GetType(String))
        dtSubGrid.Columns.Add("IDAnalitica5", GetType(String))

        SubGrid.DataSource = dtSubGrid

        e.EditControl = SubGrid
        SubGrid.Row = -1
        ' A null cell value becomes an empty string, so nothing is split.
        Dim s As String = Nz(e.Value, String.Empty)

        If Length(s) > 0 Then
            ' The sum is 3 times MIntNiveles for 0 to 5, for example 9 for 3 levels.
            Dim IntLength As Integer
            If MIntNiveles >= 1 Then IntLength = IntLength + 3
            If MIntNiveles >= 2 Then IntLength = IntLength + 3
            If MIntNiveles >= 3 Then IntLength = IntLength + 3
            If MIntNiveles >= 4 Then IntLength = IntLength + 3
            If MIntNiveles = 5 Then IntLength = IntLength + 3
            ' The value is split only when its length fits the current level count exactly. With 2
            ' levels, "A01B02" splits into "A01" and "B02", while "A01" leaves SubGrid blank. A
            ' padded code such as "A01@@@" splits back into "A01" and "@@@".
            If Len(s) = IntLength Then
                If MIntNiveles >= 1 Then SubGrid.SetValue("IDAnalitica1", s.Substring(0, 3))
                If MIntNiveles >= 2 Then SubGrid.SetValue("IDAnalitica2", s.Substring(3, 3))
                If MIntNiveles >= 3 Then SubGrid.SetValue("IDAnalitica3", s.Substring(6, 3))
                If MIntNiveles >= 4 Then SubGrid.SetValue("IDAnalitica4", s.Substring(9, 3))
                If MIntNiveles >= 5 Then SubGrid.SetValue("IDAnalitica5", s.Substring(12, 3))
            End If
        End If


    End Sub

    ''' <summary>
    ''' When every level is blank, e.Value is untouched and the cell keeps its previous code.
    ''' Otherwise the composed code replaces it and its description is looked up.
    ''' </summary>
    Private Sub jsGrid_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles jsGrid.EndCustomEdit
        Dim NewID As String = CalcularIDCoste()
        If Len(NewID) > 0 Then
            e.Value = NewID
            BuscarDescripcion(e.Value)
        End If
    End Sub

    Private Sub jsGrid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsGrid.GotFocus
        ' Refreshed on each focus, so new rows take the movement type most recently set on the
        ' form.
        jsGrid.Columns("IDTipoMovimiento").DefaultValue = mIDTipoMovimiento
    End Sub

#End Region

#Region "SubGrid..."

    ''' <summary>
    ''' Acts only once a level cell holds exactly 3 characters, so partial input is never checked.
    ''' The level number is taken as the column index plus one. An accepted code clears the deeper
    ''' levels and moves to the next SubGrid column, or to jsGrid column 1 after the last configured
    ''' level. A rejected code has already been cleared by ComprobarIDAnalitica, and the deeper
    ''' levels are cleared too. For example, "B02" typed at level 2 of 3 is checked and, if found,
    ''' level 3 is cleared.
    ''' </summary>
    Private Sub SubGrid_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles SubGrid.CellValueChanged
        ' True for column indexes 0 to 3, that is levels 1 to 4. For any other index, the ElseIf
        ' looks at IDAnalitica5 instead.
        If Not ((e.Column.Index + 1) < 0 OrElse (e.Column.Index + 1) > 4) Then
            If Len(CStr(SubGrid.GetValue("IDAnalitica" & e.Column.Index + 1))) = cnLENGTH_NIVELES_ANALITICA Then
                If ComprobarIDAnalitica(e.Column.Index + 1) Then
                    LimpiarIDAnaliticas(e.Column.Index + 2)
                    If e.Column.Index + 1 = MIntNiveles Then
                        jsGrid.Col = 1
                    Else
                        SubGrid.Col += 1
                    End If
                Else
                    LimpiarIDAnaliticas(e.Column.Index + 2)
                End If
            End If
        ElseIf Len(CStr(SubGrid.GetValue("IDAnalitica5"))) = cnLENGTH_NIVELES_ANALITICA Then
            ' Here the result of the check is not used: focus moves to jsGrid column 1 whether or
            ' not the code exists.
            ComprobarIDAnalitica(e.Column.Index + 1)
            jsGrid.Col = 1
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as jsGrid_Click, for clicks made while SubGrid is the active editor.
    ''' </summary>
    Private Sub SubGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubGrid.Click
        With SubGrid
            If .HitTest() = Janus.Windows.GridEX.GridArea.Cell Then
                Dim gridColumn As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(gridColumn) Then

                    Dim k As String = gridColumn.Key
                    Select Case k
                        Case "IDAnalitica1"
                            sctIDAnalitica1.Open()
                        Case "IDAnalitica2"
                            sctIDAnalitica2.Open()
                        Case "IDAnalitica3"
                            sctIDAnalitica3.Open()
                        Case "IDAnalitica4"
                            sctIDAnalitica4.Open()
                        Case "IDAnalitica5"
                            sctIDAnalitica5.Open()
                    End Select

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same F4 mapping as jsGrid_KeyUp, using the column indexes of SubGrid.
    ''' </summary>
    Private Sub SubGrid_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SubGrid.KeyUp
        If e.KeyCode = Keys.F4 Then
            Select Case SubGrid.Col
                Case SubGrid.Columns("IDAnalitica1").Index
                    Me.sctIDAnalitica1.Open()
                Case SubGrid.Columns("IDAnalitica2").Index
                    Me.sctIDAnalitica2.Open()
                Case SubGrid.Columns("IDAnalitica3").Index
                    Me.sctIDAnalitica3.Open()
                Case SubGrid.Columns("IDAnalitica4").Index
                    Me.sctIDAnalitica4.Open()
                Case SubGrid.Columns("IDAnalitica5").Index
                    Me.sctIDAnalitica5.Open()
            End Select
        End If
    End Sub

    Private Sub SubGrid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SubGrid.AddingRecord
        ' Every attempt to add a record to SubGrid is cancelled.
        e.Cancel = True
    End Sub

#End Region

#Region "Form Buttons..."

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        mblnTieneAnalitica = False
        ' An empty or unbound grid is saved without the 100 % check and leaves TieneAnalitica
        ' False.
        If Not jsGrid.DataSource Is Nothing AndAlso jsGrid.RowCount > 0 Then
            mblnTieneAnalitica = True
            ' The sum rounded to two decimals must equal 100, or nothing is saved and the dialog
            ' stays open.
            If xRound(SumaPorcentaje(), cn_DECIMALES_PORCENTAJE) <> 100 Then
                ExpertisApp.GenerateMessage("El desglose analítico debe ser el 100 %.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Runs before UpdateData, so any missing cost centres exist by the time the grid rows
            ' are saved.
            ComprobarIDCoste()

            UpdateData(True)

            ' DialogResult is set before Close, so the caller sees OK.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        Else

            UpdateData(True)

            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        End If


    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click

        ' Nothing is saved and TieneAnalitica is not touched.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

#End Region

#Region "GridAdvSearchControls..."

    Private Sub sctIDAnalitica1_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica1.SelectionChanged
        ' Only the first selected row is used, so a multi-row selection fills the level with row
        ' 0.
        SubGrid.SetValue("IDAnalitica1", e.Selected.Rows(0).Item("IDAnalitica1"))
    End Sub

    Private Sub sctIDAnalitica2_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica2.SelectionChanged
        SubGrid.SetValue("IDAnalitica2", e.Selected.Rows(0).Item("IDAnalitica2"))
    End Sub

    Private Sub sctIDAnalitica3_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica3.SelectionChanged
        SubGrid.SetValue("IDAnalitica3", e.Selected.Rows(0).Item("IDAnalitica3"))
    End Sub

    Private Sub sctIDAnalitica4_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica4.SelectionChanged
        SubGrid.SetValue("IDAnalitica4", e.Selected.Rows(0).Item("IDAnalitica4"))
    End Sub

    Private Sub sctIDAnalitica5_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica5.SelectionChanged
        SubGrid.SetValue("IDAnalitica5", e.Selected.Rows(0).Item("IDAnalitica5"))
    End Sub

    ''' <summary>
    ''' Applies only when the level 2 search uses the relation entity; the type name matches the
    ''' string set in LoadAdvSearchSettings. When level 1 holds "A01", the search shows only
    ''' relation rows whose IDAnalitica1 is "A01". With level 1 blank, no filter is added.
    ''' </summary>
    Private Sub sctIDAnalitica2_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica2.SetPredefinedFilter

        If sctIDAnalitica2.EntityName = GetType(AnaliticaR12).Name Then

            If Length(Me.SubGrid.GetValue("IDAnalitica1")) > 0 Then
                e.Filter.Add("IDAnalitica1", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica1"))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same narrowing for level 3, by the level 2 code, when AnaliticaR23 is in use.
    ''' </summary>
    Private Sub sctIDAnalitica3_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica3.SetPredefinedFilter


        If sctIDAnalitica3.EntityName = GetType(AnaliticaR23).Name Then

            If Length(Me.SubGrid.GetValue("IDAnalitica2")) > 0 Then
                e.Filter.Add("IDAnalitica2", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica2"))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same narrowing for level 4, by the level 3 code, when AnaliticaR34 is in use.
    ''' </summary>
    Private Sub sctIDAnalitica4_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica4.SetPredefinedFilter

        If sctIDAnalitica4.EntityName = GetType(AnaliticaR34).Name Then

            If Length(Me.SubGrid.GetValue("IDAnalitica3")) > 0 Then
                e.Filter.Add("IDAnalitica3", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica3"))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same narrowing for level 5, by the level 4 code, when AnaliticaR45 is in use.
    ''' </summary>
    Private Sub sctIDAnalitica5_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica5.SetPredefinedFilter

        If sctIDAnalitica5.EntityName = GetType(AnaliticaR45).Name Then

            If Length(Me.SubGrid.GetValue("IDAnalitica4")) > 0 Then
                e.Filter.Add("IDAnalitica4", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica4"))
            End If

        End If

    End Sub

#End Region
End Class
