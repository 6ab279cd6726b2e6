' Business rules for document rows attached to a commercial offer, added as tasks to the base
' helper's delete, validate and update processes. Validation checks the required fields and asks
' Datos.fEstadoOferta whether the offer's state allows changes. Deletion makes the same state
' check, using the offer id from the stored row. Updates give new rows an auto-numeric key when
' they have none.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business

Public Class OfertaComercialDocumento
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbOfertaComercialDocumento"

#Region "Constructor"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Delete"

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        ' Runs after the base delete tasks.
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarDelEstadoOferta)
    End Sub

    <Task()>
    Public Shared Sub ValidarDelEstadoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oDatos As New OfertaComercialDocumento
        ' Reads the stored record by its key so the offer id comes from persisted data; if no
        ' record is found, no state check is made.
        Dim oDr As DataRow = oDatos.GetItemRow(New Object() {data("IDOfertaComercialDoc")})
        If Not oDr Is Nothing Then
            Dim oProps As PropiedadesEstadoOferta = _
                    ProcessServer.ExecuteTask(Of Integer, PropiedadesEstadoOferta) _
                    (AddressOf Datos.fEstadoOferta, oDr("IDOfertaComercial"), services)
            ' A state whose ModificarOferta is false blocks the delete with an error.
            If Not oProps.ModificarOferta Then _
                ApplicationService.GenerateError("El estado de la oferta no permite eliminar registros.")
        End If
    End Sub

#End Region

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf Me.ValidarDatosObligatorios)
        ' Registered after the required-field check, so the offer id's format is checked before
        ' this task uses it.
        validateProcess.AddTask(Of DataRow)(AddressOf Me.ValidarEstadoOferta)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("CodigoDocumento")) = 0 Then 'Codigo
            ApplicationService.GenerateError("La código es obligatorio.")
        End If

        If Length(data("DescDocumento")) = 0 Then
            ApplicationService.GenerateError("La descripción es obligatoria.")
        End If

        If Not IsNumeric(data("IDOfertaComercial")) Then
            ' The rejected value is passed along with the message.
            ApplicationService.GenerateError("El código de | no es válido.", data("IDOfertaComercial"))
        End If

    End Sub

    <Task()> Public Shared Sub ValidarEstadoOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oProps As PropiedadesEstadoOferta = _
            ProcessServer.ExecuteTask(Of Integer, PropiedadesEstadoOferta) _
            (AddressOf Datos.fEstadoOferta, data("IDOfertaComercial"), services)
        ' Applies to every validated row, new or existing, so documents cannot be added to an
        ' offer in a locked state either.
        If Not oProps.ModificarOferta Then _
            ApplicationService.GenerateError("El estado de la oferta no permite realizar modificaciones.")
    End Sub

#End Region

#Region "Save & Update"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only added rows with an empty key get one: a new row with no IDOfertaComercialDoc
        ' receives a generated number, while a row that already has a key, or a modified row,
        ' keeps its key.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDOfertaComercialDoc")) = 0 Then
            data("IDOfertaComercialDoc") = AdminData.GetAutoNumeric
        End If
    End Sub

#End Region

End Class
