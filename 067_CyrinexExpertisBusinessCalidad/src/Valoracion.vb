' Binds a business helper to the tbMaestroValoracion entity and adds a validation task that
' rejects rows without an IDValoracion value; Option Compare Text makes this file's string
' comparisons case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Business entity over tbMaestroValoracion, the rating master.
''' </summary>
Public Class Valoracion
    Inherits BusinessHelper

#Region " Miembros "
    Private Const cnEntidad As String = "tbMaestroValoracion"
#End Region

#Region " Constructores "
    Public Sub New()
        ' The entity name goes to the base constructor, so the inherited helper works against that
        ' table.
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Reglas de Negocio "
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Base tasks are registered first, so this check is added after them.
        validateProcess.AddTask(Of DataRow)(AddressOf Valoracion.ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' IDValoracion is required. GenerateError stops validation of the row.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDValoracion")) = 0 Then ApplicationService.GenerateError("La Valoracion es un dato obligatorio.")
    End Sub
#End Region

End Class
