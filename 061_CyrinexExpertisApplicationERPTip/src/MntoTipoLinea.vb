Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

''' <summary>
''' Grid maintenance for line types. The key cannot be changed once a row exists.
''' </summary>
Public Class MntoTipoLinea
    Inherits GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Comportamiento del Mantenimiento"
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            ' Row -1 is the new-record row. The key stays editable there until the record is
            ' saved.
            Select Case e.Column.Key
                Case "IDTipoLinea"
                    'No se permite la edición de la clave en los registros existentes
                    e.Cancel = Not (Grid.Row = -1)
            End Select
        Catch ex As Exception
            ' Errors are shown to the user rather than raised.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

End Class
