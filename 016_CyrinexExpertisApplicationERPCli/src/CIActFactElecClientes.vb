' Lists customers within an inclusive ID range whose electronic invoice permission equals the
' value chosen in the combo, and lets the user set that permission in bulk on checked rows. On
' load, the combo and the grid's FacturaElectronica dropdown are filled from the same enum view,
' and four form actions are registered. Each action passes a fixed permission to one shared
' routine. That routine asks for confirmation, runs Cliente.CambiarPermisos as a task, then
' unchecks all rows and re-runs the query.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessConnection
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Public Class CIActFactElecClientes


  Private Sub LoadCmbPermisos()
    Grid.Columns("FacturaElectronica").DropDown.SetDataBinding(EnumData.EnumView("enumPermisoFactElec"), Nothing)
    Me.CmbPermisosFact.DataSource = EnumData.EnumView("enumPermisoFactElec")
    ' The combo starts at PermisoAmbos, and QueryExecuting filters on it, so the first query only
    ' shows customers with both permissions.
    CmbPermisosFact.Value = enumPermisoFactElec.PermisoAmbos
  End Sub

  Private Sub LoadFormActions()
    FormActions.Add("Actualizar a: Permiso Generar PDF.", AddressOf AccionActualizarPermisoPDF)
    FormActions.Add("Actualizar a: Permisos Generar Facturae.", AddressOf AccionActualizarPermisoFacturae)
    FormActions.Add("Actualizar a: Permiso Ambos Ficheros.", AddressOf AccionActualizarPermisoAmbos)
    FormActions.Add("Actualizar a: Ningún Permiso.", AddressOf AccionActualizarPermisoNinguno)
  End Sub

  Private Sub AccionActualizarPermisoPDF()
    AccionCambiarPermisos(enumPermisoFactElec.PermisoPDF)
  End Sub

  Private Sub AccionActualizarPermisoFacturae()
    AccionCambiarPermisos(enumPermisoFactElec.PermisoFacturae)
  End Sub

  Private Sub AccionActualizarPermisoAmbos()
    AccionCambiarPermisos(enumPermisoFactElec.PermisoAmbos)
  End Sub

  Private Sub AccionActualizarPermisoNinguno()
    AccionCambiarPermisos(enumPermisoFactElec.PermisoNinguno)
  End Sub

  Private Sub AccionCambiarPermisos(ByVal Permiso As enumPermisoFactElec)
    Dim dtChecked As DataTable = Grid.CheckedRecords
    ' An empty or missing checked set goes to the warning branch, so the task never runs with no
    ' rows.
    If Not dtChecked Is Nothing AndAlso dtChecked.Rows.Count > 0 Then
      If ExpertisApp.GenerateMessage("¿Desea cambiar el permiso de los registros seleccionados a: |?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, RecuperarDescripcionEnumerado("enumpermisoFactElec", Permiso)) = Windows.Forms.DialogResult.Yes Then
        Dim params As New Cliente.StCambioPermisos(CheckedRecords, Permiso)
        ExpertisApp.ExecuteTask(Of Cliente.StCambioPermisos)(AddressOf Cliente.CambiarPermisos, params)
        ExpertisApp.GenerateMessage("Proceso completado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Unchecking and re-executing reloads the grid, so updated rows drop out when their new
        ' permission no longer matches the combo filter.
        Me.UnCheckAllRecords()
        Me.Execute()
      End If
    Else
      ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End If
  End Sub

  Private Sub CIActFactElecClientes_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
    ' Restores the same default permission as on load.
    CmbPermisosFact.Value = enumPermisoFactElec.PermisoAmbos
  End Sub

  Private Sub CIActFactElecClientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadCmbPermisos()
    LoadFormActions()
  End Sub

  Private Sub CIActFactElecClientes_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
    ' Both bounds are inclusive. For example, Desde 100 and Hasta 200 keeps IDs 100 through 200.
    e.Filter.Add("IDCliente", FilterOperator.GreaterThanOrEqual, AdvClienteDesde.Value)
    e.Filter.Add("IDCliente", FilterOperator.LessThanOrEqual, AdvClienteHasta.Value)
    e.Filter.Add("FacturaElectronica", FilterOperator.Equal, CmbPermisosFact.Value)
  End Sub

End Class
