' A query form based on CIMntoBase lists wine history rows in a grid and shows the origin of the
' chosen wine in the BdgVinoOrigen1 panel. On load it adds grid actions, fills enum value lists
' and sets up the layout. A business parameter then decides whether the out-of-inventory columns,
' filter combo and actions appear. Before each query the range boxes, article, state and optional
' out-of-inventory choice become filter clauses. The inventory actions call General and then rerun
' the query through Execute.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows

Public Class BdgCIHistVino
  Inherits CIMntoBase
  Protected cnABRIR_OPERACION As String = "Ver Operación"
  Protected cnABRIR_ARTICULO As String = "Ver Artículo"
  Protected cnABRIR_DEPOSITO As String = "Ver Depósito"
  ''' <summary>
  ''' Read once on load from BdgParametro. It decides whether the out-of-inventory columns, combo
  ''' and label are visible and whether their two actions exist.
  ''' </summary>
  Protected mFueraInventario As Boolean

  ''' <summary>
  ''' The standard actions are added first, so the separator and the inventory actions that
  ''' SettingFormFueraInventario may add come after them in the action list.
  ''' </summary>
  Protected Overridable Sub BdgCIHistVino_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Me.DesignMode Then Exit Sub
    LoadGridActions()
    LoadEnums()
    SettingForm()
    SettingFormFueraInventario()
  End Sub

  Protected Overridable Sub SettingForm()
    Splitter1.BackColor = Settings.FlatBorderColor
    SetCIPrimaryObject(Grid, False)
  End Sub

  Protected Overridable Sub LoadEnums()
    EnumData.PopulateValueList(GetType(TipoDeposito).Name, Grid.Columns("TipoDeposito"))
    EnumData.PopulateValueList(GetType(Business.Bodega.BdgOrigenVino).Name, Grid.Columns("Origen"))
  End Sub

  Protected Overridable Sub LoadGridActions()
    Grid.Actions.Add(cnABRIR_OPERACION, AddressOf AccionAbrirOperacion, ExpertisApp.GetIcon("data_replace.ico", Nothing))
    Grid.Actions.Add(cnABRIR_ARTICULO, AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    Grid.Actions.Add(cnABRIR_DEPOSITO, AddressOf AccionAbrirDeposito, ExpertisApp.GetIcon("xConfigFormula.ico", Nothing))
  End Sub
  Protected Overridable Sub SettingFormFueraInventario()
    mFueraInventario = New BdgParametro().BdgGestionFueraInventario()
    Grid.Columns("FueraInventario").Visible = mFueraInventario
    Grid.Columns("FechaFueraInventario").Visible = mFueraInventario
    cboFueraInventario.Visible = mFueraInventario
    lblFueraInventario.Visible = mFueraInventario
    If mFueraInventario Then
      cboFueraInventario.DataSource = EnumData.EnumView("enumBoolean")
      cboFueraInventario.Value = enumBoolean.Todos
      ' Acciones seleccionar/deseleccionar FueraInventario 
      Grid.AddSeparator()
      Grid.Actions.Add(General.cnVINO_FUERA_INV, AddressOf AccionVinoFueraInventario, ExpertisApp.GetIcon("data_previous.ico", Nothing))
      Grid.Actions.Add(General.cnVINO_DENTRO_INV, AddressOf AccionVinoDentroInventario, ExpertisApp.GetIcon("data_next.ico", Nothing))
    End If
  End Sub

  ''' <summary>
  ''' An open BDGOPERCN form is closed first, then the form opens filtered to this row's NOperacion.
  ''' A row with an empty operation number does nothing.
  ''' </summary>
  Protected Overridable Sub AccionAbrirOperacion()
    If Length(Grid.GetValue("NOperacion")) > 0 Then
      Const cForm As String = "BDGOPERCN"
      If ExpertisApp.IsFormOpen(cForm) Then ExpertisApp.CloseForm(cForm)
      ExpertisApp.OpenForm(cForm, New StringFilterItem("NOperacion", Grid.GetValue("NOperacion")), Nothing, Nothing)
    End If
  End Sub

  Protected Overridable Sub AccionAbrirArticulo()
    If Length(Grid.GetValue("IDArticulo")) > 0 Then
      Const cForm As String = "MARTICULO"
      If ExpertisApp.IsFormOpen(cForm) Then ExpertisApp.CloseForm(cForm)
      ExpertisApp.OpenForm(cForm, New StringFilterItem("IDArticulo", Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End If
  End Sub


  ''' <summary>
  ''' Works like the operation and article actions, keyed on the row's IDDeposito.
  ''' </summary>
  Protected Overridable Sub AccionAbrirDeposito()
    If Length(Grid.GetValue("IDDeposito")) > 0 Then
      Const cForm As String = "MNTODEPT"
      If ExpertisApp.IsFormOpen(cForm) Then ExpertisApp.CloseForm(cForm)
      ExpertisApp.OpenForm(cForm, New StringFilterItem("IDDeposito", Grid.GetValue("IDDeposito")), Nothing, Nothing)
    End If
  End Sub

  ''' <summary>
  ''' The query runs again after the change so the grid shows the wine's new FueraInventario state.
  ''' </summary>
  Protected Overridable Sub AccionVinoFueraInventario()
    General.VinoFueraInventario(Grid.GetValue("IDVino"))
    Me.Execute()
  End Sub

  Protected Overridable Sub AccionVinoDentroInventario()
    General.VinoDentroInventario(Grid.GetValue("IDVino"))
    Me.Execute()
  End Sub

  Protected Overridable Sub BdgCIHistVino_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
    If cboFueraInventario.Visible AndAlso cboFueraInventario.Value <> enumBoolean.Todos Then
      cboFueraInventario.Value = enumBoolean.Todos
    End If
  End Sub

  ''' <summary>
  ''' Each From/To pair becomes two bounds on one field. For example, IDDepositoD "A" and
  ''' IDDepositoH "C" give IDDeposito &gt;= "A" and IDDeposito &lt;= "C". Fecha works the same way,
  ''' while article and state must match exactly.
  ''' </summary>
  Protected Overridable Sub BdgCIHistVino_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    e.Filter.Add("IDDeposito", FilterOperator.GreaterThanOrEqual, IDDepositoD.Text, FilterType.String)
    e.Filter.Add("IDDeposito", FilterOperator.LessThanOrEqual, IDDepositoH.Text, FilterType.String)
    e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, FechaD.Value, FilterType.DateTime)
    e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, FechaH.Value, FilterType.DateTime)
    e.Filter.Add("IDARticulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
    e.Filter.Add("IDEstadoVino", FilterOperator.Equal, advIDEstadoVino.Text, FilterType.String)
    If cboFueraInventario.Visible AndAlso cboFueraInventario.Value <> enumBoolean.Todos Then
      e.Filter.Add("FueraInventario", FilterOperator.Equal, cboFueraInventario.Value, FilterType.Numeric)
    End If
  End Sub

  ''' <summary>
  ''' Only record rows update the origin panel. The chosen IDVino goes in as a one-element array.
  ''' </summary>
  Protected Overridable Sub Grid_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles Grid.RowDoubleClick
    If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
      Dim vIDVino As Guid = Grid.GetValue("IDVino")
      BdgVinoOrigen1.SetIDVino(New Guid() {vIDVino}, Nothing)
    End If
  End Sub
  ''' <summary>
  ''' A single click also updates the origin panel, but only when the current row has a non-Nothing
  ''' IDVino.
  ''' </summary>
  Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
    If Not IsNothing(Grid.GetValue("IDVino")) Then
      Dim vIDVino As Guid = Grid.GetValue("IDVino")
      BdgVinoOrigen1.SetIDVino(New Guid() {vIDVino}, Nothing)
    End If
  End Sub

End Class
