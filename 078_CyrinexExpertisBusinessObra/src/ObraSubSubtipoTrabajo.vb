' Business entity for the tbObraSubSubtipoTrabajo table, whose key combines four codes: obra type,
' work type, subtype and sub-subtype. Validation tasks are registered after the base ones and
' check that each key part and the description are filled. They also check that a newly added row
' does not repeat a stored key. ValidaSubSubTipoTrabajo works the other way, returning the stored
' row for a key and raising an error through ApplicationService.GenerateError when it is absent.
Imports Cyrinex.Expertis.Business.Negocio.OleDB
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Financiero.OleDB
Imports Cyrinex.Expertis.Engine.Global

Public Class ObraSubSubtipoTrabajo
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraSubSubtipoTrabajo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validaciones"

    ''' <summary>
    ''' The four key checks and the description check are registered ahead of the duplicate-key
    ''' lookup, so the lookup comes last in the task list.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDTipoObra)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDTipoTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDSubTipoTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDSubSubTipoTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescSubSubTipoTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)

    End Sub

    ''' <summary>
    ''' Each of these five checks raises an error when its column has zero length. Mixed spellings
    ''' such as IdTipoTrabajo still reach the right column, because DataRow lookup by name falls
    ''' back to a case-insensitive match.
    ''' </summary>
    <Task()> Public Shared Sub ValidarIDTipoObra(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDTipoObra")) = 0 Then ApplicationService.GenerateError("El Tipo Obra es un dato obligatorio.")

    End Sub

    <Task()> Public Shared Sub ValidarIDTipoTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IdTipoTrabajo")) = 0 Then ApplicationService.GenerateError("El Tipo Trabajo es un dato obligatorio.")

    End Sub

    <Task()> Public Shared Sub ValidarIDSubTipoTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IdSubTipoTrabajo")) = 0 Then ApplicationService.GenerateError("El Subtipo Trabajo es un dato obligatorio.")

    End Sub

    <Task()> Public Shared Sub ValidarIDSubSubTipoTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IdSubSubTipoTrabajo")) = 0 Then ApplicationService.GenerateError("El SubSubtipo Trabajo es un dato obligatorio.")

    End Sub

    <Task()> Public Shared Sub ValidarDescSubSubTipoTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("DescSubSubtipoTrabajo")) = 0 Then ApplicationService.GenerateError("La descripción del SubSubtipo Trabajo es un dato  obligatorio.")

    End Sub


    ''' <summary>
    ''' Only rows in the Added state are checked, so editing an existing row never reaches the
    ''' query. A fresh instance looks up the four key values, and any returned row means the key is
    ''' already stored. For example, adding A/B/C/D when A/B/C/D exists raises the duplicate error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim docKey As New ObraSubSubtipoTrabajo
            Dim dtClave As DataTable

            dtClave = docKey.SelOnPrimaryKey(data("IDTipoObra"), _
                                             data("IdTipoTrabajo"), _
                                             data("IdSubTipoTrabajo"), _
                                             data("IdSubSubTipoTrabajo"))

            If Not IsNothing(dtClave) AndAlso dtClave.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Tipo SubSubTrabajo está duplicado.")
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Serializable parameter bag carrying the four key codes into ValidaSubSubTipoTrabajo.
    ''' </summary>
    <Serializable()> _
    Public Class DatosValidaSubSubTipoTrabajo
        Public IDTipoObra As String
        Public IDTipoTrabajo As String
        Public IDSubTipoTrabajo As String
        Public IDSubSubTipoTrabajo As String
    End Class

    ''' <summary>
    ''' Looks up the row for the given key and returns it. A missing row raises an error whose |
    ''' marks take the sub-subtype, obra type and work type codes in that order; the subtype is part
    ''' of the lookup but not of the message.
    ''' </summary>
    <Task()> Public Shared Function ValidaSubSubTipoTrabajo(ByVal data As DatosValidaSubSubTipoTrabajo, ByVal services As ServiceProvider) As DataTable
        Dim docKey As New ObraSubSubtipoTrabajo
        Dim dtClave As DataTable

        dtClave = docKey.SelOnPrimaryKey(data.IDTipoObra, _
                                         data.IDTipoTrabajo, _
                                         data.IDSubTipoTrabajo, _
                                         data.IDSubSubTipoTrabajo)

        If IsNothing(dtClave) OrElse dtClave.Rows.Count = 0 Then
            ApplicationService.GenerateError("El SubSubTipo Trabajo | no existe para el Tipo de Obra | y Tipo Trabajo |.", data.IDSubSubTipoTrabajo, data.IDTipoObra, data.IDTipoTrabajo)
        End If

        Return dtClave
    End Function
End Class
