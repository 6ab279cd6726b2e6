' Edits how one account's amount for an exercise is split across cost centres. Each jsGrid row
' holds a cost-centre code and a percentage, and the running total feeds a label and the default
' percentage of the next row. When analytic levels are configured, the code cell is edited in
' SubGrid, which holds one 3-character code per level; each code is checked against its level
' entity and the codes are joined back into the cost-centre code. On load, LoadColumns must run
' before LoadAdvSearchSettings because it sets MIntNiveles. OK requires the percentages to total
' 100, creates any missing cost centres and then saves; Option Compare Text makes the string
' comparisons below, such as column keys and entity names, ignore case.
Option Compare Text
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
' Class: Analitica.VB
' Purpose: Form para la inserción del código en la BD
Public Class frmAnalitica
    Inherits FormBase

    ''' <summary>
    ''' Width of one level code. It is used for the input masks and for the "@" padding in
    ''' CalcularIDCoste. The splitting in ComprobarIDCoste and jsGrid_InitCustomEdit uses a literal
    ''' 3, so those places must change together with this constant.
    ''' </summary>
    Private Const cnLENGTH_NIVELES_ANALITICA As Integer = 3
    ''' <summary>
    ''' Decimals used both when rounding the default percentage of a new row and when checking on OK
    ''' that the total is 100.
    ''' </summary>
    Private Const cn_DECIMALES_PORCENTAJE As Integer = 2

    ''' <summary>
    ''' Ends True after Cancel or after an OK rejected because the total is not 100, and False after
    ''' an OK that saves and closes.
    ''' </summary>
    Public mblnCancel As Boolean
    ''' <summary>
    ''' Set to True when OK is pressed with a data source that has at least one row, even if the
    ''' total is then rejected.
    ''' </summary>
    Public mblnTieneAnalitica As Boolean
    ''' <summary>
    ''' These three values must be assigned before the form is activated. Activated copies them into
    ''' the header text boxes, and jsGrid_GotFocus uses the first two as column defaults for new
    ''' rows.
    ''' </summary>
    Public strIDEjercicio As String
    Public strIDCContable As String
    Public strDescCContable As String
    ''' <summary>
    ''' Number of analytic levels, set by LoadColumns from Parametro. A value of 0 means the
    ''' cost-centre code is typed directly. Values from 1 to 5 choose how many IDAnalitica columns
    ''' of SubGrid are used, and every level loop runs from 1 to this count.
    ''' </summary>
    Private MIntNiveles As Integer
    ''' <summary>
    ''' One search per level. They are created only in LoadAdvSearchSettings, and only when
    ''' MIntNiveles is not 0.
    ''' </summary>
    Private WithEvents sctIDAnalitica1 As AdvancedSearch
    Private WithEvents sctIDAnalitica2 As AdvancedSearch
    Private WithEvents sctIDAnalitica3 As AdvancedSearch
    Private WithEvents sctIDAnalitica4 As AdvancedSearch
    Private WithEvents sctIDAnalitica5 As AdvancedSearch


    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        jsGrid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None

    End Sub

    ' Event: Form.Load
    Private Sub frmAnalitica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The total uses the thousands-grouping format with two decimals, so 1234.5 is shown as
        ' "1,234.50 %", with the separators of the current culture.
        lblPorcentajeAsignado.Text = Format(SumaPorcentaje(), "#,0.00") & " %"
        ' LoadColumns sets MIntNiveles, which LoadAdvSearchSettings tests next, so this order is
        ' required.
        LoadColumns()
        LoadAdvSearchSettings()
    End Sub
    ' Funcion: RequeryRecords
    Public Overrides ReadOnly Property RequeryRecords() As Cyrinex.Expertis.Engine.RequeryMode
        Get
            Return Engine.RequeryMode.OnlyRows
        End Get
    End Property

    ' Event: Form.Activated
    Private Sub frmAnalitica_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'd'aquesta manera no acapen les dades del grid pare
        jsGrid.DataManager = Me
        ' Because these are copied on every activation, a change made to the public fields while
        ' the form is open shows up the next time it is activated.
        txtIdEjercicio.Text = strIDEjercicio
        txtIdCContable.Text = strIDCContable
        txtDescCContable.Text = strDescCContable
    End Sub

    ' Funcion: LoadColumns
    ' Descripción: Carrega les columnes necessaries
    Private Sub LoadColumns()
        Dim IconAdvSearch As Icon
        Dim SelCol As ASSelectedColumn

        Dim lPrm As New Parametro
        ' The configured level count decides between the two setups below: a custom editor made of
        ' level codes, or a plain text code with a search.
        MIntNiveles = CType(lPrm.NivelesDeAnalitica(), Integer)
        If MIntNiveles <> 0 Then
            ' With levels, the code cell is edited through SubGrid by using jsGrid_InitCustomEdit
            ' and jsGrid_EndCustomEdit. Each level column takes at most three characters under a
            ' three-character mask.
            Me.jsGrid.Columns("IDCentroCoste").EditType = EditType.Custom
            Me.SubGrid.Columns("IDAnalitica1").MaxLength = cnLENGTH_NIVELES_ANALITICA
            Me.SubGrid.Columns("IDAnalitica1").InputMask = New String("A", cnLENGTH_NIVELES_ANALITICA)
            Me.SubGrid.Columns("IDAnalitica2").MaxLength = cnLENGTH_NIVELES_ANALITICA
            Me.SubGrid.Columns("IDAnalitica2").InputMask = New String("A", cnLENGTH_NIVELES_ANALITICA)
            Me.SubGrid.Columns("IDAnalitica3").MaxLength = cnLENGTH_NIVELES_ANALITICA
            Me.SubGrid.Columns("IDAnalitica3").InputMask = New String("A", cnLENGTH_NIVELES_ANALITICA)
            Me.SubGrid.Columns("IDAnalitica4").MaxLength = cnLENGTH_NIVELES_ANALITICA
            Me.SubGrid.Columns("IDAnalitica4").InputMask = New String("A", cnLENGTH_NIVELES_ANALITICA)
            Me.SubGrid.Columns("IDAnalitica5").MaxLength = cnLENGTH_NIVELES_ANALITICA
            Me.SubGrid.Columns("IDAnalitica5").InputMask = New String("A", cnLENGTH_NIVELES_ANALITICA)
            ' Level columns beyond the configured count are hidden, cannot be edited and have no
            ' button. No case hides anything for 5, or for any count above 4.
            Select Case MIntNiveles
                Case 1
                    Me.SubGrid.Columns("IDAnalitica2").Visible = False
                    Me.SubGrid.Columns("IDAnalitica2").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica2").ButtonStyle = ButtonStyle.NoButton

                    Me.SubGrid.Columns("IDAnalitica3").Visible = False
                    Me.SubGrid.Columns("IDAnalitica3").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica3").ButtonStyle = ButtonStyle.NoButton

                    Me.SubGrid.Columns("IDAnalitica4").Visible = False
                    Me.SubGrid.Columns("IDAnalitica4").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica4").ButtonStyle = ButtonStyle.NoButton

                    Me.SubGrid.Columns("IDAnalitica5").Visible = False
                    Me.SubGrid.Columns("IDAnalitica5").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica5").ButtonStyle = ButtonStyle.NoButton
                Case 2
                    Me.SubGrid.Columns("IDAnalitica3").Visible = False
                    Me.SubGrid.Columns("IDAnalitica3").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica3").ButtonStyle = ButtonStyle.NoButton

                    Me.SubGrid.Columns("IDAnalitica4").Visible = False
                    Me.SubGrid.Columns("IDAnalitica4").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica4").ButtonStyle = ButtonStyle.NoButton

                    Me.SubGrid.Columns("IDAnalitica5").Visible = False
                    Me.SubGrid.Columns("IDAnalitica5").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica5").ButtonStyle = ButtonStyle.NoButton
                Case 3
                    Me.SubGrid.Columns("IDAnalitica4").Visible = False
                    Me.SubGrid.Columns("IDAnalitica4").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica4").ButtonStyle = ButtonStyle.NoButton

                    Me.SubGrid.Columns("IDAnalitica5").Visible = False
                    Me.SubGrid.Columns("IDAnalitica5").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica5").ButtonStyle = ButtonStyle.NoButton
                Case 4
                    Me.SubGrid.Columns("IDAnalitica5").Visible = False
                    Me.SubGrid.Columns("IDAnalitica5").EditType = EditType.NoEdit
                    Me.SubGrid.Columns("IDAnalitica5").ButtonStyle = ButtonStyle.NoButton
            End Select
            ' The width is 80 per level, so 3 levels give a column 240 wide.
            Me.jsGrid.Columns("IDCentroCoste").Width = (MIntNiveles * 80)
        Else
            ' Without levels, the code is typed as text. A search on CentroCosteAnalitica, shown
            ' as an ellipsis button, fills IDCentroCoste and also returns DescCentroCoste.
            Me.jsGrid.Columns("IDCentroCoste").EditType = EditType.TextBox
            Me.jsGrid.AdvSearchColumns.Add("CentroCosteAnalitica", "IDCentroCoste", "IDCentroCoste", CType(Nothing, Filter))
            SelCol = New ASSelectedColumn("DescCentroCoste", "DescCentroCoste")
            Me.jsGrid.AdvSearchColumns(0).SelectedColumns.Add(SelCol)
            IconAdvSearch = New Icon(Engine.UI.Resources.AdvSearchIcon, 16, 16)
            Me.jsGrid.Columns("IDCentroCoste").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
            Me.jsGrid.Columns("IDCentroCoste").ButtonImage = IconAdvSearch.ToBitmap
            Me.jsGrid.Columns("IDCentroCoste").Width = 100
        End If
    End Sub

    ' Funcion: LoadAdvSearchSettings
    ' Descripción: Carrega els controls de cerca d'informació
    Private Sub LoadAdvSearchSettings()
        Dim Flt As Filter
        Dim IconAdvSearch As Icon
        Dim Dtb As DataTable
        ' Level 1 always searches AnaliticaNivel1. For levels 2 to 5, a one-row probe of the
        ' matching AnaliticaR entity decides the setup. If that entity has any row, the search
        ' uses it and its view, which lets the SetPredefinedFilter handlers limit the list to
        ' children of the previous level; otherwise the search uses the flat level entity. Flt is
        ' never assigned, so each probe runs without a filter.
        If MIntNiveles <> 0 Then
            IconAdvSearch = New Icon(Engine.UI.Resources.AdvSearchIcon, 16, 16)
            'Nivel1
            sctIDAnalitica1 = New AdvancedSearch
            sctIDAnalitica1.EntityName = "AnaliticaNivel1"
            Me.SubGrid.Columns("IDAnalitica1").ButtonImage = IconAdvSearch.ToBitmap
            'Nivel2
            sctIDAnalitica2 = New AdvancedSearch
            Dtb = New AnaliticaR12().Filter(Flt, , "TOP 1 *")
            If Dtb.Rows.Count > 0 Then
                sctIDAnalitica2.EntityName = "AnaliticaR12"
                sctIDAnalitica2.ViewName = "vFrmAnaliticaR12"
            Else
                sctIDAnalitica2.EntityName = "AnaliticaNivel2"
            End If

            Me.SubGrid.Columns("IDAnalitica2").ButtonImage = IconAdvSearch.ToBitmap
            'Nivel3
            sctIDAnalitica3 = New AdvancedSearch
            Dtb = New AnaliticaR23().Filter(Flt, , "TOP 1 *")
            If Dtb.Rows.Count > 0 Then
                sctIDAnalitica3.EntityName = "AnaliticaR23"
                sctIDAnalitica3.ViewName = "vFrmAnaliticaR23"
            Else
                sctIDAnalitica3.EntityName = "AnaliticaNivel3"
            End If

            Me.SubGrid.Columns("IDAnalitica3").ButtonImage = IconAdvSearch.ToBitmap
            'Nivel4
            sctIDAnalitica4 = New AdvancedSearch
            Dtb = New AnaliticaR34().Filter(Flt, , "TOP 1 *")
            If Dtb.Rows.Count > 0 Then
                sctIDAnalitica4.EntityName = "AnaliticaR34"
                sctIDAnalitica4.ViewName = "vFrmAnaliticaR34"
            Else
                sctIDAnalitica4.EntityName = "AnaliticaNivel4"
            End If
            Me.SubGrid.Columns("IDAnalitica4").ButtonImage = IconAdvSearch.ToBitmap
            'Nivel5
            sctIDAnalitica5 = New AdvancedSearch
            Dtb = New AnaliticaR45().Filter(Flt, , "TOP 1 *")
            If Dtb.Rows.Count > 0 Then
                sctIDAnalitica5.EntityName = "AnaliticaR45"
                sctIDAnalitica5.ViewName = "vFrmAnaliticaR45"
            Else
                sctIDAnalitica5.EntityName = "AnaliticaNivel5"
            End If
            Me.SubGrid.Columns("IDAnalitica5").ButtonImage = IconAdvSearch.ToBitmap
        End If

    End Sub

    ' Funcion: RefrescarPorcentajeAsignado
    ' Descripción: Actualiza el porcentaje asignado y establece el valor por defecto del siguiente nuvo registre del grid
    Private Sub RefrescarPorcentajeAsignado()
        Dim dblSuma As Double

        ' For example, rows of 60 and 25.5 give a total of 85.5: the label shows "85.50 %" and the
        ' next new row defaults to 14.5. A total of 120 gives a default of -20.
        dblSuma = SumaPorcentaje()
        lblPorcentajeAsignado.Text = Format(dblSuma, "#,0.00") & " %"
        'Si es afegeix una línea, es posa el resultat de la resta 
        ' (100 - SUMA de la columna 'Porcentaje') dels anteriors registres
        jsGrid.Columns("Porcentaje").DefaultValue = Engine.Global.xRound(100.0# - dblSuma, cn_DECIMALES_PORCENTAJE)
    End Sub

    ' Funcion: SumaPorcentaje
    ' Descripción: Retorna la suma de los valores de la columna Porcentaje
    Private Function SumaPorcentaje() As Double
        Dim dblSuma As Double
        ' The total is the Sum aggregate of the Porcentaje column over the grid rows.
        dblSuma = jsGrid.GetTotal(jsGrid.Columns("Porcentaje"), AggregateFunction.Sum)
        Return dblSuma
    End Function

    ' Funcion: CalcularIDCoste
    ' Descripción: Asigna valores de analitica1, analitica2 y analitica3 a centro de coste
    Private Function CalcularIDCoste() As String
        ' Builds the cost-centre code from the level codes in SubGrid. If every configured level
        ' is empty, the result is an empty string; this is also the result when MIntNiveles is 0,
        ' because the counter then equals 0. Otherwise each empty level is padded with "@@@" in
        ' SubGrid and the level codes are joined in order. With 3 levels holding "A01", "" and
        ' "C03", the code is "A01@@@C03".
        Dim strIDCoste As String
        Dim i As Integer

        Dim Cont As Integer
        Cont = 0
        For i = 1 To MIntNiveles
            If Engine.Global.Length(SubGrid.GetValue("IDAnalitica" & i)) = 0 Then Cont += 1
        Next
        If (Cont = MIntNiveles) Then
            strIDCoste = String.Empty
        Else
            For i = 1 To MIntNiveles
                If Engine.Global.Length(SubGrid.GetValue("IDAnalitica" & i)) = 0 Then
                    SubGrid.SetValue("IDAnalitica" & i, New String("@", cnLENGTH_NIVELES_ANALITICA))
                End If
                strIDCoste = strIDCoste & SubGrid.GetValue("IDAnalitica" & i)
            Next
        End If
        Return strIDCoste
    End Function
    Private Sub ComprobarIDCoste()
        Dim Cc As New CentroCosteAnalitica
        Dim Dtb As DataTable
        Dim DtbSave As DataTable
        Dim DrwNew As DataRow
        Dim NewDtb As DataTable
        ' AddNew supplies the table that new cost centres are collected in, so that all of them
        ' are saved by the single Update call below.
        DtbSave = Cc.AddNew()
        ' Calling Select() with no arguments returns the current rows, so rows deleted in the grid
        ' are not checked.
        NewDtb = jsGrid.DataSource

        For Each DrwTest As DataRow In NewDtb.Select()
            Dtb = Cc.SelOnPrimaryKey(DrwTest("IDCentroCoste"))
            ' Only codes not found by primary key are created. Each new centre gets the
            ' description "Desc. Centro: " plus the code, and its level fields are cut at
            ' 3-character steps. A code shorter than 3 × levels characters leaves the missing
            ' levels short or empty.
            If Dtb.Rows.Count = 0 Then
                DrwNew = DtbSave.NewRow()
                DrwNew("IDCentroCoste") = DrwTest("IDCentroCoste")
                DrwNew("DescCentroCoste") = "Desc. Centro: " & DrwTest("IDCentroCoste")
                If MIntNiveles >= 1 Then
                    ' With 3 levels, the code "A01B02C03" gives the level codes "A01", "B02" and
                    ' "C03".
                    DrwNew("IDAnalitica1") = Mid(DrwNew("IDCentroCoste"), 1, 3)
                End If
                If MIntNiveles >= 2 Then
                    DrwNew("IDAnalitica2") = Mid(DrwNew("IDCentroCoste"), 4, 3)
                End If
                If MIntNiveles >= 3 Then
                    DrwNew("IDAnalitica3") = Mid(DrwNew("IDCentroCoste"), 7, 3)
                End If
                If MIntNiveles >= 4 Then
                    DrwNew("IDAnalitica4") = Mid(DrwNew("IDCentroCoste"), 10, 3)
                End If
                If MIntNiveles >= 5 Then
                    DrwNew("IDAnalitica5") = Mid(DrwNew("IDCentroCoste"), 13, 3)
                End If
                DtbSave.Rows.Add(DrwNew)
            End If
        Next
        If DtbSave.Rows.Count > 0 Then
            ' Update is called only when at least one new cost centre was collected.
            Cc.Update(DtbSave)
        End If
    End Sub
    ' Funcion: ComprobarIDAnalitica
    ' Descripción: Busca y OK el codigo
    Private Function ComprobarIDAnalitica(ByVal IntLevel As Integer) As Boolean
        ' Level 1, and any level outside 2 to 5, is checked against AnaliticaNivel1.
        Dim Analitica As BusinessHelper
        Dim Dtb As DataTable

        ' The code of level IntLevel is looked up in its own entity. When it is missing, the user is
        ' warned, the code is cleared and False is returned, and the caller then clears the deeper levels.
        Select Case IntLevel
            Case 2
                Analitica = New AnaliticaNivel2
            Case 3
                Analitica = New AnaliticaNivel3
            Case 4
                Analitica = New AnaliticaNivel4
            Case 5
                Analitica = New AnaliticaNivel5
            Case Else
                Analitica = New AnaliticaNivel1
        End Select
        Dtb = Analitica.SelOnPrimaryKey(SubGrid.GetValue("IDAnalitica" & IntLevel))

        If Dtb.Rows.Count = 0 Then
            'no existe el código
            ExpertisApp.GenerateMessage("El Código introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' If this SetValue raises CellValueChanged again, the empty value fails the
            ' 3-character test there, so no second check follows.
            SubGrid.SetValue("IDAnalitica" & IntLevel, String.Empty)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Copies the stored description of a cost centre into the current jsGrid row. An unknown code
    ''' leaves the description cell as it was.
    ''' </summary>
    Private Sub BuscarDescripcion(ByVal StrIDCentro As String)
        Dim oCentroAnalitica As New CentroCosteAnalitica
        Dim dtb As DataTable
        dtb = oCentroAnalitica.SelOnPrimaryKey(StrIDCentro)
        If dtb.Rows.Count > 0 Then
            jsGrid.SetValue("DescCentroCoste", dtb.Rows(0)("DescCentroCoste"))
        End If
    End Sub
    ' Funcion: LimpiarIDAnaliticas
    ' Descripción: Vacia el contenido de IDAnalitica desde un idnivel, incluido, hasta el último
    Private Sub LimpiarIDAnaliticas(ByVal IntLevelDesde As Integer)
        Dim intLevelActual As Integer

        ' If IntLevelDesde is greater than MIntNiveles, nothing is cleared. For example, clearing
        ' from level 4 when 3 levels are configured clears nothing.
        For intLevelActual = IntLevelDesde To MIntNiveles
            SubGrid.SetValue("IDAnalitica" & intLevelActual, String.Empty)
        Next
    End Sub
    Private Sub jsGrid_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsGrid.RecordAdded
        ' All three record events recompute the label and the default percentage for the next row,
        ' so both follow every add, edit or delete.
        RefrescarPorcentajeAsignado()
    End Sub

    Private Sub jsGrid_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsGrid.RecordUpdated
        RefrescarPorcentajeAsignado()
    End Sub

    Private Sub jsGrid_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsGrid.RecordsDeleted
        RefrescarPorcentajeAsignado()
    End Sub
    ''' <summary>
    ''' A click on a level column header opens the search for that level. Keys are matched without
    ''' regard to case because of Option Compare Text.
    ''' </summary>
    Private Sub jsGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsGrid.Click
        Dim Col As GridEXColumn
        With jsGrid
            If .HitTest = GridArea.ColumnHeader Then
                Col = .ColumnFromPoint()
                If Not Col Is Nothing Then
                    Select Case Col.Key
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

    Private Sub jsGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jsGrid.KeyUp
        'Håbito de Janus
        If e.KeyCode = Keys.F4 Then
            With jsGrid
                ' The current column index is compared with each level column's index in order,
                ' and the first match opens its search.
                Select Case .Col
                    Case Me.jsGrid.Columns("IDAnalitica1").Index
                        sctIDAnalitica1.Open()
                    Case Me.jsGrid.Columns("IDAnalitica2").Index
                        sctIDAnalitica2.Open()
                    Case Me.jsGrid.Columns("IDAnalitica3").Index
                        sctIDAnalitica3.Open()
                    Case Me.jsGrid.Columns("IDAnalitica4").Index
                        sctIDAnalitica4.Open()
                    Case Me.jsGrid.Columns("IDAnalitica5").Index
                        sctIDAnalitica5.Open()
                End Select
            End With
        End If
    End Sub

    Private Sub jsGrid_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles jsGrid.InitCustomEdit
        Dim Dtb As New DataTable
        Dim strValue As String
        Dim intLength As Integer

        'ss'inicialitza el datasource
        Dtb.Columns.Add("IDAnalitica1", GetType(String))
        Dtb.Columns.Add("IDAnalitica2", GetType(String))
        Dtb.Columns.Add("IDAnalitica3", GetType(String))
        Dtb.Columns.Add("IDAnalitica4", GetType(String))
        Dtb.Columns.Add("IDAnalitica5", GetType(String))
        SubGrid.DataSource = Dtb
        SubGrid.Row = -1
        strValue = Engine.Global.Nz(e.Value, String.Empty)
        ' The expected length is 3 per configured level, so 2 levels expect 6 characters.
        If Engine.Global.Length(strValue) > 0 Then
            intLength = 0
            If MIntNiveles >= 1 Then intLength += 3
            If MIntNiveles >= 2 Then intLength += 3
            If MIntNiveles >= 3 Then intLength += 3
            If MIntNiveles >= 4 Then intLength += 3
            If MIntNiveles = 5 Then intLength += 3

            ' Only a value of exactly that length is split. For example, "A01B02" with 2 levels
            ' fills level 1 with "A01" and level 2 with "B02", and each part also becomes that
            ' column's default. A value of any other length, like an empty one, resets every
            ' default to empty.
            If Len(strValue) = intLength Then
                If MIntNiveles >= 1 Then
                    SubGrid.SetValue("IDAnalitica1", strValue.Substring(0, 3))
                    Me.SubGrid.Columns("IDAnalitica1").DefaultValue = strValue.Substring(0, 3)
                End If
                If MIntNiveles >= 2 Then
                    SubGrid.SetValue("IDAnalitica2", strValue.Substring(3, 3))
                    Me.SubGrid.Columns("IDAnalitica2").DefaultValue = strValue.Substring(3, 3)
                End If
                If MIntNiveles >= 3 Then
                    SubGrid.SetValue("IDAnalitica3", strValue.Substring(6, 3))
                    Me.SubGrid.Columns("IDAnalitica3").DefaultValue = strValue.Substring(6, 3)
                End If
                If MIntNiveles >= 4 Then
                    SubGrid.SetValue("IDAnalitica4", strValue.Substring(9, 3))
                    Me.SubGrid.Columns("IDAnalitica4").DefaultValue = strValue.Substring(9, 3)
                End If
                If MIntNiveles >= 5 Then
                    SubGrid.SetValue("IDAnalitica5", strValue.Substring(12, 3))
                    Me.SubGrid.Columns("IDAnalitica5").DefaultValue = strValue.Substring(12, 3)
                End If
            Else
                Me.SubGrid.Columns("IDAnalitica1").DefaultValue = String.Empty
                Me.SubGrid.Columns("IDAnalitica2").DefaultValue = String.Empty
                Me.SubGrid.Columns("IDAnalitica3").DefaultValue = String.Empty
                Me.SubGrid.Columns("IDAnalitica4").DefaultValue = String.Empty
                Me.SubGrid.Columns("IDAnalitica5").DefaultValue = String.Empty
            End If
        Else
            Me.SubGrid.Columns("IDAnalitica1").DefaultValue = String.Empty
            Me.SubGrid.Columns("IDAnalitica2").DefaultValue = String.Empty
            Me.SubGrid.Columns("IDAnalitica3").DefaultValue = String.Empty
            Me.SubGrid.Columns("IDAnalitica4").DefaultValue = String.Empty
            Me.SubGrid.Columns("IDAnalitica5").DefaultValue = String.Empty
        End If
        ' SubGrid becomes the cell's editor; jsGrid_EndCustomEdit reads its level codes back when
        ' editing ends.
        e.EditControl = SubGrid
    End Sub

    Private Sub jsGrid_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles jsGrid.EndCustomEdit
        Dim strCentroCoste As String
        'Comporbar la longitud de los campos de analitica
        strCentroCoste = CalcularIDCoste()
        ' When every level is empty, e.Value is not assigned and no description is looked up.
        If Len(strCentroCoste) > 0 Then
            e.Value = strCentroCoste
            BuscarDescripcion(e.Value)
        End If
    End Sub

    Private Sub jsGrid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsGrid.GotFocus
        ' Asignar el valor a la columna ID Ejercicio
        jsGrid.Columns("IDEjercicio").DefaultValue = strIDEjercicio

        'Asignar el valor a la columna ID Cuenta Contable
        jsGrid.Columns("IDCContable").DefaultValue = strIDCContable
    End Sub

    ''' <summary>
    ''' Reacts when a level code reaches exactly three characters; shorter input is ignored. The
    ''' column index starts at 0, so the level is the index plus 1, and the test picks indexes 0 to
    ''' 3, that is, levels 1 to 4. For a valid code, the deeper levels are cleared and focus moves
    ''' to the next level column, or to jsGrid column 1 after the last configured level. For an
    ''' invalid code, ComprobarIDAnalitica has already cleared it, and the deeper levels are cleared
    ''' here. With 3 levels, a valid "B02" at level 2 clears level 3 and moves to column 2.
    ''' </summary>
    Private Sub SubGrid_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles SubGrid.CellValueChanged
        Dim bl_Key As Boolean
        If e.Column.Index + 1 >= 0 AndAlso e.Column.Index + 1 <= 4 Then
            bl_Key = True
        Else
            bl_Key = False
        End If
        If bl_Key Then
            If Len(CStr(SubGrid.GetValue("IDAnalitica" & e.Column.Index + 1))) = 3 Then
                Dim bln As Boolean
                bln = ComprobarIDAnalitica(e.Column.Index + 1)
                If bln Then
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
        Else
            ' Level 5 and any later column end here. The level 5 code is checked, and focus
            ' returns to jsGrid column 1 whether the check passes or not.
            If Len(CStr(SubGrid.GetValue("IDAnalitica5"))) = 3 Then
                ComprobarIDAnalitica(e.Column.Index + 1)
                jsGrid.Col = 1
            End If
        End If
    End Sub
    Private Sub SubGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubGrid.Click
        Dim ColSub As GridEXColumn
        With SubGrid
            ' Same as the jsGrid header click, but for clicks on the editor's own headers.
            If .HitTest = GridArea.ColumnHeader Then
                ColSub = .ColumnFromPoint()
                If Not ColSub Is Nothing Then
                    Select Case ColSub.Key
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

    Private Sub SubGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SubGrid.KeyUp
        'Håbito de Janus
        If e.KeyCode = Keys.F4 Then
            With SubGrid
                ' F4 in a level column of the editor opens that level's search.
                Select Case .Col
                    Case Me.SubGrid.Columns("IDAnalitica1").Index
                        sctIDAnalitica1.Open()
                    Case Me.SubGrid.Columns("IDAnalitica2").Index
                        sctIDAnalitica2.Open()
                    Case Me.SubGrid.Columns("IDAnalitica3").Index
                        sctIDAnalitica3.Open()
                    Case Me.SubGrid.Columns("IDAnalitica4").Index
                        sctIDAnalitica4.Open()
                    Case Me.SubGrid.Columns("IDAnalitica5").Index
                        sctIDAnalitica5.Open()
                End Select
            End With
        End If
    End Sub
    Private Sub SubGrid_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles SubGrid.AddingRecord
        e.Cancel = True 'no afegim res a la vista resultat de fer la concatenació
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        mblnCancel = False
        mblnTieneAnalitica = False
        ' Without a data source or rows, the form saves and closes with mblnTieneAnalitica set to
        ' False, and no total check is made.
        If Not jsGrid.DataSource Is Nothing AndAlso jsGrid.RowCount > 0 Then
            mblnTieneAnalitica = True
            ' The total is rounded to two decimals and must equal 100, so a total of 99.99 is
            ' rejected. The form stays open with mblnCancel set.
            If Not Engine.Global.xRound(SumaPorcentaje(), cn_DECIMALES_PORCENTAJE) = 100 Then
                ExpertisApp.GenerateMessage("El desglose analítico debe ser el 100 %.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mblnCancel = True

            Else
                'Comporóbar si el centro de coste existe, sino grabarlo
                ComprobarIDCoste()
                UpdateData(True)
                Me.Close()
            End If
        Else
            UpdateData(True)
            Me.Close()
        End If
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Closes without calling UpdateData.
        mblnCancel = True
        Me.Close()
    End Sub

    Private Sub sctIDAnalitica1_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica1.SelectionChanged
        ' Only the first selected row is used; its level code is written into the editor. The
        ' other four handlers do the same for their levels.
        SubGrid.SetValue("IDAnalitica1", e.Selected.Rows(0)("IDAnalitica1"))
    End Sub

    Private Sub sctIDAnalitica2_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica2.SelectionChanged
        SubGrid.SetValue("IDAnalitica2", e.Selected.Rows(0)("IDAnalitica2"))
    End Sub

    Private Sub sctIDAnalitica3_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica3.SelectionChanged
        SubGrid.SetValue("IDAnalitica3", e.Selected.Rows(0)("IDAnalitica3"))
    End Sub

    Private Sub sctIDAnalitica4_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica4.SelectionChanged
        SubGrid.SetValue("IDAnalitica4", e.Selected.Rows(0)("IDAnalitica4"))
    End Sub

    Private Sub sctIDAnalitica5_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica5.SelectionChanged
        SubGrid.SetValue("IDAnalitica5", e.Selected.Rows(0)("IDAnalitica5"))

    End Sub

    Private Sub sctIDAnalitica2_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles sctIDAnalitica2.SetPredefinedFilter
        ' When the level 2 search uses the relationship entity, the list is limited to rows whose
        ' IDAnalitica1 matches the level 1 code in the editor. If level 1 is empty, no limit is
        ' added. Levels 3 to 5 below follow the same rule with their parent level.
        If sctIDAnalitica2.EntityName = GetType(AnaliticaR12).Name Then
            If Engine.Global.Length(SubGrid.GetValue("IDAnalitica1")) > 0 Then e.Filter.Add("IDAnalitica1", , SubGrid.GetValue("IDAnalitica1"))
        End If
    End Sub

    Private Sub sctIDAnalitica3_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles sctIDAnalitica3.SetPredefinedFilter
        If sctIDAnalitica3.EntityName = GetType(AnaliticaR23).Name Then
            If Engine.Global.Length(SubGrid.GetValue("IDAnalitica2")) > 0 Then e.Filter.Add("IDAnalitica2", , SubGrid.GetValue("IDAnalitica2"))
        End If

    End Sub

    Private Sub sctIDAnalitica4_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles sctIDAnalitica4.SetPredefinedFilter
        If sctIDAnalitica4.EntityName = GetType(AnaliticaR34).Name Then
            If Engine.Global.Length(SubGrid.GetValue("IDAnalitica3")) > 0 Then e.Filter.Add("IDAnalitica3", , SubGrid.GetValue("IDAnalitica3"))
        End If
    End Sub

    Private Sub sctIDAnalitica5_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles sctIDAnalitica5.SetPredefinedFilter
        If sctIDAnalitica5.EntityName = GetType(AnaliticaR45).Name Then
            If Engine.Global.Length(SubGrid.GetValue("IDAnalitica4")) > 0 Then e.Filter.Add("IDAnalitica4", , SubGrid.GetValue("IDAnalitica4"))
        End If
    End Sub
End Class
End Namespace
