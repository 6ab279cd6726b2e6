' Maintains an evaluation grouping record together with three linked detail grids: factor types,
' the factors of the selected type, and the values of the selected factor. The constructor chains
' the grids as parent and child through IDTipoFactor and IDFactor. Navigating to a record selects
' the first type row, which reloads the factors, which in turn reloads the values. While a record
' is being created none of this cascade runs, and any level with no selectable parent row has its
' child grids emptied.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.RH
Imports Janus.Windows.GridEX

Public Class MntoEvalAgrup

    Public Sub New()
        MyBase.New()

        'Llamada necesaria al Diseñador de Windows Forms.
        InitializeComponent()

        Me.ntbOrden.Value = DBNull.Value

        ' Each grid's LinkFields equal its parent's ParentLinkFields, so the factor grid follows
        ' the selected type and the value grid follows the selected factor.
        Me.GridEvalFactor.ParentData = Me.GridEvalTipoFactor
        Me.GridEvalFactor.LinkFields = New String() {"IDTipoFactor"}
        Me.GridEvalFactor.ParentLinkFields = New String() {"IDTipoFactor"}

        Me.GridEvalValor.ParentData = Me.GridEvalFactor
        Me.GridEvalValor.LinkFields = New String() {"IDFactor"}
        Me.GridEvalValor.ParentLinkFields = New String() {"IDFactor"}

        ConfigResize()
    End Sub

    Private Sub MntoEvalValor_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ConfigResize()
    End Sub

    ''' <summary>
    ''' The factors panel gets half of the height left after the grouping panel, and the type panel
    ''' gets half the form width. With Option Strict Off, the Double result of "/" is rounded to
    ''' Integer, so 601 - 200 = 401 gives 200.5, which rounds to 200.
    ''' </summary>
    Private Sub ConfigResize()
        Dim nAltoAgrup As Integer

        nAltoAgrup = Me.Height - Me.pnlEvalAgrup.Height

        Me.pnlFactores.Height = nAltoAgrup / 2

        Me.pnlEvalTipoFactor.Width = Me.Width / 2
    End Sub

    Private Sub MntoEvalAgrup_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        If Me.RecordsState <> UI.RecordsState.Creating Then
            If Me.GridEvalTipoFactor.RowCount > 0 Then
                Me.GridEvalTipoFactor.Row = 0
                ' The handler is called explicitly so the factor and value grids are reloaded for
                ' the first type row after every navigation.
                Me.GridEvalTipoFactor_SelectionChanged(Me.GridEvalTipoFactor, New System.EventArgs)
            Else
                Me.GridEvalFactor.DataSource = Nothing
                Me.GridEvalValor.DataSource = Nothing
            End If
        End If
    End Sub


    Private Sub GridEvalTipoFactor_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEvalTipoFactor.SelectionChanged

        If Me.RecordsState <> UI.RecordsState.Creating Then
            Dim fil As Filter

            ' Length of the grouping key is used as a truth value: any non-zero length counts as
            ' true. This means detail data is only queried for a record that has an IDEvalAgrup.
            If Me.GridEvalTipoFactor.Row <> -1 And Length(Me.CurrentRow("IDEvalAgrup")) Then

                fil = New Filter()
                fil.Add(New StringFilterItem("IDTipoFactor", FilterOperator.Equal, Me.GridEvalTipoFactor.GetValue("IDTipoFactor")))
                ' The factors are requeried by the selected type's IDTipoFactor. The first factor
                ' is then selected so the value grid cascades too.
                Me.GridEvalFactor.ReQuery(fil)

                If Me.GridEvalFactor.RowCount > 0 Then
                    Me.GridEvalFactor.Row = 0
                    Me.GridEvalFactor_SelectionChanged(Me.GridEvalFactor, New System.EventArgs)
                Else
                    Me.GridEvalValor.DataSource = Nothing
                End If
            Else
                Me.GridEvalFactor.DataSource = Nothing
                Me.GridEvalValor.DataSource = Nothing
            End If
        End If

    End Sub

    Private Sub GridEvalTipoFactor_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEvalTipoFactor.EditingCell
        Select Case e.Column.Key
            ' Option Compare Text makes this Case match the IDTipoFactor column regardless of
            ' letter case.
            Case "IdTipoFactor"
                ' Editing is allowed when the cell is still empty. It is also allowed when a row
                ' is selected and the cell already holds ModEstructura.sValTipoEvaluador. Any
                ' other filled value is locked.
                e.Cancel = (Me.GridEvalTipoFactor.Row = -1 Or Me.GridEvalTipoFactor.Value(e.Column.Key) <> ModEstructura.sValTipoEvaluador) And Length(Me.GridEvalTipoFactor.Value(e.Column.Key)) > 0

        End Select
    End Sub


    Private Sub GridEvalTipoFactor_ColumnButtonClick(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles GridEvalTipoFactor.ColumnButtonClick
        Dim strObs As String

        Select Case e.Column.Key
            Case "TextoLargo"
                ' Concatenating String.Empty turns a null cell into an empty string before it goes
                ' to the long-text dialog.
                strObs = General.AbrirObservaciones(Me.GridEvalTipoFactor.Value(e.Column.Key) & String.Empty, e.Column.Caption)

                ' The cell is only written back when the returned text differs, so closing the
                ' dialog unchanged leaves the row untouched.
                If Me.GridEvalTipoFactor.Value(e.Column.Key) & String.Empty <> strObs Then
                    Me.GridEvalTipoFactor.SetValue(e.Column.Key, strObs)
                End If
        End Select
    End Sub

    Private Sub GridEvalFactor_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEvalFactor.SelectionChanged
        If Me.RecordsState <> UI.RecordsState.Creating Then
            Dim fil As Filter

            If Me.GridEvalFactor.Row <> -1 And Length(Me.CurrentRow("IDEvalAgrup")) Then

                fil = New Filter()
                ' The values are filtered by the IDFactor of the factor row that is currently
                ' selected.
                fil.Add(New StringFilterItem("IDFactor", FilterOperator.Equal, Me.GridEvalFactor.GetValue("IDFactor")))

                Me.GridEvalValor.ReQuery(fil)
            Else
                Me.GridEvalValor.DataSource = Nothing
            End If
        End If
    End Sub


    Private Sub GridEvalFactor_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEvalFactor.EditingCell
        Select Case e.Column.Key
            Case "IDFactor"
                ' The same rule as the type grid applies here to IDFactor.
                e.Cancel = (Me.GridEvalFactor.Row = -1 Or Me.GridEvalFactor.Value(e.Column.Key) <> ModEstructura.sValTipoEvaluador) And Length(Me.GridEvalFactor.Value(e.Column.Key)) > 0

        End Select
    End Sub


    Private Sub GridEvalFactor_ColumnButtonClick(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles GridEvalFactor.ColumnButtonClick
        Dim strObs As String

        Select Case e.Column.Key
            Case "TextoLargo"
                strObs = General.AbrirObservaciones(Me.GridEvalFactor.Value(e.Column.Key) & String.Empty, e.Column.Caption)

                If Me.GridEvalFactor.Value(e.Column.Key) & String.Empty <> strObs Then
                    Me.GridEvalFactor.SetValue(e.Column.Key, strObs)
                End If
        End Select
    End Sub

    Private Sub GridEvalFactor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEvalFactor.GotFocus
        ' New factor rows default to the IDTipoFactor of the selected type, which keeps them
        ' linked to that type.
        Me.GridEvalFactor.Columns("IDTipoFactor").DefaultValue = Me.GridEvalTipoFactor.GetValue("IDTipoFactor")
    End Sub

    Private Sub GridEvalValor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEvalValor.GotFocus
        ' New value rows default to the IDFactor of the selected factor.
        Me.GridEvalValor.Columns("IDFactor").DefaultValue = Me.GridEvalFactor.GetValue("IDFactor")
    End Sub

End Class
