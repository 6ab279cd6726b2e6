' Business object for control types, following the same rules as action types: after the inherited
' validation tasks it requires a code and a description, then rejects a new row whose code already
' exists. Nothing is added to the update process.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Engine.BE.Data
Public Class TipoControl
    Inherits BusinessHelper

#Region " Declaraciones "

    Private Const cnEntidad As String = "tbMaestroTipoControl"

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
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDTipoControl")) = 0 Then
            ApplicationService.GenerateError("El Tipo Control es un dato obligatorio.")
        End If

        If Length(data("DescTipoControl")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' The key lookup runs only for Added rows, so modified rows are never compared with their
        ' own stored copy.
        If CType(data.RowState(), DataRowState) = DataRowState.Added Then

            Dim bus As New TipoControl
            Dim dt As DataTable = bus.SelOnPrimaryKey(data("IDTipoControl"))

            ' Any returned row means the code is taken; a Nothing or empty table lets the new row
            ' through.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If

        End If

    End Sub
#End Region

#End Region

End Class
