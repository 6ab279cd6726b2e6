' Sets which parts of an operation's entry control can be edited and loads manufacturing-order
' lines into its origin and destination grids; Option Compare Text makes this file's string
' comparisons, such as the Select Case on column keys, ignore case.
' HabilitarControlesPorTipoOperacion reads the selected operation type's TipoMovimiento and locks
' or unlocks whole grids, then calls HabilitarCamposGridDestino to set the editing style of each
' destination column. HabilitarControlesPorMarcas does the same for the four imputation grids,
' driven by their checkboxes. ComprobarOF enables the order fields only for types with RequiereOF.
' Choosing an order, or leaving the quantity field with a changed value, runs ImportarDatosOF,
' which appends grid rows.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Application.ERP.Obra
Imports Cyrinex.Expertis.Application.ERP.BodegaCuadernoCampo
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Bodega.BdgGeneral
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class BdgCtrlOperacion
  Inherits System.Windows.Forms.UserControl

  Protected Overridable Sub HabilitarControlesPorTipoOperacion()
    ' When no type is chosen the method does nothing more, so both grids keep whatever state they
    ' already had.
    TbcOperaciones.Enabled = ([Global].Length(AdvIDTipoOperacion.Value) > 0)
    If Not TbcOperaciones.Enabled Then
    Else
      Select Case ClaseOperacion
        Case BdgClaseOperacion.Planificada
          ' A planned operation is locked when no row is current or its Estado is past
          ' Planificado; Exit Sub then skips all column setup below.
          If CurrentRow Is Nothing OrElse [Global].Nz(CurrentRow("Estado"), -1) > BdgEstadoOperacionPlan.Planificado Then
            EnableGrid(GrdOperacionOrigen, False)
            EnableGrid(GrdOperacionDestino, False)
            Exit Sub
          End If
        Case BdgClaseOperacion.Real
          ' A real operation is locked when no row is current or when GeneradoDesdeAlbaran returns
          ' True.
          If CurrentRow Is Nothing OrElse GeneradoDesdeAlbaran() Then
            EnableGrid(GrdOperacionOrigen, False)
            EnableGrid(GrdOperacionDestino, False)
            Exit Sub
          End If
      End Select

      ' A type without a TipoMovimiento value leaves both grids disabled by the Else branch below.
      If AdvIDTipoOperacion.SelectedRow() IsNot Nothing AndAlso [Global].Length(AdvIDTipoOperacion.SelectedRow()("TipoMovimiento")) > 0 Then
        ' Baseline step that unlocks the identifying destination columns, so each case below only
        ' has to lock what it restricts; SinDestino keeps this baseline but disables the
        ' destination grid as a whole.
        Me.HabilitarCamposGridDestino(New String() {"IDDeposito", "IDArticulo", "NOrden", "IDEstructura", "IDBarrica", "Lote", "ArticuloPresente"}, True)
        Select Case CType(AdvIDTipoOperacion.SelectedRow()("TipoMovimiento"), TipoMovimiento)
          Case TipoMovimiento.CambioArticulo
            ' Passing ArticuloPresente with False has no effect of its own, because that column
            ' ignores the flag and is set from the movement kind.
            Me.HabilitarCamposGridDestino(New String() {"Cantidad", "QDeposito", "Litros", "IDDeposito", "NOrden", "IDEstructura", "IDBarrica", "Lote", "ArticuloPresente"}, False)
            EnableGrid(GrdOperacionOrigen, True)
            EnableGrid(GrdOperacionDestino, True)
          Case TipoMovimiento.SinMovimiento
            ' IDDeposito and ArticuloPresente keep the baseline state from above, while quantities
            ' and the article stay locked.
            Me.HabilitarCamposGridDestino(New String() {"Cantidad", "QDeposito", "Litros", "IDArticulo", "NOrden", "IDEstructura", "IDBarrica", "Lote"}, False)
            EnableGrid(GrdOperacionOrigen, False)
            EnableGrid(GrdOperacionDestino, True)
          Case TipoMovimiento.SinOrigen
            Me.HabilitarCamposGridDestino(New String() {"Cantidad", "QDeposito", "Litros"}, True)
            EnableGrid(GrdOperacionOrigen, False)
            EnableGrid(GrdOperacionDestino, True)
          Case TipoMovimiento.SinDestino
            EnableGrid(GrdOperacionOrigen, True)
            EnableGrid(GrdOperacionDestino, False)
          Case Else
            Me.HabilitarCamposGridDestino(New String() {"Cantidad", "QDeposito", "Litros"}, True)
            EnableGrid(GrdOperacionOrigen, True)
            EnableGrid(GrdOperacionDestino, True)
        End Select

        ' A type that requires an order, while the order or a positive quantity is still missing,
        ' reopens both grids whatever the movement kind set, such as SinOrigen's disabled origin
        ' grid.
        If [Global].Nz(AdvIDTipoOperacion.SelectedRow()("RequiereOF"), False) AndAlso ([Global].Length(AdvIDOrden.Value) = 0 OrElse [Global].Nz(NtbCantidadOF.Value, 0) <= 0) Then
          EnableGrid(GrdOperacionOrigen, True)
          EnableGrid(GrdOperacionDestino, True)
        End If
      Else
        EnableGrid(GrdOperacionOrigen, False)
        EnableGrid(GrdOperacionDestino, False)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Column names that match no case are ignored. For IDArticulo with True, and for
  ''' ArticuloPresente, it reads the selected operation type, so a type must be selected before it
  ''' is called.
  ''' </summary>
  Protected Overridable Sub HabilitarCamposGridDestino(ByVal Campos() As String, ByVal blnEnabled As Boolean)
    For Each Campo As String In Campos
      Select Case Campo
        Case "IDArticulo"
          If blnEnabled Then
            If CType(AdvIDTipoOperacion.SelectedRow()("TipoMovimiento"), TipoMovimiento) = TipoMovimiento.CambioArticulo Then
              ' Under CambioArticulo the article is never typed in: a current row (Row > -1) gets
              ' no button, and no current row gets an ellipsis button.
              If GrdOperacionDestino.Row > -1 Then
                GrdOperacionDestino.Columns(Campo).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.NoEdit
              Else
                GrdOperacionDestino.Columns(Campo).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.NoEdit
              End If
            Else
              GrdOperacionDestino.Columns(Campo).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
              GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.TextBox
            End If
          Else
            GrdOperacionDestino.Columns(Campo).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.NoEdit
          End If
        Case "ArticuloPresente"
          ' The editing style here depends only on the movement kind, not on blnEnabled.
          If CType(AdvIDTipoOperacion.SelectedRow()("TipoMovimiento"), TipoMovimiento) = TipoMovimiento.CambioArticulo Then
            GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.NoEdit
          Else
            GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.CheckBox
          End If
        Case "NOrden", "IDDeposito", "IDEstructura", "IDBarrica"
          If blnEnabled Then
            GrdOperacionDestino.Columns(Campo).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
            GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.TextBox
          Else
            GrdOperacionDestino.Columns(Campo).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.NoEdit
          End If
        Case "Lote", "Cantidad", "Litros", "QDeposito"
          If blnEnabled Then
            GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.TextBox
          Else
            GrdOperacionDestino.Columns(Campo).EditType = Janus.Windows.GridEX.EditType.NoEdit
          End If
      End Select
    Next
  End Sub

  ''' <summary>
  ''' The imputation grids are locked while the operation can no longer be changed; otherwise each
  ''' grid follows its checkbox.
  ''' </summary>
  Protected Overridable Sub HabilitarControlesPorMarcas()
    Select Case ClaseOperacion
      Case BdgClaseOperacion.Planificada
        ' The state comes from cbxEstado rather than CurrentRow, and the test is <>, so any state
        ' other than Planificado, including the -1 fallback for no value, locks the grids.
        If [Global].Nz(cbxEstado.Value, -1) <> BdgEstadoOperacionPlan.Planificado Then
          EnableGrid(GrdOperacionMaterial, False)
          EnableGrid(GrdOperacionCentro, False)
          EnableGrid(GrdOperacionMOD, False)
          EnableGrid(GrdOperacionVarios, False)
          Exit Sub
        End If
      Case BdgClaseOperacion.Real
        If GeneradoDesdeAlbaran() Then
          EnableGrid(GrdOperacionMaterial, False)
          EnableGrid(GrdOperacionCentro, False)
          EnableGrid(GrdOperacionMOD, False)
          EnableGrid(GrdOperacionVarios, False)
          Exit Sub
        End If
    End Select

    If [Global].Nz(ChkImputacionMaterial.Checked, False) Then
      EnableGrid(GrdOperacionMaterial, True)
    Else
      EnableGrid(GrdOperacionMaterial, False)
    End If
    If [Global].Nz(ChkImputacionCentro.Checked, False) Then
      EnableGrid(GrdOperacionCentro, True)
    Else
      EnableGrid(GrdOperacionCentro, False)
    End If
    If [Global].Nz(ChkImputacionMOD.Checked, False) Then
      EnableGrid(GrdOperacionMOD, True)
    Else
      EnableGrid(GrdOperacionMOD, False)
    End If
    VisualizarGrupoOperariosGlobal()
    If [Global].Nz(ChkImputacionVarios.Checked, False) Then
      EnableGrid(GrdOperacionVarios, True)
    Else
      EnableGrid(GrdOperacionVarios, False)
    End If
  End Sub

  Protected Overridable Sub ComprobarOF()
    ' Disabling the order fields does not clear the values they already hold.
    If AdvIDTipoOperacion.SelectedRow() IsNot Nothing AndAlso [Global].Nz(AdvIDTipoOperacion.SelectedRow()("RequiereOF"), False) Then
      AdvIDOrden.Enabled = True
      NtbCantidadOF.Enabled = True
    Else
      AdvIDOrden.Enabled = False
      NtbCantidadOF.Enabled = False
    End If
  End Sub

  Protected Overridable Sub AdvIDOrden_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDOrden.SelectionChanged
    ImportarDatosOF()
  End Sub

  ''' <summary>
  ''' Both the order selection and a changed quantity trigger the import. Each run appends new rows and
  ''' removes none, so repeating it adds the order's lines again.
  ''' </summary>
  Protected Overridable Sub NtbCantidadOF_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbCantidadOF.Validated
    ' Object.Equals compares the values, so re-entering the same quantity (5 before, 5 after) or
    ' leaving both empty imports nothing.
    If Object.Equals(NtbCantidadOF.Value, mCantidadOFEntrada) Then Exit Sub
    ImportarDatosOF()
  End Sub

  ' The quantity the field held when it was entered: leaving it unchanged imports nothing again.
  Private mCantidadOFEntrada As Object

  Private Sub NtbCantidadOF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbCantidadOF.Enter
    ' Stores the value the field held on entry, which the Validated handler compares against.
    mCantidadOFEntrada = NtbCantidadOF.Value
  End Sub

  Protected Overridable Sub ImportarDatosOF()
    ' Both an order and a quantity above zero are needed; otherwise the method adds nothing.
    If [Global].Length(AdvIDOrden.Value) > 0 AndAlso [Global].Nz(NtbCantidadOF.Value, 0) > 0 Then
      Dim IDOrden As Integer = CInt(AdvIDOrden.Value)
      Dim NOrden As String = AdvIDOrden.Text
      Dim Cantidad As Double = CDbl(NtbCantidadOF.Value)
      Dim datos As New DataDatosOfParaOperacion(IDOrden, Cantidad)
      ' The task's result replaces the request object, and its dtDestino and dtOrigen tables drive
      ' the two loops below.
      datos = ExpertisApp.ExecuteTask(Of DataDatosOfParaOperacion, DataDatosOfParaOperacion)(AddressOf BdgGeneral.DatosOfParaOperacion, datos)
      If Not datos.dtDestino Is Nothing Then
        For Each drDestino As DataRow In datos.dtDestino.Rows
          ' Destination lines without a Lote or an IDUbicacion are skipped.
          If [Global].Length(drDestino("Lote")) > 0 AndAlso [Global].Length(drDestino("IDUbicacion")) > 0 Then
            GrdOperacionDestino.MoveToNewRecord()
            GrdOperacionDestino.SetValue("IDDeposito", drDestino("IDUbicacion"))
            GrdOperacionDestino.SetValue("IDArticulo", drDestino("IDArticulo"))
            GrdOperacionDestino.SetValue("DescArticulo", drDestino("DescArticulo"))
            GrdOperacionDestino.SetValue("IDUdMedida", drDestino("IDUdInterna"))
            GrdOperacionDestino.SetValue("Lote", drDestino("Lote"))
            ' Every kept line gets the full quantity that was entered, so three order lines with
            ' 100 produce three rows of 100 each.
            GrdOperacionDestino.SetValue("Cantidad", Cantidad)
            GrdOperacionDestino.SetValue("IDOrden", IDOrden)
            GrdOperacionDestino.SetValue("NOrden", NOrden)
            GrdOperacionDestino.UpdateData()
          End If
        Next
      End If
      If Not datos.dtOrigen Is Nothing Then
        For Each drOrigen As DataRow In datos.dtOrigen.Rows
          ' Origin lines without an IDVino are skipped.
          If Not IsDBNull(drOrigen("IDVino")) Then
            GrdOperacionOrigen.MoveToNewRecord()
            GrdOperacionOrigen.SetValue("IDDeposito", drOrigen("Ubicacion"))
            ' The wine drop-down is loaded for this deposit before VinoOrigenSeleccionado runs, so
            ' the wine is chosen from that deposit's list.
            Dim dtVino As DataTable = ObtenerVinoDeposito(CStr(GrdOperacionOrigen.GetValue("IDDeposito")))
            GrdOperacionOrigen.DropDowns("ArticuloVino").DataSource = dtVino
            Me.VinoOrigenSeleccionado(drOrigen("IDVino"), GrdOperacionOrigen)
            GrdOperacionOrigen.SetValue("Ocupacion", Me.GetOcupacion(drOrigen("IDVino"), GrdOperacionOrigen, Nothing))
            ' Business rules run with the incoming quantity and the cell's current value before
            ' the cell is written, so they still see the old value as the current one.
            GrdOperacionOrigen.InvokeBusinessRules("Cantidad", drOrigen("Cantidad"), GrdOperacionOrigen.GetValue("Cantidad"))
            GrdOperacionOrigen.SetValue("Cantidad", drOrigen("Cantidad"))
            GrdOperacionOrigen.UpdateData()
          End If
        Next
      End If
    End If
  End Sub

  ''' <summary>
  ''' Deposit searches from the origin grid are filtered by the type that
  ''' GetTipoDepositoOrigenPorTipoOperacion returns, with no filter when it returns -1.
  ''' </summary>
  Protected Overridable Sub GrdOperacionOrigen_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GrdOperacionOrigen.AdvSearchSetPredefinedFilter
    Dim TipoDeposito As Integer
    Select Case e.Key
      Case "IDDeposito"
        TipoDeposito = GetTipoDepositoOrigenPorTipoOperacion()
        If TipoDeposito <> -1 Then e.Filter.Add("TipoDeposito", TipoDeposito)
    End Select
  End Sub

  Protected Overridable Sub GrdOperacionOrigen_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdOperacionOrigen.AddingRecord
    AddingRecordOrigenDestino(sender, e)
  End Sub

  ''' <summary>
  ''' A changed deposit is handled by CambioIDDeposito. A changed article or structure regenerates
  ''' the row's imputations only for planned operations, and only when a row is current.
  ''' </summary>
  Protected Overridable Sub GrdOperacionOrigen_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdOperacionOrigen.CellUpdated
    Select Case e.Column.Key
      Case "IDDeposito"
        CambioIDDeposito(sender)
      Case "IDArticulo", "IDEstructura"
        Select Case ClaseOperacion
          Case BdgClaseOperacion.Planificada
            If GrdOperacionOrigen.Row > -1 Then GenerarImputacionesLinea(CType(GrdOperacionOrigen.GetRow().DataRow, DataRowView).Row)
        End Select
    End Select
  End Sub

End Class
