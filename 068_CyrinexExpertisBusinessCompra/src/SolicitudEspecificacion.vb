Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Database
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Business entity over tbSolicitudEspecificacion, the specification lines of a purchase
''' request.
''' </summary>
Public Class SolicitudEspecificacion
    Inherits BusinessHelper


    Private Const cnEntidad As String = "tbSolicitudEspecificacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Registro de campos automáticos "
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub
    ''' <summary>
    ''' Every new specification gets a fresh IdLineaEspecificacion from
    ''' AdminData.GetAutoNumeric, overwriting any value in the row.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Tarea: AsignarValoresPredeterminados.
        ' Descripción: Posibles Acciones
        '   - Asginar Identificador con el Método AdminData.GetAutoNumeric
        '   - Asignar Fechas del Día
        '   - Asignar Usuarios y Auditorias (Para entidadades que No las poseen y son tipo Datos)
        '   - Asignar valores a los campos que se estime conveniente
        '   - Si el Valor no lo ha facilitado el Usuario
        ' Parámetros:
        '   - data.
        '   - services. 
        '
        data("IdLineaEspecificacion") = AdminData.GetAutoNumeric

    End Sub
#End Region

#Region " Registro de validaciones "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidaDatosObligatorios)
    End Sub

    ''' <summary>
    ''' Both the description and the value are required. The description is checked first.
    ''' </summary>
    <Task()> Public Shared Sub ValidaDatosObligatorios(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Length(dr("DescEspecificacion")) = 0 Then
            ApplicationService.GenerateError("La descripción no puede ser nula.")
        End If

        If Length(dr("Valor")) = 0 Then
            ApplicationService.GenerateError("El valor de la especificación no puede ser nulo.")
        End If
    End Sub

#End Region

End Class
