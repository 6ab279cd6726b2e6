' Maintains supplier guarantee records in an editable grid. On load, the IDEstado column gets the
' "enumEstAvalProv" value list. The AdvIDProveedor search box drives AplicarFiltro, which
' restricts the grid to the chosen supplier and sets the supplier values that new rows inherit. A
' supplier code or work code that matches nothing is cleared together with its description. Adding
' a row is refused until supplier, work, amount and due date are all filled.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoAvalProveedor
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region "Atributos"



#End Region

    ''' <summary>
    ''' IDEstado shows only the enumeration's values, and new rows start at state 0.
    ''' </summary>
    Private Sub CargarEnumerados()
        EnumData.PopulateValueList("enumEstAvalProv", Grid.Columns("IDEstado"))
        Grid.Columns("IDEstado").DefaultValue = 0
    End Sub

    ''' <summary>
    ''' With a supplier chosen, the grid shows only that supplier's rows, and new rows inherit its
    ''' ID and description. With no supplier, defaults are cleared and the filter stays empty, so
    ''' every row is shown.
    ''' </summary>
    Private Sub AplicarFiltro()
        Dim filter As New Filter
        If Length(AdvIDProveedor.Value) > 0 Then
            filter.Add(New FilterItem("IDProveedor", FilterOperator.Equal, AdvIDProveedor.Value, FilterType.String))
            Me.Grid.Columns("IDProveedor").DefaultValue = AdvIDProveedor.Value
            Me.Grid.Columns("DescProveedor").DefaultValue = ulbDescProveedor.Text
        Else
            Me.Grid.Columns("IDProveedor").DefaultValue = Nothing
            Me.Grid.Columns("DescProveedor").DefaultValue = Nothing
        End If
        ' A filter with no items is assigned in the empty case, so no earlier supplier restriction
        ' remains.
        Me.Grid.Filter = filter
        Me.GotoRecord(DataProviderActions.None, Nothing, Nothing)
    End Sub

    Private Sub MntoAvalProveedor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        CargarEnumerados()

    End Sub

#Region "Cargar datos automáticamente en el Grid"

    ''' <summary>
    ''' Only IDProveedor and IDObra are handled: the code becomes DBNull and its description is
    ''' emptied, so no stale description stays next to a cleared code.
    ''' </summary>
    Private Sub Grid_AdvSearchNotInList(ByVal sender As Object, ByVal e As AdvSearchNotInListEventArgs) Handles Grid.AdvSearchNotInList
        Select Case e.Key
            Case "IDProveedor"
                Me.Grid.SetValue("IDProveedor", DBNull.Value)
                Me.Grid.SetValue("DescProveedor", String.Empty)
            Case "IDObra"
                Me.Grid.SetValue(e.Key, DBNull.Value)
                Me.Grid.SetValue("DescObra", String.Empty)
        End Select
        Me.Grid.Refresh()
    End Sub

#End Region

#Region "Restricciones para meter columnas al grid"

    ''' <summary>
    ''' Checks run in the order supplier, work, amount, due date, and only the first missing field
    ''' is reported; e.Cancel takes the message result converted to Boolean.
    ''' </summary>
    Private Sub Grid_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        With Grid
            If Length(.GetValue("IDProveedor")) <= 0 Then
                e.Cancel = CBool(ExpertisApp.GenerateMessage("El Número de Proveedor es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation))
            ElseIf Length(.GetValue("IDObra")) <= 0 Then
                e.Cancel = CBool(ExpertisApp.GenerateMessage("El Número de Obra es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation))
            ElseIf Length(.GetValue("Importe")) <= 0 Then
                e.Cancel = CBool(ExpertisApp.GenerateMessage("El Importe del Aval Proveedor es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation))
            ElseIf Length(.GetValue("FechaVencimiento")) <= 0 Then
                e.Cancel = CBool(ExpertisApp.GenerateMessage("La Fecha del Vencimiento es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation))
            Else

            End If
        End With
    End Sub

#End Region

#Region "Buscadores"

    Private Sub AdvIDProveedor_SelectionChanged(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDProveedor.SelectionChanged
        AplicarFiltro()
    End Sub

    ''' <summary>
    ''' Clearing both the stored value and the visible text before refiltering returns the grid to
    ''' all suppliers.
    ''' </summary>
    Private Sub AdvIDProveedor_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles AdvIDProveedor.NotInList
        AdvIDProveedor.Value = DBNull.Value
        AdvIDProveedor.TextBox.Clear()
        AplicarFiltro()
    End Sub

    Private Sub ulbDescProveedor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ulbDescProveedor.TextChanged
        If Me.AdvIDProveedor.Value Is Nothing Then
            AplicarFiltro()
        End If
    End Sub

#End Region

End Class
