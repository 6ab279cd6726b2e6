' On form load, fills the TipoVencimiento column's value list from the "enumcvTipovencimiento"
' enumeration, then keeps the IDPromoClaseVencimiento cell editable only on row -1 or while empty.
Option Compare Text
Option Strict On
Option Explicit On
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoClaseVencimiento
    Inherits GridMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub MntoClaseVencimiento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cargamos la informacion de los enumerados estaticos
        EnumData.PopulateValueList("enumcvTipovencimiento", Grid.Columns("TipoVencimiento"))
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IDPromoClaseVencimiento"
                    ' And does not short-circuit, so Length runs even when the row is -1.
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub
End Class
