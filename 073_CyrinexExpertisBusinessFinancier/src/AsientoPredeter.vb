' Validates rows of the tbMaestroAsientoPredeter entity before they are stored. The constructor
' binds the helper to that entity. The validate process runs the base tasks first and then three
' row checks in the order they are registered. The identifier is required on new rows and the
' description on new or modified rows. A new row is also rejected when a stored record already has
' the same IDTipoAsiento.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class AsientoPredeter
  Inherits BusinessHelper

  ''' <summary>
  ''' Entity name given to the base constructor. Every AsientoPredeter instance, including the one
  ''' built inside ValidarRegistroExistente, works against it.
  ''' </summary>
  Private Const cnEntidad As String = "tbMaestroAsientoPredeter"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)
    ' Added after the base tasks, so these three checks run last and in this order.
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarIdentificadorObligatorio)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescripcionObligatoria)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
  End Sub

  <Task()> Public Shared Sub ValidarIdentificadorObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
    ' Checked only on Added rows, so a modified row with an empty IDTipoAsiento passes this task.
    If data.RowState = DataRowState.Added AndAlso Length(data("IDTipoAsiento")) = 0 Then
      ApplicationService.GenerateError("El Identificador es obligatorio.")
    End If
  End Sub

  <Task()> Public Shared Sub ValidarDescripcionObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)
    ' Deleted and unchanged rows skip the description check.
    If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
      If Length(data("DescTipoAsiento")) = 0 Then
        ApplicationService.GenerateError("La descripción es obligatoria.")
      End If
    End If
  End Sub

  <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added Then
      ' A fresh helper reads the stored data. For a new row whose IDTipoAsiento already exists,
      ' SelOnPrimaryKey returns one row and the error is raised.
      Dim asientoPre As New AsientoPredeter()
      Dim tbAsientos As DataTable = asientoPre.SelOnPrimaryKey(data("IDTipoAsiento"))
      ' Nothing or an empty table both mean the identifier is free.
      If tbAsientos IsNot Nothing AndAlso tbAsientos.Rows.Count > 0 Then
        ApplicationService.GenerateError("El Tipo de Asiento introducido ya existe.")
      End If
    End If
  End Sub

End Class
