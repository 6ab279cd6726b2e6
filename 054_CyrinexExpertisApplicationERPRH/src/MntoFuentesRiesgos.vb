' Keeps a grid of sources (Grid) and a grid of their risks (GridRiesgos), joined on IdFuente. Each
' selection change in the sources grid either requeries the risks for the chosen IdFuente or
' clears them. Saving puts the user back on the same row and refreshes the risks. Key columns are
' locked on rows that already have a key.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class MntoFuentesRiesgos
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'Llamada requerida por el Diseñador de Windows Form.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        With GridRiesgos
            ' Binds the risks grid to the current row of the sources grid, so its rows take their
            ' IdFuente from that row.
            .ParentData = CType(Grid, Cyrinex.Expertis.Engine.UI.INeedData)
            .LinkFields = New String() {"IdFuente"}
            .ParentLinkFields = New String() {"IdFuente"}

        End With
    End Sub

#End Region

    Private Sub MntoFuentesRiesgos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
        ConfigResize()
    End Sub

    Private Sub LoadConfigToolbar()

        Toolbar.Commands.Item("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' The risks grid gets half of the form width left after the splitter; for example, a form of
    ''' 810 with a splitter of 10 gives 400.
    ''' </summary>
    Private Sub ConfigResize()
        'Modificar los tamaños de los conroles
        GridRiesgos.Width = (Me.Width - Splitter1.Width) / 2

    End Sub

    Private Sub MntoIdiomaTitulo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Modificar los tamaños de los conroles
        ConfigResize()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Grid
            Select Case e.Column.Key
                Case "IdFuente"
                    ' Once a row exists and holds an IdFuente, editing that key is cancelled, so
                    ' only new rows can receive one.
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        If (Grid.Row <> -1) And Length(Grid.Value("IdFuente")) > 0 Then
            Dim Filtro As New Engine.Filter
            Filtro.Add(New StringFilterItem("IdFuente", CStr(Grid.GetValue("IdFuente"))))
            GridRiesgos.ReQuery(Filtro)
        Else
            ' With no source selected, no risks are shown.
            GridRiesgos.DataSource = Nothing

        End If
    End Sub

    Private Sub GridRiesgos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridRiesgos.EditingCell
        With GridRiesgos
            Select Case e.Column.Key
                Case "IdRiesgo"
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        ' The row is kept so the user returns to the same source after the base class saves.
        Dim currentRow As Integer = Me.Grid.Row
        MyBase.UpdateData(EndCurrentEdit)

        Me.Grid.Row = currentRow

        ' Calling the handler directly reloads the risks for the row that was put back.
        Me.Grid_SelectionChanged(Me.Grid, New EventArgs)

    End Sub

End Class
