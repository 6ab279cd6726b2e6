' Records incidents raised for a company. The AddNew tasks fill the key, today's date, the
' Registrado state and the registering operator. Validation requires the company, the incident
' type, the date and the operator. Update supplies a key for Added or Modified rows that lack one.
' FillDefaultValues only delegates to AsignarValoresPredeterminados through ProcessServer, so
' other code can run the same defaults as a task of its own.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class EmpresaIncidencia
    Inherits BusinessHelper


#Region " Declaraciones "

    Private Const cnEntidad As String = "tbEmpresaIncidencia"

#End Region

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Eventos del Helper "

    Protected Overrides Sub RegisterAddNewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterAddNewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    ''' <summary>
    ''' RegistradoPor is filled only when the current user maps to an operator. Otherwise it stays
    ''' empty, and ValidarDatosObligatorios raises its error unless the field is filled by hand.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDEmpresaIncidencia") = AdminData.GetAutoNumeric
        data("FechaRegistro") = Date.Today
        data("Estado") = enumEstadoIncidenciaCRM.Registrado
        Dim IDOperario As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing, services)
        If Length(IDOperario) > 0 Then
            data("RegistradoPor") = IDOperario
        End If
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
        If Length(data("IDCRMIncidencia")) = 0 Then ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")
        If Length(data("FechaRegistro")) = 0 Then ApplicationService.GenerateError("La Fecha Registro es obligatoria.")
        If Length(data("RegistradoPor")) = 0 Then ApplicationService.GenerateError("El Usuario Registrado por es obligatorio.")

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Either state qualifies, so an edited row whose IDEmpresaIncidencia was cleared receives
        ' a fresh number instead of being saved without a key.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDEmpresaIncidencia")) = 0 Then data("IDEmpresaIncidencia") = AdminData.GetAutoNumeric
        End If
    End Sub

#End Region

End Class
