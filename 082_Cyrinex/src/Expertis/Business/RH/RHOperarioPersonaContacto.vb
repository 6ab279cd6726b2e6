' Keeps the contact persons of an operario in tbRHOperarioPersonaContacto and tracks which of them
' is marked Predeterminada. On save, an empty IDPersona is filled first.
' TratarPersonaPredeterminada then compares the row with the stored default for the same
' IDOperario and either moves the flag or keeps it. A business rule on Hijo clears FechaNacHijo
' whenever Hijo is false or null.
Option Compare Text

Imports System.Math

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Expertis.Business.RH
Public Class RHOperarioPersonaContacto
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHOperarioPersonaContacto"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Métodos de Validate"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' IDOperario is the only required field, because the default-contact search depends on it.
        If Length(data("IDOperario")) = 0 Then
            ApplicationService.GenerateError("El Operario relacionado es un dato obligatorio.")
        End If

    End Sub

#End Region

#Region "Métodos de actualización"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
        ' Runs after AsignarValoresVacios, so a new row already has its IDPersona when it is
        ' compared with the stored default.
        updateProcess.AddTask(Of DataRow)(AddressOf TratarPersonaPredeterminada)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDPersona")) = 0 Then data("IDPersona") = AdminData.GetAutoNumeric()
        End If
    End Sub

    <Task()> Public Shared Sub TratarPersonaPredeterminada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            Dim dtResult As DataTable
            Dim FT As New Filter
            FT.Add(New StringFilterItem("IDOperario", data("IDOperario")))
            FT.Add(New BooleanFilterItem("Predeterminada", True))
            ' Reads the stored default contacts of this operario; the row being saved appears here
            ' only in its stored state, without its pending edits.
            dtResult = New RHOperarioPersonaContacto().Filter(FT)

            If dtResult Is Nothing OrElse dtResult.Rows.Count = 0 Then
                ' With no stored default, the row being saved becomes the default, whatever value
                ' it carried.
                data("Predeterminada") = True
            Else
                'Si se marca alguna no predeterminada
                If Length(data("Predeterminada")) = 0 Then
                    data("Predeterminada") = False
                End If
                If CType(data("Predeterminada"), Boolean) Then
                    ' Marking another contact demotes the stored default. For example, if contact
                    ' 7 is marked while contact 3 is stored as default, contact 3 is cleared and
                    ' saved. If the stored default is this same row, nothing is written, and only
                    ' the first stored default is demoted.
                    If data("IDPersona") <> dtResult.Rows(0)("IDPersona") Then
                        dtResult.Rows(0)("Predeterminada") = False
                        BusinessHelper.UpdateTable(dtResult)
                    End If
                Else
                    'Si esta marcado no se permite poner a falso
                    If data.RowState = DataRowState.Modified AndAlso data("Predeterminada") <> data("Predeterminada", DataRowVersion.Original) Then
                        data("Predeterminada") = True
                    End If
                End If
            End If

        End If
    End Sub

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim rules As New Engine.BE.BusinessRules()

        ' Ties the Hijo field to InicializarFechaNacimientoHijo, which runs when Hijo changes.
        rules.Add("Hijo", AddressOf InicializarFechaNacimientoHijo)

        Return rules
    End Function

    <Task()> Public Shared Sub InicializarFechaNacimientoHijo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Nz makes a null Hijo count as False, so both empty and false values clear FechaNacHijo.
        If Not Nz(data.Value, False) Then
            data.Current("FechaNacHijo") = DBNull.Value
        End If
    End Sub

#End Region


End Class
End Namespace
