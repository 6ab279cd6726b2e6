' Validates rows of the tbMaestroContacto entity before they are saved. The constructor binds the
' BusinessHelper base to that entity name. RegisterValidateTasks then appends three checks after
' the base tasks: a description on every row, and for new rows only, an identifier that is present
' and not already stored.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports BusinessProcesses = Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global

Public Class Contacto
	Inherits BusinessHelper

#Region "Constantes"

  Private Const cnEntidad As String = "tbMaestroContacto"

#End Region

	Public Sub New()
		MyBase.New(cnEntidad)
	End Sub


	Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
		MyBase.RegisterValidateTasks(validateProcess)
		' Runs for every row state, so an edit that clears the description is rejected as well as
		' a new row without one.
		validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescContacto)
		validateProcess.AddTask(Of DataRow)(AddressOf ValidarContacto) 
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
	End Sub

  <TaskAttribute()> Public Shared Sub ValidarDescContacto(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    If Length(data("DescContacto")) = 0 Then ApplicationService.GenerateError("La descripción es un dato obligatorio.")
  End Sub

  <TaskAttribute()> Public Shared Sub ValidarContacto(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    If data.RowState = DataRowState.Added Then
      If Length(data("IDContacto")) = 0 Then ApplicationService.GenerateError("El Contacto es un dato obligatorio")
	End If
  End Sub

  <TaskAttribute()> Public Shared Sub ValidarClaveDuplicada(ByVal data As Data.DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
    ' Limited to added rows because a modified row's own key is already stored and the lookup
    ' would find it.
    If data.RowState = DataRowState.Added Then
      Dim Contacto As New Contacto
      ' A fresh helper reads by key. Any returned row means the identifier is taken, e.g. adding a
      ' contact whose IDContacto exists yields one row and the error.
      Dim dt As DataTable = Contacto.SelOnPrimaryKey(data("IDContacto"))
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
        ApplicationService.GenerateError("El Contacto introducido ya existe")
      End If
    End If
  End Sub

End Class
