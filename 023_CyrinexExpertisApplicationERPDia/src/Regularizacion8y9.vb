' Lets the user pick a fiscal year and date and run the Regularizacion business task, which
' returns a DataTable shown in the grid. A second action posts that table through
' AsientoRegularizacionGrupos8y9, after ComprobarCContablesDestino has validated the destination
' accounts. Posting is enabled only after a calculation has filled the grid, and the year combo
' stays locked in between, so the posted year is the one that was calculated. mintDigitosAuxiliar
' is reloaded on every year change and later used when account codes are edited. Option Compare
' Text makes the Select Case column-key matches below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Financiero.Regularizacion8y9
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Consolidacion


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class Regularizacion8y9
  Inherits CIMntoBase

#Region " Windows Form Designer generated code "

  ''' <summary>
  ''' The grid is filled by the calculation action rather than by a user query, so the query and
  ''' clear-filter commands are hidden here. LoadFormData still clicks ExecuteQuery from code.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

    Me.ExecuteQuery.Visible = Janus.Windows.UI.InheritableBoolean.False
    Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.False
  End Sub

#End Region

#Region " Form Actions "

  Private Sub LoadFormActions()

    Me.FormActions.Add("Cálculo Regularización", New ActionProcedure(AddressOf AccionRegularizacion))

    ' These action names must match the command keys looked up in EnabledAccionContabilizar, or
    ' that lookup fails.
    Me.FormActions.Add("Contabilizar Regularización", New ActionProcedure(AddressOf AccionContabilizacion))
  End Sub
  ''' <summary>
  ''' Runs after LoadFormData, so the year filter is already in place. Setting the year here raises
  ''' ValueChanged, which loads the digit count. The date falls back to today when there are no
  ''' params or "Fecha" is empty.
  ''' </summary>
  Private Sub LoadFormParams()
    If Not Me.Params Is Nothing Then
      Me.cmbEjercicio.Value = Me.Params("IDEjercicio")
    End If

    If Me.Params Is Nothing OrElse Length(Me.Params("Fecha")) = 0 Then
      Me.cmbFecha.Value = Today
    Else
      Me.cmbFecha.Value = Me.Params("Fecha")
    End If
  End Sub

  Private Sub LoadERPData()
  End Sub

  Private Sub LoadFormData()
    Dim flt As New Filter
    ' Only years flagged VisibleDiario can be chosen.
    flt.Add(New BooleanFilterItem("VisibleDiario", True))
    Me.cmbEjercicio.Filter = flt

    ' Ejecutamos la query
    Me.ExecuteQuery.InvokeOnClick()
  End Sub

  ''' <summary>
  ''' Posting is enabled only when asked for and the grid holds at least one row. The cast assumes
  ''' the DataSource is a DataTable.
  ''' </summary>
  Private Sub EnabledAccionContabilizar(ByVal blnEnabled As Boolean)
    If blnEnabled AndAlso Not Me.Grid.DataSource Is Nothing AndAlso CType(Me.Grid.DataSource, DataTable).Rows.Count > 0 Then
      Me.Toolbar.Commands("ExecuteActions").Commands("Contabilizar Regularización").Enabled = Janus.Windows.UI.InheritableBoolean.True
    Else
      Me.Toolbar.Commands("ExecuteActions").Commands("Contabilizar Regularización").Enabled = Janus.Windows.UI.InheritableBoolean.False
    End If
  End Sub

  ''' <summary>
  ''' Only the year is locked; the date stays editable between calculation and posting.
  ''' </summary>
  Private Sub EnabledControls(ByVal blnEnabled As Boolean)
    Me.cmbEjercicio.Enabled = blnEnabled
  End Sub

  Private Sub AccionRegularizacion()
    If Length(Me.cmbEjercicio.Value) > 0 Then
      Dim blnContinuar As Boolean = True
      ' Recalculating replaces the grid contents, so the user must confirm when rows already
      ' exist.
      If Me.Grid.RowCount > 0 Then
        blnContinuar = (ExpertisApp.GenerateMessage("Con esta acción perderá los datos calculados en la última regularización.¿Continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes)
      End If
      If blnContinuar Then
        Me.Cursor = Cursors.WaitCursor
        Dim oDR As New DataRegularizacion

        oDR.IDEjercicio = Me.cmbEjercicio.Value

        oDR.Fecha = Me.cmbFecha.Value

        Me.Grid.DataSource = ExpertisApp.ExecuteTask(Of DataRegularizacion, DataTable)(AddressOf Cyrinex.Expertis.Business.Financiero.Regularizacion8y9.Regularizacion, oDR)
        Me.Cursor = Cursors.Default
        ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Locking the year after calculating keeps the grid rows and the posted year consistent.
        Me.EnabledAccionContabilizar(True)
        EnabledControls(False)
      End If
    Else
      If Length(Me.cmbEjercicio.Value) = 0 Then
        ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Me.cmbEjercicio.Focus()
      End If
    End If
    ' Restores the cursor on every path, including the missing-year branch.
    Me.Cursor = Cursors.Default

  End Sub

  Private Sub AccionContabilizacion()
    Dim oBE As DataTable
    If Length(Me.cmbEjercicio.Value) > 0 Then
      ' Works on a copy so that the RowFilter set below does not change what the grid displays.
      oBE = Me.Grid.DataSource.copy
      If oBE Is Nothing OrElse oBE.Rows.Count = 0 Then
        ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Else
        Dim f As New Filter
        Dim blnCancelar As Boolean
        ' Counts rows whose SaldosInicialesA equals 0. If any exist, the user may cancel before
        ' posting.
        f.Add(New NumberFilterItem("SaldosInicialesA", 0))
        oBE.DefaultView.RowFilter = f.Compose(New AdoFilterComposer)
        If oBE.DefaultView.Count > 0 Then
          blnCancelar = (ExpertisApp.GenerateMessage("Los registros con Saldos Iniciales y Finales a 0 no se Contabilizarán. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No)
        End If
        If Not blnCancelar Then
          Dim oDCCD As New DataComprobarCContablesDestino(Me.cmbEjercicio.Value, oBE)
          ' The check returns an object carrying OK and MensajeError. On failure only the message
          ' is shown and nothing is posted.
          oDCCD = ComprobarCContablesDestino(oDCCD)
          If oDCCD.OK Then
            Dim odDAR As New Cyrinex.Expertis.Business.Financiero.DiarioContable.DataAsientoRegularizacion8y9(Me.cmbEjercicio.Value, oBE, Me.cmbFecha.Value)
            ' Returns the number of entries created. Completion is reported only when it is above
            ' zero.
            Dim intNAsientos As Integer = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.DiarioContable.DataAsientoRegularizacion8y9, Integer)(AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.AsientoRegularizacionGrupos8y9, odDAR)
            EnabledControls(True)
            If intNAsientos > 0 Then
              ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
          Else
            ExpertisApp.GenerateMessage(oDCCD.MensajeError, MessageBoxButtons.OK, MessageBoxIcon.Information)
          End If
        End If
        ' Posting is disabled after every attempt, including a cancel or a failed check, so a new
        ' calculation is needed before posting again. On those paths the year combo stays locked.
        EnabledAccionContabilizar(False)
      End If
    Else
      EnabledControls(True)
      ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Me.cmbEjercicio.Focus()
    End If
  End Sub
#End Region

#Region " Form Events "

  ''' <summary>
  ''' Actions are registered before the data and parameters are loaded. Posting starts disabled
  ''' until a calculation fills the grid.
  ''' </summary>
  Private Sub Regularizacion8y9_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Not Me.DesignMode Then
      Me.LoadFormActions()
      Me.LoadERPData()
      Me.LoadFormData()
      Me.LoadFormParams()
      Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
      Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
      Me.EnabledAccionContabilizar(False)
      Me.EnabledControls(True)
    End If
  End Sub

#End Region

#Region " Grid Events "

  ''' <summary>
  ''' Auxiliary digit count for the selected year, used by Grid_UpdatingCell when normalizing
  ''' account codes.
  ''' </summary>
  Private mintDigitosAuxiliar As Integer
  Private Sub cmbEjercicio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEjercicio.ValueChanged
    mintDigitosAuxiliar = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, Me.cmbEjercicio.Value)
    ' Keeps the grid's IDEjercicio default in line with the selected year.
    Me.SettingDefaultValues()
  End Sub
  Private Sub SettingDefaultValues()
    With Me.Grid
      .Columns("IDEjercicio").DefaultValue = Me.cmbEjercicio.Value
    End With
  End Sub
  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

    With Me.Grid

      ' When .Row is -1, both account columns get an ellipsis button without direct typing, and
      ' the title columns are read-only. On other rows only IDCCDestino gets the ellipsis, and
      ' editing of every other column is cancelled.
      If .Row = -1 Then
        Select Case e.Column.Key
          Case "IDCCOrigen", "IDCCDestino"

            .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.NoEdit
            .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
          Case "TituloOrigen", "TituloDestino"
            .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.NoEdit

        End Select
      Else
        Select Case e.Column.Key
          Case "IDCCDestino"
            .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.NoEdit
            .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis

          Case "SaldosInicialesA"
            e.Cancel = True
          Case Else
            e.Cancel = True
            .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        End Select
      End If
    End With
  End Sub
  Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
    With Me.Grid

      Select Case e.Key
        ' Searches on the account columns are limited to accounts of the selected year.
        Case "IDCCOrigen", "IDCCDestino"
          e.Filter.Clear()
          e.Filter.Add(New StringFilterItem("IDEjercicio", Me.cmbEjercicio.Value))

      End Select
    End With
  End Sub
  Private Sub Grid_AddingRecord_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord, Grid.UpdatingRecord
    With Me.Grid
      ' Both adding and updating require the origin and destination account codes to be present.
      e.Cancel = (Length(.Value("IDCCOrigen")) = 0 Or Length(.Value("IDCCDestino")) = 0)
      If e.Cancel Then ExpertisApp.GenerateMessage("Las Cuentas Contables de Origen y Destino son obligatorias", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End With
  End Sub
  Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
    Select Case e.Column.Key
      Case "IDCCOrigen", "IDCCDestino"
        ' Nz turns a null cell into an empty string before PuntoPorCero rewrites the code, using
        ' the digit count and the year loaded on the last year change.
        e.Value = PuntoPorCero(Nz(e.Value, String.Empty), mintDigitosAuxiliar, Me.cmbEjercicio.Value & String.Empty)
    End Select
  End Sub

#End Region

End Class
End Namespace
