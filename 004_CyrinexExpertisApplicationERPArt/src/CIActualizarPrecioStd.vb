' Lists articles filtered by article, type and family, and lets the user check rows and update
' their standard price as of a chosen date. The toolbar action runs the update. The grid action
' opens the article form for the current row. The update first validates the date and the
' selection. It then stops if any imputation with TipoOrigen 0 exists on or after that date. Only
' after the user confirms does it pass the checked rows and the date to
' Articulo.ActualizarPrecioEstandar.
Option Compare Text
Option Explicit On
Option Strict Off

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio

Public Class CIActualizarPrecioStd
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

  ''' <summary>
  ''' These captions are also the keys that register the toolbar and grid actions in the Load
  ''' handler.
  ''' </summary>
  Private cnACCION_ACTUALIZAR_PRECIO As String = "Actualizar Precio Estándar"
  Private cnACCION_ABRIR_ARTICULO As String = "Abrir Artículo"

#Region " CIMnto"
  Private Sub CIActualizarCosteStd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Skips action registration while the form is hosted in the designer.
    If Not Me.DesignMode Then
      Me.LoadToolBarActions()
      Me.LoadGridActions()
    End If
  End Sub
  Private Sub LoadToolBarActions()
    Me.FormActions.Add(Me.cnACCION_ACTUALIZAR_PRECIO, AddressOf Me.AccionActualizarPrecioEstandar)
  End Sub
  Private Sub LoadGridActions()
    Me.Grid.Actions.Add(Me.cnACCION_ABRIR_ARTICULO, AddressOf Me.AbrirArticulo)
  End Sub

  Private Sub AccionActualizarPrecioEstandar()
    ' Nz turns an empty date into Date.MinValue, so an empty value and MinValue are both rejected.
    If Nz(Me.cbxFecha.Value, Date.MinValue) = Date.MinValue Then
      ExpertisApp.GenerateMessage("Debe indicar la Fecha de Actualización.")
      Exit Sub
    End If
    If Me.Grid.DataSource Is Nothing OrElse (Me.Grid.CheckedRecordsCount <= 0) Then
      ExpertisApp.GenerateMessage("Debe seleccionar los artículos a actualizar.")
      Exit Sub
    End If

    ' Selects imputations with TipoOrigen 0 dated on or after the chosen date; "TOP 1" fetches at
    ' most one row, since only existence matters.
    Dim filtro As New Filter
    filtro.Add(New NumberFilterItem("TipoOrigen", 0))
    filtro.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, Me.cbxFecha.Value))
    Dim dtBuscaRentabilidad As DataTable = (New Cyrinex.Expertis.Engine.BE.DataEngine).Filter("tbPartidaImputacion", _
        filtro, "TOP 1 *")
    If dtBuscaRentabilidad.Rows.Count > 0 Then
      ExpertisApp.GenerateMessage("Existen imputaciones de Rentabilidad posteriores. Se cancelará el proceso.")
      Exit Sub
    Else
      If ExpertisApp.GenerateMessage("Se procederá a la Actualización del Precio Estandar de los artículos seleccionados." & _
          " ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

        ' Takes the checked rows before UnCheckAllRecords clears the selection.
        Dim dtArticulos As DataTable = Me.Grid.CheckedRecords

        Me.Cursor = Cursors.WaitCursor

        Dim dFecha As Date = cbxFecha.Value
        Dim data As New Articulo.DataActualizarPrecioEstandar(dtArticulos, dFecha)
        ExpertisApp.ExecuteTask(Of Articulo.DataActualizarPrecioEstandar)(AddressOf Articulo.ActualizarPrecioEstandar, data)

        Me.Cursor = Cursors.Default

        ' Clears the checks and calls Execute after the task, so the selection does not carry
        ' over.
        Me.UnCheckAllRecords()
        Me.Execute()
        ExpertisApp.GenerateMessage("Proceso finalizado.")
      End If
    End If
  End Sub

  Private Sub AbrirArticulo()
    If Len(Me.Grid.Value("IDArticulo")) > 0 Then
      Dim mfrmName As String = "MARTICULO"
      ' Closes an already open article form so it reopens filtered on this row's IDArticulo.
      If ExpertisApp.IsFormOpen(mfrmName) Then
        ExpertisApp.CloseForm(mfrmName)
      End If
      ExpertisApp.OpenForm(mfrmName, New StringFilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.Value("IDArticulo")))
    End If
  End Sub

  Private Sub CIActualizarCosteStd_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    ' Builds the grid query from the three search boxes.
    e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
    e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value, FilterType.String)
    e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Value, FilterType.String)
  End Sub

#End Region

  ''' <summary>
  ''' Narrows the article search to the type and family already chosen, applying each only when it
  ''' is non-empty.
  ''' </summary>
  Private Sub AdvArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvArticulo.SetPredefinedFilter
    If Length(Me.AdvTipo.Value) > 0 Then
      e.Filter.Add(New StringFilterItem("IDTipo", Me.AdvTipo.Value))
    End If
    If Length(Me.AdvFamilia.Value) > 0 Then
      e.Filter.Add(New StringFilterItem("IDFamilia", Me.AdvFamilia.Value))
    End If
  End Sub

  ''' <summary>
  ''' Narrows the family search to the chosen type when one is set.
  ''' </summary>
  Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
    If Length(Me.AdvTipo.Value) > 0 Then
      e.Filter.Add(New StringFilterItem("IDTipo", Me.AdvTipo.Value))
    End If
  End Sub

End Class
