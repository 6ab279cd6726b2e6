' Validates rows for the business entity whose table name the constructor passes to the base
' helper. Each row must have a non-empty IDResultado and DescResultado. A newly added row is also
' rejected when a record with the same IDResultado already exists. Failures are reported through
' ApplicationService.GenerateError.
Option Compare Text
Option Strict Off

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

#End Region

Namespace Expertis.Business.RH
  Public Class RHEncuestaResultado
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbRHEncuestaResultado"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterValidateTasks(validateProcess)
      ' Both checks run on every validation. The key check below only applies to inserts.
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      ' A zero length counts as missing, so an empty code is rejected.
      If Length(data("IDResultado")) = 0 Then
        ApplicationService.GenerateError("El Código es un dato obligatorio.")
      End If
      If Length(data("DescResultado")) = 0 Then
        ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
      End If
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
      ' Only new rows are checked, since existing rows keep the key they were saved with.
      If data.RowState = DataRowState.Added Then
        Dim dtPK As DataTable
        ' A new helper instance is created because this method is Shared and has no instance of
        ' its own to query with.
        Dim resultado As New RHEncuestaResultado
        dtPK = resultado.SelOnPrimaryKey(data("IDResultado"))
        ' A Nothing result is treated like an empty table, so only a matching row raises the
        ' duplicate error.
        If Not dtPK Is Nothing AndAlso dtPK.Rows.Count > 0 Then
          ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
        End If
      End If
    End Sub

  End Class
End Namespace
