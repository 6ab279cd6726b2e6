' Maintenance form that lists languages in a master grid and, beside it, the titles for the
' selected language. The two grids are linked on IDIdioma, and changing the selection requeries
' the title grid for that ID. With no current row or an empty ID, the title grid is cleared
' instead. After saving, the current row is restored and the selection handler runs again so the
' two grids stay in step.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

#End Region

Public Class MntoIdiomaTitulo
    Inherits GridMnto

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        GridTituloIdioma.ParentData = Me.Grid
        GridTituloIdioma.LinkFields = New String() {"IDIdioma"}
        GridTituloIdioma.ParentLinkFields = New String() {"IDIdioma"}

    End Sub
#End Region

#Region "Eventos del formulario"

    Private Sub MntoIdiomaTitulo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()

        Me.ConfigResize()
    End Sub

    Private Sub LoadConfigToolbar()
        ' Configuramos las opciones que no deseemos permitir
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub ConfigResize()
        ' Gives the title grid half of the width left after the splitter. For example, with a
        ' width of 800 and a splitter of 4, (800 − 4) / 2 = 398.
        Me.GridTituloIdioma.Width = CInt((Me.Width - Me.Splitter1.Width) / 2)
    End Sub

    Private Sub MntoIdiomaTitulo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.ConfigResize()
    End Sub

#End Region

#Region "Eventos del grid"
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Grid
            Select Case e.Column.Key
                Case "IDIdioma"
                    ' Blocks editing of IDIdioma only on a current row that already holds a value.
                    ' A new row can set its key, but existing keys stay fixed.
                    e.Cancel = ((.Row <> -1) And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With
    End Sub
#End Region

#Region "Métodos propios"

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        If Grid.Row <> -1 And Length(Me.Grid.Value("IDIdioma")) > 0 Then
            Dim Filter As New Filter
            Filter.Add(New StringFilterItem("IDIdioma", CType(Grid, Janus.Windows.GridEX.GridEX).GetValue("IDIdioma")))
            Me.GridTituloIdioma.ReQuery(Filter)
        Else
            GridTituloIdioma.DataSource = Nothing
        End If
    End Sub

#End Region

#Region "Overrides del grid"

    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        ' The row index is taken before saving and set again afterwards. The handler is then
        ' called directly to requery the titles for that row.
        Dim Pos As Integer = CType(Me.Grid, Janus.Windows.GridEX.GridEX).Row

        MyBase.UpdateData(EndCurrentEdit)

        Me.Grid.Row = Pos
        Grid_SelectionChanged(Me.Grid, New System.EventArgs)
    End Sub

#End Region

End Class
