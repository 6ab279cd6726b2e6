' Business object for an operator's study records. Validation requires an operator. On update, new
' rows first receive an autonumber IdOpEstudio, and then the MayorNivel flag is kept on a single
' record per operator. The flag task reads the operator's stored records. When the current row
' claims the flag, it clears the flag on the previously flagged record and saves that record
' immediately through UpdateTable.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
  <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
  Public Class RHOperarioEstudios

    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHOperarioEstudios"
    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub
#Region "Implementación"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If Length(data("IDOperario")) = 0 Then
        ApplicationService.GenerateError("El operario relacionado es un dato obligatorio.")
      End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
      ' Registered after the identifier task, so the IdOpEstudio comparison in TratarMayorNivel
      ' sees the value already assigned to a new row.
      updateProcess.AddTask(Of DataRow)(AddressOf TratarMayorNivel)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Then
        If Length(data("IdOpEstudio")) = 0 Then
          data("IdOpEstudio") = AdminData.GetAutoNumeric()
        End If
      End If
    End Sub

    <Task()> Public Shared Sub TratarMayorNivel(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
        Dim objFilter As New Filter
        Dim dt As DataTable
        objFilter.Add(New StringFilterItem("IdOperario", data("IdOperario")))
        objFilter.Add(New BooleanFilterItem("MayorNivel", True))
        dt = New RHOperarioEstudios().Filter(objFilter)
        ' No stored record of this operator has the flag, so the current row takes it. The
        ' operator's first study is an example.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
          data("MayorNivel") = True
        Else
          ' An empty flag is normalised to False so the CBool test below cannot fail on a null
          ' value.
          If Length(data("MayorNivel")) = 0 Then
            data("MayorNivel") = False
          End If
          If CBool(data("MayorNivel")) = True Then
            ' Only the first flagged row is examined. If it is this same record, nothing is saved.
            If data("IdOpEstudio") <> dt.Rows(0)("IdOpEstudio") Then
              dt.Rows(0)("MayorNivel") = False
              UpdateTable(dt)
            End If
          ElseIf data.RowState = DataRowState.Modified AndAlso data("MayorNivel") <> data("MayorNivel", DataRowVersion.Original) Then
            data("MayorNivel") = True
          End If
        End If
      End If
    End Sub

#End Region
  End Class


End Namespace
