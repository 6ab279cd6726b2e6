' Maintains reference-calendar years, optionally scoped to one calendar passed in Params. On load
' the toolbar is trimmed and the parameters are applied, and the editing handler then locks the
' calendar and year keys once a row holds both.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX

Public Class MntoCalendarioReferenciaAno
    Inherits GridMnto

    Private Sub MntoPatologia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            LoadConfigToolbar()

            LoadParams()
        End If
    End Sub

    Private Sub LoadConfigToolbar()
        'Botón para visualizar los registros en la ventana a la que se accede
        Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' With an IDCalendario parameter, the grid is filtered to that calendar, new rows default to
    ''' its ID and description, and the ID column is locked. Requery comes last so the filter
    ''' applies to the rows shown.
    ''' </summary>
    Private Sub LoadParams()
        If Not IsNothing(Params) Then
            Dim htParams As Hashtable = Params

            If htParams.ContainsKey("IDCalendario") Then
                Me.FilterCriteria = New StringFilterItem("IDCalendario", htParams.Item("IDCalendario"))
                Grid.Columns("IDCalendario").DefaultValue = htParams.Item("IDCalendario")
                Grid.Columns("DescCalendario").DefaultValue = htParams.Item("DescCalendario")
                Grid.Columns("IDCalendario").EditType = EditType.NoEdit
                Grid.Columns("IDCalendario").ButtonStyle = ButtonStyle.None
                Me.Requery.InvokeOnClick()
            End If
        End If

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IDCalendario", "Año"
                    ' Editing is cancelled when the row position is not -1 and both keys already
                    ' have values, while a row missing either key stays editable.
                    e.Cancel = (Not (.Row = -1) And (Length(.Value("IDCalendario")) > 0) And (Length(.Value("Año")) > 0))

                    If (e.Column.Key = "IDCalendario") Then
                        ' The lookup button is hidden when a calendar default came from Params.
                        If (Length(.Columns("IDCalendario").DefaultValue) > 0) Then
                            .Columns("IDCalendario").ButtonStyle = ButtonStyle.None
                        Else
                            .Columns("IDCalendario").ButtonStyle = ButtonStyle.EllipsisButton
                        End If
                    End If

            End Select

        End With
    End Sub
End Class
