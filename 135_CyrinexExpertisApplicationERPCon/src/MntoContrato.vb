' Maintains supplier contract lines in GridContrato under a header record, with Option Compare
' Text making the Select Case key matches case-insensitive. An article that is not in the list
' starts the BuscarArticulo task. Its result waits in MDatArt until BusinessCalling passes it to
' the grid entity and CellUpdated writes it into the cell and clears it. AddingRecord rejects
' incomplete lines, and the supplier field locks once lines exist outside editing.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio.AlbaranCompraLinea
Imports Cyrinex.Expertis.Business.Negocio.ContratoCabecera
Imports Cyrinex.Expertis.Engine.UI.Collections
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP
Public Class MntoContrato
    Inherits SimpleMnto

    ''' <summary>
    ''' Shared by AdvSearchNotInList (sets it), BusinessCalling (reads it) and CellUpdated (reads it
    ''' and resets it to Nothing). It starts as an empty instance, so readers check both Nothing and
    ''' an empty IDArticulo.
    ''' </summary>
    Protected MDatArt As New DataBuscarArt

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub MntoContrato_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadGridActions()
    End Sub

    Private Sub LoadGridActions()
        GridContrato.Actions.Add( _
        "Abrir Pedido Compra", _
        New ActionProcedure(AddressOf AbrirPedidoCompra), _
         ExpertisApp.GetIcon("xPedidoCompra.ico", Nothing))
    End Sub

    Private Sub AbrirPedidoCompra()

        ' An empty IDUltimoPedido opens nothing; otherwise the order form opens filtered to that
        ' order id.
        If Length(GridContrato.Value("IDUltimoPedido")) > 0 Then
            ExpertisApp.OpenForm("MPEDC", New StringFilterItem("IdPedido", FilterOperator.Equal, GridContrato.Value("IDUltimoPedido")), Nothing, Nothing)
        End If
    End Sub

    Private Sub MntoContrato_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' For example, with 0 lines the supplier stays enabled even outside editing; with 3 lines
        ' it is enabled only while editing.
        Me.AdvIDProveedor.Enabled = (Me.RecordsState = RecordsState.Editing OrElse Me.GridContrato.RowCount = 0)
    End Sub

    Private Sub MntoContrato_BusinessCalling(ByVal sender As Object, ByVal e As Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        Dim data As New BusinessData
        ' The context is rebuilt on every call, so any entity other than the grid receives an
        ' empty BusinessData.
        e.Data.Context.Clear()

        Select Case e.EntityName
            Case Me.GridContrato.EntityName
                ' Current and new data both get the searched article, so the business call uses it
                ' instead of the typed text.
                If Not MDatArt Is Nothing AndAlso Length(MDatArt.IDArticulo) > 0 Then
                    e.Data.CurrentData("IDArticulo") = MDatArt.IDArticulo
                    e.Data.NewData("IDArticulo") = MDatArt.IDArticulo
                End If
                ' Reads row 0 of the header data, so a header row must be loaded.
                data("IDProveedor") = Me.CurrentData.Rows(0)("IDProveedor")

        End Select
        e.Data.Context = data
    End Sub

    Private Sub GridContrato_AdvSearchNotInList(ByVal sender As Object, ByVal e As AdvSearchNotInListEventArgs) Handles GridContrato.AdvSearchNotInList
        Select Case e.Key
            Case "IDArticulo"
                ' Leaving Cancel and Handled False lets the grid continue its default handling
                ' after the search task returns.
                e.Cancel = False
                e.Handled = False
                MDatArt = ExpertisApp.ExecuteTask(Of String, DataBuscarArt)(AddressOf BuscarArticulo, CStr(e.Value))
        End Select
    End Sub

    Private Sub GridContrato_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridContrato.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDArticulo"
                e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
        End Select
    End Sub
    Private Sub GridContrato_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridContrato.AddingRecord
        With Me.GridContrato
            ' If any of the four values is empty, the new line is cancelled before the quantity is
            ' checked.
            If Length(.Value("IDArticulo")) = 0 Or _
               Length(.Value("IDUdCompra")) = 0 Or _
               Length(.Value("FechaInicioContrato")) = 0 Or _
               Length(.Value("FechaFinContrato")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Artículo, la Unidad de Compra, la Fecha Inicio y Fecha Fin son datos obligatorios.", _
                    Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Reached only when all required fields are filled, so zero quantity has its own
            ' message.
            ElseIf .Value("QContratada") = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("La cantidad no puede ser cero.", _
                    Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End With
    End Sub


    Private Sub GridContrato_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridContrato.Click
        With Me.GridContrato
            Dim HitTestInfo As GridArea = .HitTest()
            ' Only clicks on a cell or the group-by box are handled.
            If HitTestInfo = GridArea.Cell Or HitTestInfo = GridArea.GroupByBox Then
                Dim gridCol As GridEXColumn = .ColumnFromPoint
                If Not IsNothing(gridCol) Then
                    Select Case gridCol.Key
                        Case "Texto"
                            Dim form As Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto = New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                            ' Appending String.Empty turns a null Texto into an empty string
                            ' before editing.
                            form.Texto = CStr(.Value("Texto") & String.Empty)
                            form.ShowDialog()

                            ' Ordinal comparison writes back only a real change, including a
                            ' change of letter case.
                            If Not String.Equals(.Value("Texto") & String.Empty, form.Texto, System.StringComparison.Ordinal) Then
                                .SetValue("Texto", form.Texto)
                            End If
                            form.Dispose()

                    End Select
                End If
            End If
        End With
    End Sub

    Private Sub GridContrato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridContrato.GotFocus
        ' Calls UpdateData(True) only while editing a header that already has an IDContador.
        If Me.RecordsState = RecordsState.Editing AndAlso _
        Length(CurrentRow("IDContador")) > 0 Then
            Me.UpdateData(True)
        End If
    End Sub

    Private Sub GridContrato_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridContrato.CellUpdated
        If e.Column.Key = "IDArticulo" AndAlso _
        Not MDatArt Is Nothing AndAlso Length(MDatArt.IDArticulo) > 0 Then
            Me.GridContrato.SetValue("IDArticulo", MDatArt.IDArticulo)
            ' Cleared so a later edit of the same column does not reuse the earlier article.
            MDatArt = Nothing
        End If
    End Sub

    Private Sub GridContrato_RecordAddedDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridContrato.RecordAdded, GridContrato.RecordsDeleted
        ' Adding or deleting lines changes RowCount, so the supplier enable rule is reapplied.
        Me.MntoContrato_Navigated(Me, New NavigatedEventArgs(DataProviderActions.Unknown))
    End Sub

End Class
