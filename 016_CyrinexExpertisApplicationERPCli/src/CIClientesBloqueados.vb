' Lists customers with their blocked status. On each query, every filled-in filter field adds one
' condition. Loading and clearing the filter both reset the blocked selector to all. The grid
' offers an action that opens the selected customer, and a column button that edits the block
' text. Load must run before these, because it binds the selector's values and registers the grid
' action.
Option Compare Text
Option Strict Off
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class CIClientesBloqueados

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Eventos de Controles"

    Private Sub CIClientesBloqueados_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ' A field adds a condition only when it has text, so empty fields leave the query
        ' unrestricted. The two customer bounds are inclusive.
        If FwiClienteDesde.TextLength > 0 Then
            e.Filter.Add(New StringFilterItem("IdCliente", FilterOperator.GreaterThanOrEqual, FwiClienteDesde.Text))
        End If
        If FwiClienteHasta.TextLength > 0 Then
            e.Filter.Add(New StringFilterItem("IdCliente", FilterOperator.LessThanOrEqual, FwiClienteHasta.Text))
        End If
        ' The All value means no restriction on the blocked flag. Any other value is compared as a
        ' string.
        If FwiBloqueado.Value <> enumBoolean.All Then
            e.Filter.Add("Bloqueado", FilterOperator.Equal, FwiBloqueado.Value, FilterType.String)
        End If

        If FwiCIF.TextLength > 0 Then
            e.Filter.Add(New StringFilterItem("CifCliente", FilterOperator.Equal, FwiCIF.Text))
        End If

        If FwiDescCliente.TextLength > 0 Then
            ' The description is matched with a like condition, unlike the exact match used for
            ' the tax id.
            e.Filter.Add(New LikeFilterItem("DescCliente", FwiDescCliente.Text))
        End If

    End Sub

    Private Sub CIClientesBloqueados_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FwiBloqueado.DataSource = New EnumData("enumboolean")
        FwiBloqueado.Value = enumBoolean.All
        LoadGridActions()
    End Sub

    Private Sub CIClientesBloqueados_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' These are the same defaults that load sets, so the next query starts unfiltered.
        FwiBloqueado.Value = enumBoolean.All
        FwiClienteDesde.Text = Nothing
        FwiClienteHasta.Text = Nothing
        FwiCIF.Text = Nothing
        FwiDescCliente.Text = Nothing
    End Sub

#End Region

#Region "Manejos de Grid"
    'Manejo de proceso para abrir el Cliente
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Cliente", AddressOf AccionAbrirCliente)
    End Sub

    Private Sub AccionAbrirCliente()
        ' Closing an open customer form first makes it reopen filtered on the current row's
        ' customer.
        If ExpertisApp.IsFormOpen("MCLIENTE") Then
            ExpertisApp.CloseForm("MCLIENTE")
        End If
        ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        Dim strMotivoBloqueo As String = String.Empty
        With Grid
            Select Case e.Column.Index
                Case .Columns("TextoBloqueo").Index
                    ' Appending String.Empty turns a null cell into an empty string before it is
                    ' shown in the editor.
                    CargarFormulario(.Value(e.Column.Index) & String.Empty, .Columns(e.Column.Index).Caption, strMotivoBloqueo)
                    ' An empty result leaves the cell unchanged, whether the editor was cancelled
                    ' or its text was cleared.
                    If Len(strMotivoBloqueo) > 0 Then
                        .Value(.Columns("TextoBloqueo").Index) = strMotivoBloqueo
                    End If
            End Select
        End With

    End Sub

    Private Sub CargarFormulario(ByVal strTexto As String, ByVal strLabel As String, ByRef strMotivoBloqueo As String)
        Dim frm As New FormularioTexto
        frm.Text = strLabel
        frm.Texto = strTexto
        frm.ShowDialog()
        ' Only an OK close copies the edited text back to the caller.
        If frm.DialogResult = DialogResult.OK Then strMotivoBloqueo = frm.Texto
        frm.Dispose()
    End Sub
#End Region

End Class
