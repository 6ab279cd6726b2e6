' Lists purchase delivery-note lines for posting to the accounts and lets the user post or unpost
' the checked ones. On load, the ERP parameter is read before the combos are filled, and the
' default filter is applied last. Each query builds its filter from the search controls and clears
' any checked rows. The post action opens an accounting simulation form, and the unpost action
' opens a dialog. Closing the simulation, or confirming the dialog, re-runs the query so the grid
' shows the new posting state. With Option Compare Text, string comparisons in this class ignore
' case, including the column-key test in Grid_EditingCell.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIContaAC

#Region "Declaraciones"

  ''' <summary>
  ''' Set from the ERP parameters in LoadERPData. When it is False, LoadEnums hides the Multiple and
  ''' PrimeraContabilizacion choices in the posting-state combo.
  ''' </summary>
  Protected mblnContabilidadMultiple As Boolean

#End Region

#Region "Constantes"

  ''' <summary>
  ''' These captions are also the keys under which the form and grid actions are registered.
  ''' </summary>
  Protected Const cnABRIR_ARTICULO As String = "Abrir Artículo"
  Protected Const cnABRIR_ALBARAN As String = "Abrir Albarán"
  Protected Const cnABRIR_PROVEEDOR As String = "Abrir Proveedor"
  Protected Const cnCONTABILIZAR As String = "Contabilizar"
  Protected Const cnDESCONTABILIZAR As String = "Descontabilizar"

#End Region

#Region "Form"

    Protected Overridable Sub CIContaAC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Skipped in the designer, where the ERP parameter and enum data are not loaded.
        If Not Me.DesignMode Then
            ' Must run before LoadEnums, which reads mblnContabilidadMultiple to filter the combo.
            Me.LoadERPData()
            Me.LoadEnums()
            Me.LoadFormActions()
            Me.LoadGridActions()
            ' Runs last because it sets the combo value, which needs the data source bound by
            ' LoadEnums.
            Me.LoadInitFilterCriteria()
        End If

    End Sub

#End Region

#Region "Métodos"

    Protected Overridable Sub LoadEnums()
        Me.cboContabilizado.DataSource = EnumData.EnumView("enumContabilizadoTodos")

        If Not Me.mblnContabilidadMultiple Then
            ' Keeps the rows of this enum but drops the two values that only apply when multiple
            ' accounting is enabled.
            CType(Me.cboContabilizado.DataSource, DataView).RowFilter = "Name = 'enumContabilizadoTodos' AND Value <> " & enumContabilizadoTodos.Multiple & " AND Value <> " & enumContabilizadoTodos.PrimeraContabilizacion
        End If

        EnumData.PopulateValueList("enumContabilizado", Me.Grid.Columns.Item("Contabilizado"))
        EnumData.PopulateValueList("enumaclEstadoFactura", Me.Grid.Columns.Item("EstadoFactura"))
        EnumData.PopulateValueList("enumaclEstadoStock", Me.Grid.Columns.Item("EstadoStock"))

    End Sub

  Protected Overridable Sub LoadERPData()

    Dim objParam As New Parametro

    Me.mblnContabilidadMultiple = objParam.ContabilidadMultiple

  End Sub

  Protected Overridable Sub LoadFormActions()

    Me.FormActions.Add(cnCONTABILIZAR, New ActionProcedure(AddressOf AccionContabilizar))
    Me.FormActions.Add(cnDESCONTABILIZAR, New ActionProcedure(AddressOf AccionDescontabilizar))

  End Sub

  Protected Overridable Sub LoadGridActions()

    Me.Grid.Actions.Add(cnABRIR_PROVEEDOR, New ActionProcedure(AddressOf AccionVerProveedor), _
                        ExpertisApp.GetIcon("xProveedores.ico", Nothing))

    Me.Grid.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf AccionVerArticulo), _
                        ExpertisApp.GetIcon("xArticulos.ico", Nothing))

    Me.Grid.Actions.Add(cnABRIR_ALBARAN, New ActionProcedure(AddressOf AccionVerAlbaran), _
                        ExpertisApp.GetIcon("xAlbaranCompra.ico", Nothing))

  End Sub

  Protected Overridable Sub LoadInitFilterCriteria()

    Me.cboContabilizado.Value = CType(enumContabilizadoTodos.NoContabilizado, Integer)

  End Sub

#Region "Acciones"

  Protected Overridable Sub AccionContabilizar()

    If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dr As List(Of DataRow)
            ' A checked row qualifies in two cases. The first is when it is invoiced as
            ' FacturadoVarios with stock Anulado. The second is when it is Recibido, marked
            ' Especial, and has a non-null Contabilizado state other than Contabilizado.
            dr = (From c In Me.Grid.CheckedRecords _
                  Where (Not c.IsNull("EstadoFactura") AndAlso c.Item("EstadoFactura") = enumaclEstadoFactura.FacturadoVarios AndAlso _
                         Not c.IsNull("EstadoStock") AndAlso c.Item("EstadoStock") = enumaclEstadoStock.Anulado) _
                     Or ((c.Item("EstadoStock") = enumaclEstadoStock.Recibido And c.Item("Especial") = True) AndAlso _
                         Not c.IsNull("Contabilizado") AndAlso c.Item("Contabilizado") <> enumContabilizado.Contabilizado)).ToList

      If dr.Count = 0 Then
        Engine.UI.ExpertisApp.GenerateMessage("No hay líneas para contabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
      Else
                ' Starts as an empty array (upper bound -1) and grows by one slot per qualifying
                ' row.
                Dim arrIDLineaAlbaran(-1) As Integer

                For Each objDataRow As DataRow In dr

                    ' With Length 0 this becomes ReDim (0), one slot, so the ID is written at
                    ' index 0. The next row grows it to two slots and writes index 1.
                    ReDim Preserve arrIDLineaAlbaran(arrIDLineaAlbaran.Length)
                    arrIDLineaAlbaran(arrIDLineaAlbaran.Length - 1) = objDataRow("IDLineaAlbaran")
                Next

                Dim objDInfo As New DataSimulacionContableInfoAC(enumTipoContabilizacion.htcAlbaranCompra, arrIDLineaAlbaran)
        objDInfo.Caption = "Simulación Contable - ALBARAN COMPRA -"
                ' The simulation form receives the collected line IDs and the purchase-note
                ' posting type, and does the posting.
                Dim frmAction As Form = ExpertisApp.OpenForm("CISIMUCONT", Nothing, objDInfo, Me)

                ' Refreshes the grid when the simulation form closes, whatever the outcome.
                AddHandler frmAction.Closed, AddressOf Me.FrmActionClosed
            End If
    Else
      Engine.UI.ExpertisApp.GenerateMessage("No hay líneas para contabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Protected Overridable Sub FrmActionClosed(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Detaches first, so this form does not stay subscribed to the closed form.
    RemoveHandler DirectCast(sender, Form).Closed, AddressOf FrmActionClosed

    Me.Execute()

  End Sub

  Protected Overridable Sub AccionDescontabilizar()

    If Me.Grid.CheckedRecordsCount > 0 Then
      ' Same row criteria as posting, except the line must have some posting state other than
      ' NoContabilizado. Distinct stops a line ID from being passed twice.
      Dim lItems As List(Of Object) = (From c In Me.Grid.CheckedRecords _
                                       Where (Not c.IsNull("EstadoFactura") AndAlso c.Item("EstadoFactura") = enumaclEstadoFactura.FacturadoVarios AndAlso _
                                              Not c.IsNull("EstadoStock") AndAlso c.Item("EstadoStock") = enumaclEstadoStock.Anulado) _
                                          Or ((c.Item("EstadoStock") = enumaclEstadoStock.Recibido And c.Item("Especial") = True) AndAlso _
                                              Not c.IsNull("Contabilizado") AndAlso c.Item("Contabilizado") <> enumContabilizado.NoContabilizado) _
                                       Select IDLineaAlbaran = c.Item("IDLineaAlbaran") _
                                       Distinct).ToList

      If lItems.Count = 0 Then
        Engine.UI.ExpertisApp.GenerateMessage("No hay líneas para Descontabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
      Else

        Dim f As New frmDescontabilizarAlb
        f.LineasAlbaran = lItems
        f.TipoCircuito = Circuito.Compra

        ' The grid is re-queried only when the dialog reports OK.
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
          Me.Execute()
        End If
      End If
    Else
      Engine.UI.ExpertisApp.GenerateMessage("No hay líneas para descontabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Protected Overridable Sub AccionVerProveedor()

    'Abrimos el mantenimiento que corresponda

    If Length(Me.Grid.Value("IDProveedor")) > 0 Then
      Dim strForm As String = "MPROV"

      ' An already open maintenance form is closed so it reopens filtered on the current row's
      ' key.
      If ExpertisApp.IsFormOpen(strForm) Then
        ExpertisApp.CloseForm(strForm)
      End If

      ExpertisApp.OpenForm(strForm, New StringFilterItem("IDProveedor", Me.Grid.Value("IDProveedor")), Nothing, Nothing)
    End If

  End Sub

  Protected Overridable Sub AccionVerArticulo()

    Dim strForm As String = "MARTICULO"

    ' Does nothing when the current row has no article.
    If Length(Me.Grid.GetValue("IDArticulo")) > 0 Then

      If ExpertisApp.IsFormOpen(strForm) Then
        ExpertisApp.CloseForm(strForm)
      End If

      ExpertisApp.OpenForm(strForm, New StringFilterItem("IDArticulo", Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End If

  End Sub

  Protected Overridable Sub AccionVerAlbaran()

    Dim strForm As String = "MALBC"

    If Length(Me.Grid.GetValue("IDAlbaran")) > 0 Then

      If ExpertisApp.IsFormOpen(strForm) Then
        ExpertisApp.CloseForm(strForm)
      End If

      ' The note key is filtered as a number, unlike the string filters used for supplier and
      ' article.
      ExpertisApp.OpenForm(strForm, New NumberFilterItem("IDAlbaran", Me.Grid.GetValue("IDAlbaran")), Nothing, Nothing)
    End If

  End Sub

#End Region

  Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

    ' Only the check column stays editable; every other cell is read-only and shows no button.
    If e.Column.Key <> "Expertis.Check" Then
      e.Cancel = True
      e.Column.ButtonStyle = ButtonStyle.NoButton
    End If

  End Sub

  Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow

    ' Nz treats a null state as NoContabilizado, so such rows keep the normal style. A posted row
    ' is made bold in place if it already has a style; otherwise it gets the grid's Contabilizado
    ' style.
    If Nz(e.Row.Cells.Item("Contabilizado").Value, enumContabilizado.NoContabilizado) <> enumContabilizado.NoContabilizado Then
      If e.Row.RowStyle IsNot Nothing Then
        e.Row.RowStyle.FontBold = Janus.Windows.GridEX.TriState.True
      Else
        e.Row.RowStyle = Me.Grid.FormatStyles("Contabilizado")
      End If
    End If

  End Sub

  Protected Overridable Sub CIContaAC_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting

    ' Checks are cleared before re-querying so that no selection carries over to the new result
    ' set.
    If Me.Grid.CheckedRecordsCount > 0 Then
      Me.UnCheckAllRecords()
    End If

    e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advArticulo.Value, FilterType.String)
    e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.AdvIDAlmacen.Value, FilterType.String)
    e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.AdvIdProveedor.Value, FilterType.String)
    e.Filter.Add("IDAlbaran", FilterOperator.Equal, Me.AdvIDAlbaran.Value, FilterType.Numeric)
    ' The two date conditions form an inclusive range on FechaAlbaran.
    e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.FechaAlbaranDesde.Value, FilterType.Date)
    e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.FechaAlbaranHasta.Value, FilterType.Date)

    If Me.cboContabilizado.Value <> enumContabilizadoTodos.Todos Then
      e.Filter.Add("Contabilizado", FilterOperator.Equal, Me.cboContabilizado.Value, FilterType.Numeric)
    End If

  End Sub

  Protected Overridable Sub CIContaAC_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared

    ' Clearing the filter puts the combo back to NoContabilizado instead of leaving it empty.
    Me.LoadInitFilterCriteria()

  End Sub

#End Region

End Class
