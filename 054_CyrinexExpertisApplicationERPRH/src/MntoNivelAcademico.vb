' A master-detail editing form: choosing a row in Grid reloads GridEstudios with only the rows
' whose IDNivelAcademico matches that row, and clears it when no keyed row is selected. The key
' columns of both grids can be typed only while they are still empty. After a save or a cancel,
' the detail grid is requeried so it matches the current parent row again.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]

Public Class MntoNivelAcademico

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        GridEstudios.ParentData = Grid

        ' Both sides use IDNivelAcademico, so detail rows are tied to the parent row with the same
        ' value.
        GridEstudios.LinkFields = New String() {"IDNivelAcademico"}
        GridEstudios.ParentLinkFields = New String() {"IDNivelAcademico"}
    End Sub

    Private Sub MntoNivelAcademico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
        ConfigResize()
    End Sub

    Private Sub LoadConfigToolbar()
        Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub ConfigResize()
        ' The detail grid gets half of the width left after the splitter, e.g. form 810 and
        ' splitter 10 give 400.
        GridEstudios.Width = (Me.Width - Splitter1.Width) / 2
    End Sub

    Private Sub MntoNivelAcademico_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ConfigResize()
    End Sub

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.SelectionChanged
        ' A missing row or an empty key, as on a new unsaved row, empties the detail grid instead
        ' of querying it.
        If Grid.Row <> -1 And Length(Grid.Value("IDNivelAcademico")) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDNivelAcademico", Grid.GetValue("IDNivelAcademico")))
            GridEstudios.ReQuery(f)
        Else
            GridEstudios.DataSource = Nothing
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Grid
            Select Case e.Column.Key
                Case "IDNivelAcademico"
                    ' Editing is refused once the row holds a key, so only a new row with an empty
                    ' key can have it typed in.
                    e.Cancel = ((.Row <> -1) And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With
    End Sub

    Private Sub GridEstudios_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEstudios.EditingCell
        With GridEstudios
            Select Case e.Column.Key
                Case "IdEstudio"
                    ' IdEstudio follows the same lock, so a saved study key cannot be changed in
                    ' place.
                    e.Cancel = ((.Row <> -1) And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With
    End Sub

    Private Sub MntoNivelAcademico_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordCanceling
        ' Pending detail edits are dropped first, then the selection handler reloads the details
        ' for the current parent.
        GridEstudios.CancelData()
        Grid_SelectionChanged(Grid, New EventArgs)
    End Sub

    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        ' The current row is kept across the base save and set back, so the detail requery runs
        ' for the same parent.
        Dim i As Integer = Grid.Row
        MyBase.UpdateData(EndCurrentEdit)
        Grid.Row = i
        Grid_SelectionChanged(Grid, New EventArgs)
    End Sub

End Class
