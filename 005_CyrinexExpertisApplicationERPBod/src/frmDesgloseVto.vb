' Edits a breakdown grid for one header record in CurrentData. On load it shows the variety type's
' text, sets the grid's default supplier and reads the market used to filter advanced searches.
' ActualizarCab shows how many header kilos the grid rows have not yet used, and OK saves through
' UpdateData.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI

Public Class frmDesgloseVto

    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Filled on Load from BdgParametro.Mercado and read only by the advanced-search filter.
    ''' </summary>
    Dim mstrMercadoUva As String
#Region "  Windows Form Designer generated code  "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        UpdateData(True)
    End Sub

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        Grid.SetValue("Fecha", DateTime.Today)
    End Sub

    Private Sub frmDesgloseVto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim oEnumData As New EnumData(GetType(BdgTipoVariedad).Name)
        ' Assumes CurrentData has at least one row. If no enum value matches, the label keeps its
        ' text.
        Dim iTipoVar As Integer = CurrentData.Rows(0).Item("TipoVariedad")
        For Each oRow As DataRowView In oEnumData.EnumView
            If iTipoVar = oRow.Item("Value") Then
                ulbTipoVariedad.Text = oRow.Item("Text")
                Exit For
            End If
        Next
        ' New grid rows inherit the supplier shown in the header label.
        Grid.Columns("IDProveedorGrupo").DefaultValue = ulbIDProveedor.Text

        Dim oParam As BdgParametro = New BdgParametro
        mstrMercadoUva = oParam.Mercado()
    End Sub

    Private Sub ActualizarCab()
        Dim dt As DataTable
        Dim kilos As Double

        dt = Grid.DataSource

        kilos = 0

        ' CurrentRows skips deleted rows, so removed lines no longer reduce the remainder.
        For Each dr As DataRow In dt.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
            kilos = kilos + dr.Item("KilosFra")
        Next

        Dim drCurrent As DataRow = CurrentData.Rows(0)
        Dim rvCurrent As DataRowVersion
        ' After an edit, the stored total is used. For example, 1000 stored minus rows of 300 and
        ' 200 gives 500.
        If drCurrent.HasVersion(DataRowVersion.Original) Then
            rvCurrent = DataRowVersion.Original
        Else
            rvCurrent = DataRowVersion.Current
        End If

        ntbKilosFra.Value = drCurrent.Item("KilosFra", rvCurrent) - kilos
    End Sub

    Public Overrides ReadOnly Property RequeryRecords() As RequeryMode
        Get
            Return RequeryMode.No
        End Get
    End Property

    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        ' A Nothing or empty market gives length 0, which is False, so no filter is added.
        If Len(mstrMercadoUva) Then e.Filter.Add("IDMercado", mstrMercadoUva)
    End Sub
End Class
