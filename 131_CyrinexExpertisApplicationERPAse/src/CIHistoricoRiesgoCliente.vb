' Shows a grid of customer records that can be filtered and edited, with the query narrowed by
' customer, tax ID, lookup fields and two date ranges. On load the form reads the optional
' IDCliente and CIFCliente parameters, copies them into the filter and locks those fields, then
' runs the query straight away if a CIF is present. Right-click actions on the grid open the
' customer or insurer form for the current row. When the grid gains focus, new rows get default
' values from the customer filter. Option Compare Text makes the plain string comparisons in this
' class ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIHistoricoRiesgoCliente
  ''' <summary>
  ''' These names are used as the keys of grid actions and also to look up commands in the grid's
  ''' command manager, so both places must use the same text.
  ''' </summary>
  Private Const cnABRIR_CLIENTE As String = "Abrir Cliente"
  Private Const cnABRIR_ASEGURADORA As String = "Abrir Aseguradora"

  ''' <summary>
  ''' Set only from Params; kept so that clearing the filter can put the caller's values back.
  ''' </summary>
  Private mIDCliente As String
  Private mCIFCliente As String

  ''' <summary>
  ''' Clearing the filter would empty the locked parameter fields, so they are filled in again here.
  ''' </summary>
  Private Sub CIHistoricoRiesgoCliente_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
    LoadFilterInit()
  End Sub

  ''' <summary>
  ''' The parameters must load before LoadFilterInit, which reads them. If the form is opened with
  ''' only an IDCliente, the CIF box stays empty and the query does not run automatically.
  ''' </summary>
  Private Sub CIHistoricoRiesgoCliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Not Me.DesignMode() Then
      LoadParams()
      LoadGridActions()
      LoadFilterInit()
      If Length(Me.txtCIF.Text) > 0 Then
        Execute()
      End If
    End If
  End Sub

  Private Sub LoadParams()
    ' Params must be a Hashtable or the cast fails. Adding String.Empty turns a Nothing value into
    ' "".
    If Not Me.Params Is Nothing Then
      If CType(Me.Params, System.Collections.Hashtable).ContainsKey("IDCliente") Then
        Me.mIDCliente = Me.Params("IDCliente") & String.Empty
      End If
      If CType(Me.Params, System.Collections.Hashtable).ContainsKey("CIFCliente") Then
        Me.mCIFCliente = Me.Params("CIFCliente") & String.Empty
      End If
    End If
  End Sub

  Private Sub LoadGridActions()
    Grid.Actions.Add(cnABRIR_CLIENTE, New ActionProcedure(AddressOf AccionAbrirCliente))
    Grid.Actions.Add(cnABRIR_ASEGURADORA, New ActionProcedure(AddressOf AccionAbrirAseguradora))

  End Sub

  Private Sub LoadFilterInit()
    Me.AdvIdCliente.Value = Me.mIDCliente
    ' A field is disabled only when a value was passed in. For example, IDCliente "C01" locks the
    ' customer field, while an empty value leaves it editable.
    Me.AdvIdCliente.Enabled = Length(Me.mIDCliente) = 0

    Me.txtCIF.Text = Me.mCIFCliente
    Me.txtCIF.Enabled = Length(Me.mCIFCliente) = 0
  End Sub

  Private Sub AccionAbrirCliente()
    Dim frmName As String
    ' Does nothing when the row has no customer. An open MCLIENTE form is closed first, so the
    ' form reopens filtered on this row's customer.
    If Length(Me.Grid.Value("IDCliente")) > 0 Then
      frmName = "MCLIENTE"
      If ExpertisApp.IsFormOpen(frmName) Then ExpertisApp.CloseForm(frmName)
      ExpertisApp.OpenForm(frmName, New StringFilterItem("IDCliente", Me.Grid.Value("IDCliente")), Nothing, Nothing)
    End If
  End Sub

  Private Sub AccionAbrirAseguradora()
    Dim frmName As String
    If Length(Me.Grid.Value("IDAseguradora")) > 0 Then
      frmName = "ASEG"
      If ExpertisApp.IsFormOpen(frmName) Then ExpertisApp.CloseForm(frmName)
      ExpertisApp.OpenForm(frmName, New StringFilterItem("IDAseguradora", Me.Grid.Value("IDAseguradora")), Nothing, Nothing)
    End If
  End Sub

  Private Sub CIHistoricoRiesgoCliente_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
    ' Each date column gets a pair of bounds, giving an inclusive range from the D control to the
    ' H control.
    e.Filter.Add("CIFCliente", FilterOperator.Equal, Me.txtCIF.Text, FilterType.Like)
    e.Filter.Add("IDAseguradora", FilterOperator.Equal, Me.advIDAseguradora.Value, FilterType.Like)
    e.Filter.Add("IDTipoModificacion", FilterOperator.Equal, Me.advIDTipoModificacion.Value, FilterType.Like)
    e.Filter.Add("IDMotivoNoAsegurado", FilterOperator.Equal, Me.advIDMotivoNoAsegurado.Value, FilterType.Like)
    e.Filter.Add("FechaSolicitud", FilterOperator.GreaterEqual, Me.clbFechaSolicitudD.Value, FilterType.Date)
    e.Filter.Add("FechaSolicitud", FilterOperator.LessEqual, Me.clbFechaSolicitudH.Value, FilterType.Date)

    e.Filter.Add("FechaConcedido", FilterOperator.GreaterEqual, Me.clbFechaConcedidoD.Value, FilterType.Date)
    e.Filter.Add("FechaConcedido", FilterOperator.LessEqual, Me.clbFechaConcedidoH.Value, FilterType.Date)
  End Sub

  Private Sub LoadDefaultValues()
    ' Customer defaults are set first and the CIF text box is checked afterwards. A typed CIF
    ' therefore overrides the CIF taken from the selected customer.
    If Length(Me.AdvIdCliente.Value) > 0 Then
      Me.Grid.Columns("IDCliente").DefaultValue = Me.AdvIdCliente.Value
      If Not Me.AdvIdCliente.SelectedRow Is Nothing Then
        Me.Grid.Columns("DescCliente").DefaultValue = Me.AdvIdCliente.SelectedRow("DescCliente")
        Me.Grid.Columns("CIFCliente").DefaultValue = Me.AdvIdCliente.SelectedRow("CIFCliente")
      End If
    End If

    If Length(Me.txtCIF.Text) > 0 Then
      Me.Grid.Columns("CIFCliente").DefaultValue = Me.txtCIF.Text
    End If

  End Sub

  ''' <summary>
  ''' Defaults are refreshed on every focus, so new rows follow the filter as it is now.
  ''' </summary>
  Private Sub Grid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.GotFocus
    LoadDefaultValues()
  End Sub

  Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
    ' The notes editor opens only while the grid is in View state.
    If Me.RecordsState = UI.RecordsState.View Then
      'formulario para las observaciones
      Dim Column As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint()
      If Not Column Is Nothing Then
        Select Case Me.Grid.HitTest
          Case Janus.Windows.GridEX.GridArea.CellCalendarButton, Janus.Windows.GridEX.GridArea.CellButton
            Select Case Column.Key
              Case "Observaciones"
                If Me.RecordsState = RecordsState.View Then
                  Dim frm As New FormularioTexto
                  frm.TextBox.MaxLength = 200
                  frm.Texto = Me.Grid.GetValue("Observaciones") & String.Empty
                  If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The ordinal comparison means a change in case alone still counts as an edit,
                    ' which Option Compare Text would otherwise ignore. The value is written only
                    ' when the text actually changed.
                    If Not String.Equals(Me.Grid.GetValue("Observaciones") & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then
                      Me.Grid.SetValue("Observaciones", frm.Texto)
                    End If
                  End If
                  ' A form shown with ShowDialog is not disposed when it closes, so it is released
                  ' here.
                  frm.Dispose()
                End If
            End Select
        End Select
      End If
    End If
  End Sub

  Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
    ' Only the Abrir Cliente command is shown or hidden, depending on whether the current row has
    ' an IDCliente.
    If e.Button = Windows.Forms.MouseButtons.Right Then
      If Not IsNothing(Me.Grid) AndAlso Me.Grid.RowCount > 0 Then
        With Me.Grid
          If Length(.Value("IDCliente")) > 0 Then
            .UiCommandManager1.Commands(cnABRIR_CLIENTE).Visible = Janus.Windows.UI.InheritableBoolean.True
          Else
            .UiCommandManager1.Commands(cnABRIR_CLIENTE).Visible = Janus.Windows.UI.InheritableBoolean.False
          End If
        End With
      End If
    End If
  End Sub

  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    Dim ColumnName As String
    ColumnName = e.Column.Key
    Select Case ColumnName
      Case "CIFCliente"
        ' While a customer is selected, the CIF cell cannot be edited because its default comes
        ' from that customer.
        If Length(AdvIdCliente.Value) > 0 Then e.Cancel = True
    End Select
  End Sub

  Private Sub AdvIdCliente_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvIdCliente.SelectionChanged
    ' Keeps the CIF filter in step with the chosen customer.
    If Not AdvIdCliente.SelectedRow Is Nothing Then
      Me.txtCIF.Text = AdvIdCliente.SelectedRow("CIFCliente") & String.Empty
    End If
  End Sub
End Class
