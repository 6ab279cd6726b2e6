' Shows, in a modal dialog, the rows of the passed table where FianzaObligatoria is true and
' FianzaContabilizada is false.
Option Strict On
Imports Cyrinex.Expertis.Engine
Public Class frmOrdenesSinContabilizar

    Public Sub AbrirOrdenesSinContabilizar(ByVal dt As Data.DataTable)
        Dim fil As New Filter
        fil.Add(New BooleanFilterItem("FianzaObligatoria", True))
        fil.Add(New BooleanFilterItem("FianzaContabilizada", False))
        ' The filter is composed into an ADO expression string for DataTable.Select, and the
        ' resulting DataRow array becomes the grid's source.
        Me.Grid.DataSource = dt.Select(fil.Compose(New AdoFilterComposer))
        Me.ShowDialog()
    End Sub

End Class
