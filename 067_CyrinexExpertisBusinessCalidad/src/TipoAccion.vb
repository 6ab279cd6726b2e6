' Business object for action types: after the inherited validation tasks it registers two row
' checks, first that the code and the description are filled, then, for new rows only, that the
' code is not already stored. No update-time behaviour is added.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Engine.BE.Data

Public Class TipoAccion
    Inherits BusinessHelper

#Region " Declaraciones "

    Private Const cnEntidad As String = "tbMaestroTipoAccion"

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

        If Length(data("IDTipoAccion")) = 0 Then
            ApplicationService.GenerateError("El Tipo Acción es un dato obligatorio.")
        End If

        If Length(data("DescTipoAccion")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only Added rows are checked, so editing an existing row never trips over its own stored
        ' key; the code is looked up through a fresh TipoAccion instance.
        If CType(data.RowState(), DataRowState) = DataRowState.Added Then

            Dim bus As New TipoAccion
            Dim dt As DataTable = bus.SelOnPrimaryKey(data("IDTipoAccion"))

            ' A Nothing table is treated like an empty result, so the row passes; any returned row
            ' marks the code as a duplicate.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If

        End If

    End Sub
#End Region

#End Region

End Class
