' Stores records in tbValoracionCalificacion that link a valuation (IDValoracion) to an
' IDCalificacionAnterior and an IDCalificacionNueva. Saving first validates those three
' references, and then the single update task gives the row an autonumeric
' IDValoracionCalificacion when it has none.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class ValoracionCalificacion
    Inherits BusinessHelper

#Region " Miembros "
    Private Const cnEntidad As String = "tbValoracionCalificacion"
#End Region

#Region " Constructores "
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Reglas de Negocio "
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValoracionCalificacion.ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' The three checks run in a fixed order: valuation, then previous value, then new value.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDValoracion")) = 0 Then ApplicationService.GenerateError("La Valoración es un dato obligatorio.")
        If Length(data("IDCalificacionAnterior")) = 0 Then ApplicationService.GenerateError("La Calificacion Anterior es un dato obligatorio.")
        If Length(data("IDCalificacionNueva")) = 0 Then ApplicationService.GenerateError("La Calificacion Nueva es un dato obligatorio.")
    End Sub


    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ValoracionCalificacion.AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs for Added and Modified rows only. A key is generated only when the field is empty,
        ' so re-saving a row never renumbers it.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDValoracionCalificacion")) = 0 Then
                data("IDValoracionCalificacion") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

#End Region

End Class
