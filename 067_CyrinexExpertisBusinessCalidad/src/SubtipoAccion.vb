' Business object for action subtypes: it adds a mandatory-field check to the inherited validation
' process and fills a missing identifier in the inherited update process. Both tasks act on one
' DataRow and are registered after the base class's own tasks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Engine.BE.Data

Public Class SubtipoAccion
    Inherits BusinessHelper

#Region " Declaraciones "

    Private Const cnEntidad As String = "tbMaestroSubtipoAccion"

#End Region

#Region " Constructores "

    Public Sub New()

        MyBase.New(cnEntidad)

    End Sub

#End Region

#Region " Tareas "

#Region " Validate Tasks "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only the parent action type and the description are required here; an empty subtype
        ' identifier is instead filled by AsignarValoresVacios on update.
        If Length(data("IDTipoAccion")) = 0 Then
            ApplicationService.GenerateError("El Tipo Acción es un dato obligatorio.")
        End If

        If Length(data("DescSubtipoAccion")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

    End Sub
#End Region

#Region " Update Tasks "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)

        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)

    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Modified rows count as well as new ones, so an edited row whose identifier was blanked
        ' gets a new one; rows in any other state are left untouched.
        If CType(data.RowState, DataRowState) = DataRowState.Added Or CType(data.RowState(), DataRowState) = DataRowState.Modified Then

            ' A supplied identifier is kept; only an empty one takes a value from
            ' AdminData.GetAutoNumeric.
            If Length(data("IDSubTipoAccion")) = 0 Then
                data("IDSubTipoAccion") = AdminData.GetAutoNumeric()
            End If

        End If

    End Sub
#End Region

#End Region

End Class
