' Business helper for tbPCCentroGestion, which records a machine (IDTPV) assigned to a management
' centre together with its local sync database settings. A rule on SeguridadIntLocalSinc clears
' the local user and password when integrated security is turned on, and the update task clears
' them again before saving. Validation requires a machine name that no stored row has yet for new
' rows. It also requires local credentials when integrated security is off and a local database or
' server is given, and a grouping article when Agrupar is set. New rows get a fresh GUID as
' IDMaquina.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class PCCentroGestion

    Inherits BusinessHelper

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oBrl As New BusinessRules

        ' The rule is keyed by the field name SeguridadIntLocalSinc and handled by
        ' CambiarSeguridad.
        oBrl.Add("SeguridadIntLocalSinc", AddressOf CambiarSeguridad)

        Return oBrl

    End Function

    <Task()> Public Shared Sub CambiarSeguridad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' Only a True value clears the credentials. False leaves them as they are, so the user can
        ' enter them.
        If CType(data.Value, Boolean) = True Then

            data.Current("UsuarioBDLocalSinc") = String.Empty
            data.Current("PasswordBDLocalSinc") = String.Empty

        End If

    End Sub

    Private Const cnEntidad As String = "tbPCCentroGestion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Methods "


    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMaquina)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMaquinaExistente)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarSeguridadIntegrada)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarArticuloAgrupador)
    End Sub

    <Task()> Public Shared Sub ValidarMaquina(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTPV")) = 0 Then
            ApplicationService.GenerateError("El Nombre de Máquina es obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarMaquinaExistente(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then

            ' The check runs only for added rows and queries stored rows with the same IDTPV
            ' through a new helper instance. Any match rejects the insert.
            Dim odt As DataTable = New PCCentroGestion().Filter(New FilterItem("IDTPV", FilterOperator.Equal, data("IDTPV")))

            If Not odt Is Nothing AndAlso odt.Rows.Count > 0 Then
                ' The machine name is passed as the argument for the | marker in the message.
                ApplicationService.GenerateError("La máquina:| ya está asignada a un Centro de Gestión", data("IDTPV"))
            End If

        End If

    End Sub

    <Task()> Public Shared Sub ValidarSeguridadIntegrada(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Example: with integrated security off, BaseDatosLocalSinc "X" and an empty server, the
        ' user and password are required. If both the database and the server are empty, nothing
        ' is checked.
        If Not data("SeguridadIntLocalSinc") AndAlso (Length(data("BaseDatosLocalSinc")) > 0 Or Length(data("ServidorLocalSinc")) > 0) Then

            If Length(data("UsuarioBDLocalSinc")) = 0 Then
                ApplicationService.GenerateError("El Usuario de la Base de Datos Local es Obligatorio.")
            End If
            If Length(data("PasswordBDLocalSinc")) = 0 Then
                ApplicationService.GenerateError("La Password de la Base de Datos Local es Obligatoria.")
            End If

        End If

    End Sub

    <Task()> Public Shared Sub ValidarArticuloAgrupador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A null Agrupar counts as False, so the grouping article is required only when Agrupar is
        ' explicitly true.
        If CBool(Nz(data("Agrupar"), False)) Then
            If Length(data("IDArticuloAgrupacion")) = 0 Then
                ApplicationService.GenerateError("El Artículo Agrupador es un dato obligatorio.")
            End If

        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDMaquina)
        ' Runs after AsignarIDMaquina, in the order the tasks are added.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarSeguridadIntegrada)

    End Sub

    <Task()> Public Shared Sub AsignarIDMaquina(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Every added row gets a new GUID, replacing any IDMaquina already present. Existing
            ' rows keep theirs.
            data("IDMaquina") = Guid.NewGuid()
        End If
    End Sub

    <Task()> Public Shared Sub AsignarSeguridadIntegrada(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' This repeats the clearing done by CambiarSeguridad, so a row saved with integrated
        ' security on has empty credentials even if the field rule did not run.
        If CBool(data("SeguridadIntLocalSinc")) Then
            data("UsuarioBDLocalSinc") = String.Empty
            data("PasswordBDLocalSinc") = String.Empty
        End If

    End Sub


#End Region

End Class
