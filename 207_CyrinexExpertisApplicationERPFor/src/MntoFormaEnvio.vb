' Maintains shipping methods as a master-detail form: Grid holds the methods and GridDetalles
' shows the detail rows of whichever method is selected. A new master row is accepted only with
' both an ID and a description, and only if that ID is not already among Grid's bound rows. Each
' selection change, and each cancelled record, re-queries the detail grid by the current ID. The
' detail grid can be used only while a master row is positioned.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE

Public Class MntoFormaEnvio

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Both the ID and the description of the current grid row must be non-empty, and
    ''' Grid_AddingRecord checks this before looking for duplicates.
    ''' </summary>
    Private Function ValidarDatosObligatorios() As Boolean
        If Length(Grid.GetValue("IDFormaEnvio")) <= 0 OrElse Length(Grid.GetValue("DescFormaEnvio")) <= 0 Then
            Return False
        Else : Return True
        End If
    End Function

    ''' <summary>
    ''' Searches the rows already bound to Grid for the ID in the current grid row, quoted for the
    ''' Select expression, and returns the function's default False when the table is Nothing, empty
    ''' or has no match.
    ''' </summary>
    Private Function ExisteFormaEnvio(ByVal IDFormaEnvio As String) As Boolean
        Dim dtFormaEnvio As DataTable
        dtFormaEnvio = CType(Me.Grid.DataSource, DataTable)

        If Not dtFormaEnvio Is Nothing AndAlso dtFormaEnvio.Rows.Count > 0 Then

            Dim rows() As DataRow = dtFormaEnvio.Select("IDFormaEnvio = " & Quoted(CStr(Grid.GetValue("IDFormaEnvio"))))

            If rows.Length >= 1 Then
                Return True
            End If
        End If
    End Function

  
    Private Sub MntoFormaEnvio_RecordCanceled(sender As Object, e As EventArgs) Handles Me.RecordCanceled
        ' Reruns the selection logic so the detail grid matches the row left after cancelling.
        Grid_SelectionChanged(Grid, New EventArgs())
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDFormaEnvio"
                ' The key column can be edited only while Grid.Row is -1.
                e.Cancel = (Grid.Row <> -1)
        End Select
    End Sub

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        If ValidarDatosObligatorios() Then
            If ExisteFormaEnvio(CStr(Grid.GetValue("IDFormaEnvio"))) Then
                ExpertisApp.GenerateMessage("La Forma de Envío ya existe.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        Else
            e.Cancel = True
            ExpertisApp.GenerateMessage("La Forma de Envío y la descripción son obligatorias.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        ' Without a positioned row and an ID, the detail grid is queried with a filter that
        ' returns no rows, so no earlier details stay visible.
        If (Grid.Row <> -1) And Length(Grid.GetValue("IDFormaEnvio")) <> 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDFormaEnvio", FilterOperator.Equal, Grid.GetValue("IDFormaEnvio")))
            Me.GridDetalles.ReQuery(f)
        Else
            Me.GridDetalles.ReQuery(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub GridDetalles_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDetalles.GotFocus
        If Grid.Row = -1 Then
            Grid.Focus()
            ExpertisApp.GenerateMessage("Antes de Insertar un nuevo registro en Detalles debe posicionarse sobre un registro Forma de Envío.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' New detail rows take the selected master ID as their default key.
            Me.GridDetalles.Columns("IDFormaEnvio").DefaultValue = Me.Grid.GetValue("IDFormaEnvio")
        End If
    End Sub
End Class
