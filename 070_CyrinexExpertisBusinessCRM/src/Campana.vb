''' <summary>
''' Sales campaigns of the CRM (tbMaestroCampaña): code, description and the period it runs
''' (FechaInicio, FechaFin). Activities and opportunities name the campaign they belong to.
''' </summary>
Public Class Campana
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroCampaña"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCampaña")) = 0 Then ApplicationService.GenerateError("El código es un dato obligatorio.")
        If Length(data("DescCampaña")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New Campana().SelOnPrimaryKey(data("IDCampaña"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("El Código introducido ya existe.")
        End If
    End Sub

End Class
