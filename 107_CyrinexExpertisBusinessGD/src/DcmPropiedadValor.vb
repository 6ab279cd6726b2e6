' Business rules for tbDcmPropiedadValor rows. Validation demands a non-empty Valor, and the
' update process gives each newly added row an IDPropiedadValor from AdminData.GetAutoNumeric
' unless one was already set.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class DcmPropiedadValor
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbDcmPropiedadValor"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#Region "Validate"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidaDatosObligatorios)
    End Sub
    ''' <summary>
    ''' A null or empty Valor, as measured by Length, raises the error.
    ''' </summary>
    <Task()> Public Shared Sub ValidaDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("Valor")) = 0 Then
            ApplicationService.GenerateError("El Valor es un dato obligatorio.")
        End If
    End Sub
#End Region
#Region "Update"
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarAutoNumerico)
    End Sub
    ''' <summary>
    ''' Runs for added rows only, so modified rows keep their key. An ID the caller already supplied
    ''' is left as is.
    ''' </summary>
    <Task()> Public Shared Sub AsignarAutoNumerico(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDPropiedadValor")) = 0 Then
                data("IDPropiedadValor") = AdminData.GetAutoNumeric()
            End If
        End If
    End Sub
#End Region
End Class
