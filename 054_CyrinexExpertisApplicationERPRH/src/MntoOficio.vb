Namespace Global.Cyrinex.Expertis.Application.ERP.Oficio

    ''' <summary>
    ''' The trades (Oficio: tbMaestroOficio), one a grid row. The human resources trades screen
    ''' (MntoRHOficio) builds on it with the trade's company and whether the trade is evaluated for
    ''' performance and for risks; it reacts to the grid's cells being edited through
    ''' Grid_EditingCell.
    ''' </summary>
    Public Class MntoOficio
        Inherits Cyrinex.Expertis.Engine.UI.GridMnto

        ''' <summary>A cell of the trades grid is about to be edited (the grid's EditingCell).</summary>
        Public Event Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs)

        Public Sub New()
            MyBase.New()
            Me.EntityName = "Oficio"
            Me.ViewName = "tbMaestroOficio"
            Me.Text = "Oficios"
        End Sub

        Private Sub Grid_EditingCellHandler(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
            RaiseEvent Grid_EditingCell(sender, e)
        End Sub

    End Class

End Namespace
