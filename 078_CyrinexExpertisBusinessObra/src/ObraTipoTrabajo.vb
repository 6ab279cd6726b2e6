' Business entity for tbObraTipoTrabajo, whose key pairs an obra type with a work type. Validation
' tasks registered after the base ones require the obra type, the work type and the description.
' They also reject a newly added row whose pair is already stored. ValidaTipoTrabajo runs the
' lookup the other way, returning the stored row for a pair or raising an error when none exists.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio.OleDB
Imports Cyrinex.Expertis.Business.General.OleDB
Imports Cyrinex.Expertis.Business.Obra.OleDB
Imports Cyrinex.Expertis.Engine.Global

Public Class ObraTipoTrabajo
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraTipoTrabajo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarTipoObra)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescTipoTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)

    End Sub

    <Task()> Public Shared Sub ValidarTipoObra(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTipoObra")) = 0 Then ApplicationService.GenerateError("El campo Tipo Proyecto es obligatorio.")
    End Sub

    ''' <summary>
    ''' Checks only that IDTipoTrabajo is filled, and does so for any row state; uniqueness of the
    ''' pair is left to ValidarClaveDuplicada.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTipoTrabajo")) = 0 Then ApplicationService.GenerateError("El campo Tipo Trabajo es obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarDescTipoTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("DescTipoTrabajo")) = 0 Then ApplicationService.GenerateError("La descripción del Tipo Trabajo es obligatoria.")
    End Sub


    ''' <summary>
    ''' Runs only for added rows. The query reads IdTipoTrabajo, which resolves to the IDTipoTrabajo
    ''' column because DataRow name lookup falls back to a case-insensitive match; any returned row
    ''' marks the pair as a duplicate.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim docKey As New ObraTipoTrabajo
            Dim dtClave As DataTable

            dtClave = docKey.SelOnPrimaryKey(data("IDTipoObra"), _
                                             data("IdTipoTrabajo"))

            If Not IsNothing(dtClave) AndAlso dtClave.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Tipo Trabajo está duplicado.")
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Serializable parameter bag carrying the obra type and work type codes into
    ''' ValidaTipoTrabajo.
    ''' </summary>
    <Serializable()> _
    Public Class DatosValidaTipoTrabajo
        Public IDTipoObra As String
        Public IDTipoTrabajo As String
    End Class

    ''' <summary>
    ''' Queries by the pair and hands back the resulting table. When nothing is found, the error
    ''' puts the work type in the first | and the obra type in the second.
    ''' </summary>
    <Task()> Public Shared Function ValidaTipoTrabajo(ByVal data As DatosValidaTipoTrabajo, ByVal services As ServiceProvider) As DataTable
        Dim docKey As New ObraTipoTrabajo
        Dim dtClave As DataTable

        dtClave = docKey.SelOnPrimaryKey(data.IDTipoObra, _
                                         data.IDTipoTrabajo)

        If IsNothing(dtClave) OrElse dtClave.Rows.Count = 0 Then
            ApplicationService.GenerateError("El Tipo Trabajo | no existe para el Tipo de Obra |.", data.IDTipoTrabajo, data.IDTipoObra)
        End If

        Return dtClave
    End Function

End Class
