''' <summary>
''' Grid form whose TipoVariedad column lists the values of the BdgTipoVariedad enum. Load reads the
''' market from BdgParametro once, and the form limits advanced-search lookups to it. The form calls
''' UpdateData(True) while closing.
''' </summary>
Public Class frmFraDesglose

    Dim mstrMercadoUva As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList(GetType(Cyrinex.Expertis.Business.Bodega.BdgTipoVariedad), Grid.Columns("TipoVariedad"))
    End Sub

    Private Sub frmFraDesglose_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        UpdateData(True)
    End Sub

    Private Sub frmFraDesglose_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim b As New Cyrinex.Expertis.Business.Bodega.BdgParametro
        mstrMercadoUva = b.Mercado
    End Sub

    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        ' Len returns 0 for Nothing or an empty string, which converts to False, so no IDMercado
        ' filter is added when no market is set.
        If Len(mstrMercadoUva) Then
            e.Filter.Add("IDMercado", mstrMercadoUva)
        End If
    End Sub
End Class
