' Maintenance grid for work-order types. On load, outside the designer, the Tipo column gets its
' value list from enumtoTipoOT, and IDTipoOT can be typed only on the new-record row.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Mnto.MntoOT
Imports System.Windows.Forms

Public Class MntoTipoOT

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub CargarEnumerados()
        EnumData.PopulateValueList("enumtoTipoOT", Me.Grid.Columns("Tipo"))
    End Sub

    Private Sub MntoTipoOT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            CargarEnumerados()
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim ColumnName As String = (e.Column.Key)
        Select Case ColumnName
            Case "IDTipoOT"
                ' Editing is cancelled on any row whose position is not -1, so a saved key cannot
                ' be changed.
                e.Cancel = Me.Grid.Row <> -1
        End Select
    End Sub
End Class
