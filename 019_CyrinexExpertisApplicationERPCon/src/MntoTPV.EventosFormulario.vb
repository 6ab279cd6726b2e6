Partial Public Class MntoTPV

    ''' <summary>The category buttons keep the height of their panel (as the orders' till does).</summary>
    Protected Overridable Sub FlowCategoriesButtons_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowCategoriesButtons.SizeChanged
        ResizeCategoriesButtons()
    End Sub

    ''' <summary>
    ''' A sale shown (found, brought from the parked ones, paid): the till's data follow it (its
    ''' number, customer, state), with its payments, totals, pending promotion units and the park
    ''' button. A sale not yet numbered (a new one being prepared) is left to Action_NuevaVenta.
    ''' </summary>
    Protected Overridable Sub MntoTPV_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If MyDataTPV Is Nothing OrElse Me.CurrentRow Is Nothing Then Exit Sub
        If Length(Me.CurrentRow("IDAlbaran")) = 0 OrElse Length(Me.CurrentRow("NAlbaran")) = 0 Then Exit Sub
        CheckNavigateForm()
        ShowActualNAlbaran()
        LoadFormasPagoTPV()
        RefreshQuanityAmounts()
        ComprobarEstadosPromocion()
        CheckAparcarButton()
    End Sub

    ''' <summary>
    ''' A sale opened from another screen whose till is not closed, or is closed or counted
    ''' (ConfigurarModoEdicionSinNavegacion, ConfigurarModoLectura), stays the only one shown: the
    ''' window does not move to other sales nor start a new one.
    ''' </summary>
    Protected Overridable Sub MntoTPV_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating
        If Not (mblnModoEdicionSinNavegacion OrElse mblnModoSoloLectura) Then Exit Sub
        Select Case e.Action
            Case Engine.DataProviderActions.GoFirst, Engine.DataProviderActions.GoNext, Engine.DataProviderActions.GoPrevious, Engine.DataProviderActions.GoLast, Engine.DataProviderActions.NewRecord
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>The session dialog cancelled (mCerrarVentana): the window closes once it shows (as the orders' till does).</summary>
    Protected Overridable Sub MntoTPV_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If mCerrarVentana AndAlso Me.Visible Then Me.Close()
    End Sub

End Class
