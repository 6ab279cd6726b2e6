Option Compare Text

#Region "Imports"

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX

#End Region

Public Class FrmMntoTareasPredefinidas
  Inherits FormBase

#Region "Comandos básicos"

#Region "Métodos de inicialización"

  ''' <summary>
  ''' Blocks until the dialog closes and returns its result; the type code and description fill the
  ''' text boxes, and the type code also filters the header grid.
  ''' </summary>
  Public Function LoadTareasPredefinidas(ByVal StrTipoTarea As String, ByVal StrDescTarea As String, ByVal IDOficio As String) As DialogResult
    TxtTipoTarea.Text = StrTipoTarea

    'Cabecera
    TxtDescTipoTarea.Text = StrDescTarea
    Dim Flt As New Filter()
    Flt.Add("IDTipoTarea", FilterOperator.Equal, StrTipoTarea, FilterType.String)
    Me.GridCabecera.ReQuery(Flt)

    ' New header rows inherit the type and trade passed in, so they stay inside the filtered set.
    Me.GridCabecera.Columns("IDTipoTarea").DefaultValue = StrTipoTarea
    Me.GridCabecera.Columns("IDOficio").DefaultValue = IDOficio

    ' Value lists for the period unit and both planned-date columns come from named enumerations.
    EnumData.PopulateValueList("enumcpPeriodo", Me.GridCabecera.Columns("Unidad"))
    EnumData.PopulateValueList("EnumFechasObraTrabajo", Me.GridCabecera.Columns("FechaInicioPrev"))
    EnumData.PopulateValueList("EnumFechasObraTrabajo", Me.GridCabecera.Columns("FechaFinPrev"))

    Return Me.ShowDialog()

  End Function

  Private Sub CargarTiposObras()
    ' Work types are editable only for a task that already has an ID and is not flagged for every
    ' work type.
    If Length(Me.GridCabecera.GetValue("IDTareaPredefinida")) > 0 AndAlso Not Me.GridCabecera.GetValue("TodoTipo") Then
      Dim Flt As New Filter
      Flt.Add("IDTareaPredefinida", FilterOperator.Equal, Me.GridCabecera.GetValue("IDTareaPredefinida"), FilterType.String)
      Me.GridTiposObras.ReQuery(Flt) ' En teoria tiene que devolver 0 registros
      ' Rows added in the lower grid are tied to the selected task.
      Me.GridTiposObras.Columns("IDTareaPredefinida").DefaultValue = Me.GridCabecera.GetValue("IDTareaPredefinida")
      Me.GridTiposObras.AllowAddNew = InheritableBoolean.True
      Me.GridTiposObras.AllowEdit = InheritableBoolean.True
      Me.GridTiposObras.AllowDelete = InheritableBoolean.True
    Else
      Me.GridTiposObras.DataSource = Nothing
      Me.GridTiposObras.AllowAddNew = InheritableBoolean.False
      Me.GridTiposObras.AllowEdit = InheritableBoolean.False
      Me.GridTiposObras.AllowDelete = InheritableBoolean.False
    End If
  End Sub

#End Region

#End Region

  Private Sub GridCabecera_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridCabecera.AdvSearchSetPredefinedFilter
    Select Case e.Key
      Case "IDOperario"
        ' An advanced search on IDOperario is limited to the current row's trade; with no trade it
        ' is left unfiltered.
        If Length(Me.GridCabecera.Value("IDOficio")) > 0 Then
          e.Filter.Add(New StringFilterItem("IDOficio", Me.GridCabecera.Value("IDOficio")))
        End If
    End Select
  End Sub

  Private Sub GridCabecera_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridCabecera.SelectionChanged
    CargarTiposObras()
  End Sub

  Private Sub GridCabecera_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridCabecera.Click
    ' Only a click on a cell of the Texto column opens the text editor; concatenating String.Empty
    ' turns a null value into an empty string.
    Dim GridArea As Janus.Windows.GridEX.GridArea = GridCabecera.HitTest()
    Dim ColSelected As Janus.Windows.GridEX.GridEXColumn
    If GridArea = Janus.Windows.GridEX.GridArea.Cell Then
      ColSelected = GridCabecera.ColumnFromPoint()
      If Not IsNothing(ColSelected) Then
        Select Case ColSelected.Key
          Case "Texto"
            Dim FrmTexto As New FormularioTexto
            FrmTexto.Texto = GridCabecera.GetValue("Texto") & String.Empty
            FrmTexto.SoloLectura = False
            If FrmTexto.ShowDialog() = DialogResult.OK Then
              GridCabecera.SetValue("Texto", FrmTexto.Texto & String.Empty)
            End If
        End Select
      End If
    End If
  End Sub

  Private Sub GridCabecera_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCabecera.AddingRecord
    ' The new task's ID comes from a business call before the row exists, so the lower grid can
    ' link to it at once.
    Dim IDTareaPredefinida As Integer = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf TareaPredefinida.GetIDTareaPredefinida, New Object())
    Me.GridCabecera.SetValue("IDTareaPredefinida", IDTareaPredefinida)
  End Sub

  Private Sub GridCabecera_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridCabecera.CellUpdated
    If e.Column.Key = "TodoTipo" Then
      ' Unchecked: the stashed table is reused only if it has rows and belongs to this same task;
      ' otherwise the task's rows are queried again.
      If Not Me.GridCabecera.GetValue("TodoTipo") Then
        'True
        If Not Me.MDtTiposObras Is Nothing AndAlso Me.MDtTiposObras.Rows.Count > 0 _
          AndAlso Object.Equals(Me.MIDTareaTiposObras, Me.GridCabecera.GetValue("IDTareaPredefinida")) Then
          Me.GridTiposObras.DataSource = Me.MDtTiposObras
          ' Clearing the stash stops BtnAceptar_Click from deleting rows that are back in use.
          Me.MDtTiposObras = Nothing
        Else
          Dim Flt As New Filter
          Flt.Add("IDTareaPredefinida", FilterOperator.Equal, Me.GridCabecera.GetValue("IDTareaPredefinida"), FilterType.String)
          Me.GridTiposObras.ReQuery(Flt)
        End If
        Me.GridTiposObras.AllowAddNew = InheritableBoolean.True
        Me.GridTiposObras.AllowEdit = InheritableBoolean.True
        Me.GridTiposObras.AllowDelete = InheritableBoolean.True
      Else
        'False
        Me.MDtTiposObras = CType(Me.GridTiposObras.DataSource, DataTable)
        Me.MIDTareaTiposObras = Me.GridCabecera.GetValue("IDTareaPredefinida")
        Me.GridTiposObras.DataSource = Nothing
        Me.GridTiposObras.AllowAddNew = InheritableBoolean.False
        Me.GridTiposObras.AllowEdit = InheritableBoolean.False
        Me.GridTiposObras.AllowDelete = InheritableBoolean.False
      End If
    End If
  End Sub

  Private Sub GridTiposObras_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridTiposObras.GotFocus
    If Me.GridTiposObras.DataSource Is Nothing Then CargarTiposObras()
  End Sub

  Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAceptar.Click
    Dim DtTareaPredefinida As DataTable, BT As TareaPredefinida
    DtTareaPredefinida = CType(Me.GridCabecera.DataSource, DataTable)

    ' Nothing is saved when the header grid has no table or no rows.
    If Not DtTareaPredefinida Is Nothing AndAlso DtTareaPredefinida.Rows.Count > 0 Then
      BT = New TareaPredefinida
      BT.Update(DtTareaPredefinida)

      Dim DtTareaTipoObra As DataTable, BT2 As TareaTipoObra
      DtTareaTipoObra = CType(Me.GridTiposObras.DataSource, DataTable)
      If Not DtTareaTipoObra Is Nothing AndAlso DtTareaTipoObra.Rows.Count > 0 Then
        BT2 = New TareaTipoObra
        BT2.Update(DtTareaTipoObra)
      End If
      ' Rows still stashed belong to a task switched to all work types, so they are deleted.
      If Not Me.MDtTiposObras Is Nothing AndAlso Me.MDtTiposObras.Rows.Count > 0 Then
        Dim BT3 As New TareaTipoObra
        BT3.Delete(MDtTiposObras)
      End If
    End If
  End Sub

#Region " Declaraciones "
  Private MDtTiposObras As DataTable
  Private MIDTareaTiposObras As Object

#End Region

End Class
