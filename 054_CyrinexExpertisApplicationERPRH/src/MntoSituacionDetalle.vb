' Configures two grids, Grid and GridDetalle, with matching rules. On load, outside design mode,
' both Estado columns get values from one enumeration, the ExecuteActions command is hidden and
' GridDetalle is sized. Each grid locks its key cell once it is filled on a row other than -1, and
' edits Estado only through a drop-down list.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoSituacionDetalle

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub MntoSituacionDetalle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnumBajaAlta()
            LoadConfigToolbar()
            ConfigResize()
        End If
    End Sub

    Private Sub LoadEnumBajaAlta()
        EnumData.PopulateValueList("enumBajaAlta", Me.Grid.Columns("Estado"))
        EnumData.PopulateValueList("enumBajaAlta", Me.GridDetalle.Columns("Estado"))
    End Sub

    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub ConfigResize()
        ' Half the width beside the splitter: a width of 801 minus a splitter of 4 gives 398.5,
        ' which CInt rounds to the even 398.
        Me.GridDetalle.Width = CInt((Me.Width - Me.Splitter1.Width) * 0.5)
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IdSituacion"
                    ' Not applies to the comparison, so row 3 with a filled key cancels the edit,
                    ' while row -1 or a key whose Length is 0 stays editable.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
                Case "Estado"
                    .Columns("Estado").EditType = Janus.Windows.GridEX.EditType.DropDownList
            End Select
        End With
    End Sub

    Private Sub GridDetalle_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridDetalle.EditingCell
        With Me.GridDetalle
            Select Case e.Column.Key
                Case "IdSituacionDetalle"
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
                Case "Estado"
                    .Columns("Estado").EditType = Janus.Windows.GridEX.EditType.DropDownList
            End Select
        End With
    End Sub
End Class
