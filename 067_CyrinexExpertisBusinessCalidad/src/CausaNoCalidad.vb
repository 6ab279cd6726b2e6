' Validation for non-quality cause master records in tbMaestroCausaNoCalidad. After the base tasks
' it requires a code and a description, then rejects a new row whose IDCausa is already stored;
' modified rows skip the duplicate check.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class CausaNoCalidad
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroCausaNoCalidad"

#Region "  Constructor  "

    Public Sub New()

        MyBase.New(cnEntidad)

    End Sub

#End Region

#Region "  Registro de Tareas  "

#Region "  Validacion  "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)

    End Sub

#End Region

#End Region

#Region "  Tareas  "

#Region "  Validacion  "

    ''' <summary>
    ''' An empty or null code or description is rejected with its own message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDCausa")) = 0 Then
            ApplicationService.GenerateError("La Causa es un dato obligatorio.")
        End If
        If Length(data("DescCausa")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

    End Sub

    ''' <summary>
    ''' Only added rows are looked up, using IDCausa as the primary key; a Nothing result counts as
    ''' no match, so the row passes.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New CausaNoCalidad().SelOnPrimaryKey(data("IDCausa"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If

    End Sub

#End Region

#End Region

End Class
