''' <summary>
''' The activities planned in a campaign (tbCampañaActividad, keyed by an autonumeric
''' IDCampañaActividad): for each campaign, the kinds of activity carried out in it (type,
''' situation, product and salesperson). Activities created for the companies of a campaign add
''' their kind to it.
''' </summary>
Public Class CampanaActividad
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCampañaActividad"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCampañaActividad")) = 0 Then data("IDCampañaActividad") = AdminData.GetAutoNumeric
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCampaña")) = 0 Then ApplicationService.GenerateError("La Campaña es un dato obligatorio.")
    End Sub

    ''' <summary>
    ''' Adds to the campaign of the activities (IDCampaña) the kind of activity created (type,
    ''' situation, product and salesperson), once, unless the campaign already has it. Without a
    ''' campaign nothing is added.
    ''' </summary>
    <Task()> Public Shared Sub ADDActividad(ByVal data As EmpresaActividad.infoDatosActividad, ByVal services As ServiceProvider)
        If Length(data.IDCampaña) = 0 Then Exit Sub
        Dim campos() As String = {"IDTipoActividad", "IDSituacionActividad", "IDProducto", "IDOperario"}
        Dim valores() As String = {data.IDTipoActividad, data.IDSituacionActividad, data.IDProducto, data.IDOperario}
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCampaña", data.IDCampaña))
        For i As Integer = 0 To campos.Length - 1
            If Length(valores(i)) > 0 Then
                f.Add(New StringFilterItem(campos(i), valores(i)))
            Else
                f.Add(New IsNullFilterItem(campos(i), True))
            End If
        Next
        Dim oCA As New CampanaActividad
        If oCA.Filter(f).Rows.Count > 0 Then Exit Sub

        Dim dt As DataTable = oCA.AddNewForm
        dt.Rows(0)("IDCampaña") = data.IDCampaña
        For i As Integer = 0 To campos.Length - 1
            If Length(valores(i)) > 0 Then dt.Rows(0)(campos(i)) = valores(i)
        Next
        oCA.Update(dt)
    End Sub

End Class
