Option Compare Text
Option Explicit On
Option Strict On
Public Class MntoCategoriaActivo

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Handles the EditingCell event of the Grid control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="Janus.Windows.GridEX.EditingCellEventArgs"/> instance containing the event data.</param>
    ''' <remarks>this event method is also responsible to prevent the primary key to be edited.</remarks>
    Private Sub Grid_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDCategoriaActivo"
                ' Row -1 is the new-record row, so the key can only be typed there. On any
                ' existing row the edit is cancelled and the saved key cannot change.
                e.Cancel = Me.Grid.Row <> -1
        End Select
    End Sub
End Class
