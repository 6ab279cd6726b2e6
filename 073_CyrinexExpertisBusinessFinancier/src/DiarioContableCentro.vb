' Business entity over tbDiarioContableCentro that adds no logic of its own. Its validation and
' field-change rules delegate to the shared analytic routines, and validation is fixed to the
' CentrodeCoste analytic type.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero.FinancieroGeneral
Public Class DiarioContableCentro
	Inherits BusinessHelper

#Region "Variables miembro"
    Private Const cnEntidad As String = "tbDiarioContableCentro"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Validacion de Datos "
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Adds ValidateRules to the inherited validation tasks instead of replacing them.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidateRules)
    End Sub
    <Task()> Public Shared Sub ValidateRules(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Wraps the row with the CentrodeCoste type so the common validator knows which analytic
        ' kind it is checking.
        Dim prmImporteA As New DataAnaliticaDiarioCommonValidateRules(data, BusinessEnum.enumtaTipoAnalitica.CentrodeCoste)
        ProcessServer.ExecuteTask(Of DataAnaliticaDiarioCommonValidateRules)(AddressOf AnaliticaDiarioCommonValidateRules, prmImporteA, services)

    End Sub
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        ' All four columns share one handler, so a change to any of IDCentroCoste,
        ' IDCentroGestion, ImporteA or Porcentaje runs the same common rule.
        rules.Add("IDCentroCoste", AddressOf AnaliticaDiarioCommonBusinessRules)
        rules.Add("IDCentroGestion", AddressOf AnaliticaDiarioCommonBusinessRules)
        rules.Add("ImporteA", AddressOf AnaliticaDiarioCommonBusinessRules)
        rules.Add("Porcentaje", AddressOf AnaliticaDiarioCommonBusinessRules)
        Return rules
    End Function
#End Region

End Class
