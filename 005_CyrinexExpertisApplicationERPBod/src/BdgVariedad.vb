' Maintenance grid for vine varieties. On load, outside the designer, it fills the variety-type
' column from the BdgTipoVariedad enum and binds the species drop-down to the rows that BdgEspecie
' returns. The IDVariedad key can be edited only while the grid's current row index is -1.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.BE
Public Class BdgVariedad
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Protected Overridable Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer has no business layer to query, so enum and species loading runs only at
        ' run time.
        If Not Me.DesignMode Then
            LoadEnums()
        End If
    End Sub

    Protected Overridable Sub LoadEnums()
        EnumData.PopulateValueList("BdgTipoVariedad", Me.Grid.Columns.Item("TipoVariedad"))
        Dim o As New Cyrinex.Expertis.Business.BodegaCuadernoCampo.BdgEspecie
        ' Filter with no arguments supplies every species row the business object returns.
        Dim dt As DataTable = o.Filter
        Dim c As Janus.Windows.GridEX.GridEXDropDown
        c = CType(Me.Grid, Janus.Windows.GridEX.GridEX).DropDowns.Item("DropDownEspecie")
        c.SetDataBinding(dt, String.Empty)
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim columnKey As String = e.Column.Key
        Select Case columnKey
            Case "IDVariedad"
                ' Edits to the key column are cancelled on any row whose index is not -1, so an
                ' existing identifier stays fixed.
                If DirectCast(Grid, GridEX).Row <> -1 Then
                    e.Cancel = True
                End If
        End Select
    End Sub

End Class
