' Lists purchase program lines filtered by program, article, supplier, supplier reference,
' delivery date range, confirmation state and management centre, and turns checked lines into
' purchase orders. On load it fills the confirmation combo, registers one form action and three
' grid actions, and loads the default order counter. Order generation keeps only checked rows with
' a positive quantity and packs them with the counter text into a single run of
' PrcCrearPedidoCompraPrograma, whose log is then shown. A shared flag links grid cell editing to
' the business-calling handler. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio


Public Class CIConfProgramaCompra

#Region " Variables y constantes "

  ''' <summary>
  ''' Set by Grid_EditingCell when a checked row's new confirmation date is edited; BusinessCalling
  ''' reads it and resets it on the next call.
  ''' </summary>
  Private mblnCancelBusinessRules As Boolean

  ''' <summary>
  ''' Entity that the counter search is limited to in FwiContador_SetPredefinedFilter.
  ''' </summary>
  Private Const cnEntidad As String = "PedidoCompraCabecera"

  ''' <summary>
  ''' These captions are used as action keys in LoadGridActions and as command keys in Grid_MouseUp,
  ''' so both places must use the same text.
  ''' </summary>
  Private Const cnABRIRPROGRAMACOMPRA As String = "Abrir Programa Compra"
  Private Const cnABRIRPROVEEDOR As String = "Abrir Proveedor"
  Private Const cnABRIRARTICULO As String = "Abrir Artículo"

  ''' <summary>
  ''' Form codes passed to ExpertisApp.OpenForm by the grid actions.
  ''' </summary>
  Private Const cnMNTO_ARTICULOS As String = "MARTICULO"
  Private Const cnMNTO_PROVEEDORES As String = "MPROV"
  Private Const cnMNTO_PROGRAMA_COMPRA As String = "MNTPROGCOMP"

#End Region

#Region " Declaraciones y constructores "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Eventos de CIMntoEspeciales "

  Private Sub CIConfProgramaCompra_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    ' Skipped in the designer so that no enum or application calls run at design time.
    If Not Me.DesignMode Then
      LoadEnums()
      LoadFormsActions()
      LoadGridActions()
      LoadContador()
    End If
  End Sub

#End Region

#Region "Enumeraciones"
  Private Sub LoadContador()
    ' The resulting counter text is later handed to the order process in AccionGenerarPedido.
    Me.advContador.Text = ExpertisApp.ExecuteTask(Of CentroGestion.ContadorEntidad, String)(AddressOf CentroGestion.GetContadorPredeterminadoCGestionUsuario, CentroGestion.ContadorEntidad.PedidoCompra)
  End Sub
  Private Sub LoadEnums()
    Me.cboConfirmado.DataSource = New EnumData("enumBoolean")
    ' Default shows only unconfirmed lines; OnFilterClearing restores the same value.
    Me.cboConfirmado.Value = enumBoolean.No
  End Sub

#End Region

#Region "FormActions"

  Private Sub LoadFormsActions()
    Me.FormActions.Add("Generar Pedido Compra", AddressOf AccionGenerarPedido, ExpertisApp.GetIcon("xPedidoCompra.ico", Nothing))
  End Sub

  Private Sub AccionGenerarPedido()
    Dim drRecords As DataTable = Grid.CheckedRecords
    ' Covers both a null result and a grid with nothing checked.
    If IsNothing(drRecords) OrElse drRecords.Rows.Count = 0 Then
      ExpertisApp.GenerateMessage("No hay lineas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    Else
      Dim filtro As New Filter
      ' Both items must hold, so null, zero and negative quantities are dropped; checked rows with
      ' Cantidad 5, 0 and null leave dv.Count = 1.
      filtro.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
      filtro.Add(New IsNullFilterItem("Cantidad", False))
      Dim dv As DataView = drRecords.DefaultView
      dv.RowFilter = filtro.Compose(New AdoFilterComposer)
      If dv.Count = 0 Then
        ExpertisApp.GenerateMessage("No es posible generar pedidos a partir de las líneas de programa seleccionadas. Compruebe el estado de confirmación de las mismas, y el estado Activo del programa al que pertenecen.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Else
        Cursor.Current = Cursors.WaitCursor
        ' Starts empty (upper bound -1). Each pass grows the array by one, so three filtered rows
        ' give Length 3.
        Dim aDatosProgramaCompra(-1) As DataProgramaCompra
        For Each dr As DataRowView In dv
          ' A null FechaConfirmacion is passed as Date.MinValue.
          Dim dpc As New DataProgramaCompra(dr("IDLineaPrograma"), dr("Cantidad"), dr("QConfirmada"), CDate(Expertis.Engine.Global.Nz(dr("FechaConfirmacion"), Date.MinValue)))
          ReDim Preserve aDatosProgramaCompra(aDatosProgramaCompra.Length)
          aDatosProgramaCompra(aDatosProgramaCompra.Length - 1) = dpc
        Next
        If Not aDatosProgramaCompra Is Nothing AndAlso aDatosProgramaCompra.Length > 0 Then
          Dim dpcp As New DataPrcCrearPedidoCompraPrograma(aDatosProgramaCompra, Me.advContador.Text)
          ' The process result is cast to LogProcess so TratarLog can display it.
          Dim logProceso As Business.General.LogProcess = CType(ExpertisApp.RunProcess(Of PrcCrearPedidoCompraPrograma)(dpcp), Business.General.LogProcess)
          CommonClasses.CommonMembers.TratarLog(logProceso, Nothing, True, True, Nothing)
        End If
        ' Unchecks rows and re-runs the query so the grid reflects the lines just processed.
        Me.UnCheckAllRecords()
        Me.Execute()
        Me.Cursor = Cursors.Default
      End If
    End If
  End Sub
#End Region

#Region "GridActions"

  Private Sub LoadGridActions()
    Me.Grid.Actions.Add(CIConfProgramaCompra.cnABRIRPROGRAMACOMPRA, AddressOf AccionAbrirProgramaCompra, ExpertisApp.GetIcon("xProgramasComer.ico", Nothing))
    Me.Grid.Actions.Add(CIConfProgramaCompra.cnABRIRPROVEEDOR, AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
    Me.Grid.Actions.Add(CIConfProgramaCompra.cnABRIRARTICULO, AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
  End Sub

  Private Sub AccionAbrirProgramaCompra()
    With Me.Grid
      ' Opens the program maintenance form filtered to the current row's IdPrograma.
      ExpertisApp.OpenForm(CIConfProgramaCompra.cnMNTO_PROGRAMA_COMPRA, New StringFilterItem("IdPrograma", .Value("IdPrograma")), Nothing, Nothing)
    End With
  End Sub

  Private Sub AccionAbrirProveedor()
    With Me.Grid
      ExpertisApp.OpenForm(CIConfProgramaCompra.cnMNTO_PROVEEDORES, New FilterItem("IDProveedor", FilterOperator.Equal, .GetValue("IDProveedor")), Nothing, Nothing)
    End With
  End Sub

  Private Sub AccionAbrirArticulo()
    With Me.Grid
      ExpertisApp.OpenForm(CIConfProgramaCompra.cnMNTO_ARTICULOS, New FilterItem("IDArticulo", FilterOperator.Equal, .GetValue("IDArticulo")), Nothing, Nothing)
    End With
  End Sub

#End Region

  Private Sub CIConfProgramaCompra_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    e.Filter.Add("IdPrograma", FilterOperator.Equal, Me.advPrograma.Text, FilterType.String)
    e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advArticulo.Text, FilterType.String)
    e.Filter.Add("RefProveedor", FilterOperator.Equal, Me.txtRefProv.Text, FilterType.String)
    e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.advIDProveedor.Text, FilterType.String)
    e.Filter.Add("FechaEntrega", FilterOperator.GreaterThanOrEqual, Me.cbxFEntregaDesde.Value, FilterType.Date)
    e.Filter.Add("FechaEntrega", FilterOperator.LessThanOrEqual, Me.cbxFEntregaHasta.Value, FilterType.Date)
    If Me.cboConfirmado.Value <> enumBoolean.Todos Then
      e.Filter.Add("Confirmada", FilterOperator.Equal, Me.cboConfirmado.Value, FilterType.Boolean)
    End If
    e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.cboCGestion.Text, FilterType.String)
  End Sub

  Private Sub CIConfProgramaCompra_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
    If mblnCancelBusinessRules Then
      e.Cancel = True
      mblnCancelBusinessRules = False
    End If
    ' Cancels the business call whenever the changed data holds Cantidad or FechaConfirmacionNew,
    ' so edits to those columns stay in the grid and are not sent to business rules.
    e.Cancel = e.Data.NewData.ContainsKey("Cantidad") OrElse e.Data.NewData.ContainsKey("FechaConfirmacionNew")
  End Sub

  Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
    ' After the base clears the filter, the date range is emptied and the confirmation combo goes
    ' back to No, matching the load default.
    MyBase.OnFilterClearing(e)
    Me.cbxFEntregaDesde.Value = DBNull.Value
    Me.cbxFEntregaHasta.Value = DBNull.Value
    Me.cboConfirmado.Value = enumBoolean.No
  End Sub

  Private Sub FwiContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advContador.SetPredefinedFilter
    e.Filter.Add("Entidad", FilterOperator.Equal, cnEntidad)
  End Sub

  Private Sub Grid_ColumnsFormatted() Handles Grid.ColumnsFormatted
    ' Delivery dates are edited through a masked edit box.
    Grid.Columns("FechaEntrega").EditType = EditType.MaskedEdit
  End Sub

  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    ' The new confirmation date can only be edited on a checked row; on any other row the edit is
    ' cancelled.
    If e.Column.Key = "FechaConfirmacionNew" Then
      If Not Me.Grid.Value("Expertis.Check") Then
        e.Cancel = True
      Else
        mblnCancelBusinessRules = True
      End If
    End If
  End Sub

  Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
    ' On right-click, each open action is shown only when the current row has a non-empty value
    ' for its id column.
    If e.Button = MouseButtons.Right Then
      If Not IsNothing(Grid) AndAlso Grid.RowCount > 0 Then
        With Grid
          If Length(Grid.Value("IDPrograma")) > 0 Then
            .UiCommandManager1.Commands(Me.cnABRIRPROGRAMACOMPRA).Visible = Janus.Windows.UI.InheritableBoolean.True
          Else
            Grid.UiCommandManager1.Commands(Me.cnABRIRPROGRAMACOMPRA).Visible = Janus.Windows.UI.InheritableBoolean.False
          End If
          If Length(Grid.Value("IDProveedor")) > 0 Then
            .UiCommandManager1.Commands(Me.cnABRIRPROVEEDOR).Visible = Janus.Windows.UI.InheritableBoolean.True
          Else
            Grid.UiCommandManager1.Commands(Me.cnABRIRPROVEEDOR).Visible = Janus.Windows.UI.InheritableBoolean.False
          End If
          If Length(Grid.Value("IDArticulo")) > 0 Then
            .UiCommandManager1.Commands(Me.cnABRIRARTICULO).Visible = Janus.Windows.UI.InheritableBoolean.True
          Else
            Grid.UiCommandManager1.Commands(Me.cnABRIRARTICULO).Visible = Janus.Windows.UI.InheritableBoolean.False
          End If
        End With
      End If
    End If
  End Sub

End Class
