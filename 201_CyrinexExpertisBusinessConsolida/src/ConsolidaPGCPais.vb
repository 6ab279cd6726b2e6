''' <summary>
''' Mapping rules of a country's chart of accounts onto the group's chart (tbConsolidaPGC): an
''' account prefix of the country (IDCContablePais) and the group account (IDPGC) it becomes.
''' BuscarCuentaMayor reads them through vConsolidaCuentas, longest prefix first.
''' </summary>
Public Class ConsolidaPGCPais
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbConsolidaPGCPais"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDPGCPais") = AdminData.GetAutoNumeric
        If Length(data("IDPais")) = 0 Then data("IDPais") = New Parametro().Pais()
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPais")) = 0 Then
            ApplicationService.GenerateError("País es un dato obligatorio.")
        End If
        If Length(data("IDCContablePais")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la Cuenta Contable del país.")
        End If
        If Length(data("IDPGC")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la Cuenta Contable.")
        End If
    End Sub

    ''' <summary>
    ''' True when the country (the company's, from the Pais parameter, when none is given) keeps a
    ''' chart of its own, that is, has rules mapping its accounts onto the group's chart: its
    ''' accounts must then be mapped (IDPGC) and a year of its own kept beside the consolidated one.
    ''' </summary>
    <Task()> Public Shared Function CambioPais(ByVal IDPais As String, ByVal services As ServiceProvider) As Boolean
        If Length(IDPais) = 0 Then IDPais = New Parametro().Pais()
        Dim dt As DataTable = New ConsolidaPGCPais().Filter(New StringFilterItem("IDPais", IDPais))
        Return Not dt Is Nothing AndAlso dt.Rows.Count > 0
    End Function

End Class
