' Shows the current record: on load it turns the record's TipoVariedad code into its enumeration
' text and stores the configured market, which later limits the grid's advanced search to that
' market. The OK button saves through UpdateData(True).
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI

Public Class frmFacturacionExcdt

    Inherits Engine.UI.FormBase

    Private mstrMercadoUva As String

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        UpdateData(True)

    End Sub

    Private Sub frmDesgloseVto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim oEnumTipoVariedad As New Engine.UI.EnumData(GetType(BdgTipoVariedad).Name)
        Dim row As DataRowView
        Dim oBdgPar As BdgParametro

        Dim objValor As Integer
        ' Expects CurrentData to hold at least one row, and only the first row's variety code is
        ' shown.
        objValor = CurrentData.Rows(0)("TipoVariedad")
        For Each row In oEnumTipoVariedad.EnumView
            If objValor = row("Value") Then
                ulbTipoVariedad.Text = row("Text")
                Exit For
            End If
        Next

        oBdgPar = New BdgParametro
        mstrMercadoUva = oBdgPar.Mercado()

    End Sub

    Public Overrides ReadOnly Property RequeryRecords() As Engine.RequeryMode
        Get
            Return Engine.RequeryMode.None
        End Get
    End Property

    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        ' A nonzero length converts to True, so an empty or Nothing market adds no filter.
        If Len(mstrMercadoUva) Then
            e.Filter.Add("IDMercado", mstrMercadoUva)
        End If
    End Sub

End Class
