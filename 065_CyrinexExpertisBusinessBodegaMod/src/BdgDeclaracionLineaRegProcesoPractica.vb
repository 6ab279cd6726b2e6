' Checks required fields and assigns primary keys for rows of the
' tbBdgDeclaracionLineaRegProcesoPractica entity through the BusinessHelper task pipeline.
' Validation runs the base tasks first and then a check on declaration, model, model movement
' type, date and document type. It has no movement-class check. Update runs the base tasks and
' then sets a new Guid key on added rows that lack one.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class BdgDeclaracionLineaRegProcesoPractica
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgDeclaracionLineaRegProcesoPractica"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

   <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' An empty Guid counts as missing just like DBNull, since the declaration id is compared
        ' against Guid.Empty.
        If IsDBNull(data("IDDeclaracion")) OrElse data("IDDeclaracion").Equals(System.Guid.Empty) Then
            ApplicationService.GenerateError("El IDDeclaracion es obligatorio.")
        End If

        If Length(data("IDModelo")) = 0 Then ApplicationService.GenerateError("El Modelo es obligatorio.")

        If Length(data("IDModeloTipoMovimiento")) = 0 Then ApplicationService.GenerateError("El Tipo Movimiento Modelo es obligatorio.")

        ' A null Fecha becomes New Date (01/01/0001), so it fails the same way as an explicit
        ' minimum date.
        If Nz(data("Fecha"), New Date) = New Date Then ApplicationService.GenerateError("La Fecha es obligatoria.")

        ' Null and -1 are treated alike as "no document type".
        If Nz(data("TipoDocumento"), -1) = -1 Then ApplicationService.GenerateError("El Tipo Documento es obligatorio.")

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only Added rows with an empty or null key get a new Guid, so keys that are already set
        ' survive a later update.
        If data.RowState = DataRowState.Added AndAlso (data("IDDeclaracionLineaRegProcesoPractica").Equals(Guid.Empty) OrElse IsDBNull(data("IDDeclaracionLineaRegProcesoPractica"))) Then
            data("IDDeclaracionLineaRegProcesoPractica") = Guid.NewGuid()
        End If
    End Sub
End Class
