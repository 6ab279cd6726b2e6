' Business entity for the "tbObraPresupMedicion" table that assigns each new row an auto-numbered
' IdMedicion and registers two validation tasks from GeneralObras. It keeps the Total column equal
' to QPI times length, height and width whenever any of those four fields changes.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class ObraPresupMedicion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Const cnEntidad As String = "tbObraPresupMedicion"

    Sub New()
        MyBase.New(cnEntidad)

    End Sub


#Region "Implementación de la función addnew"

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Added after the base tasks so the default ID is set once the base addnew steps have run.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IdMedicion") = AdminData.GetAutoNumeric()
    End Sub
#End Region

#Region "Implementación de la función de validación de valores"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDPresup)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajoPresup)

    End Sub

#End Region

#Region "Reglas de negocio"

    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        Dim cRules As New Engine.BE.BusinessRules

        cRules.Add("QPI", AddressOf CambioDato)
        cRules.Add("Largo", AddressOf CambioDato)
        cRules.Add("Alto", AddressOf CambioDato)
        cRules.Add("Ancho", AddressOf CambioDato)

        Return cRules
    End Function

    <Task()> Public Shared Sub CambioDato(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
        Dim dblLargo As Double
        Dim dblAlto As Double
        Dim dblAncho As Double

        ' Stores the incoming value first, so the calculation below reads the new value instead of
        ' the old one.
        data.Current(data.ColumnName) = data.Value

        ' A null or zero dimension counts as 1, so an unused dimension does not zero the product.
        ' For example, QPI 3, Largo 2, Alto null and Ancho 0 give a Total of 3*2*1*1 = 6.
        dblLargo = IIf(Nz(data.Current("Largo"), 0) = 0, 1, data.Current("Largo"))
        dblAlto = IIf(Nz(data.Current("Alto"), 0) = 0, 1, data.Current("Alto"))
        dblAncho = IIf(Nz(data.Current("Ancho"), 0) = 0, 1, data.Current("Ancho"))

        ' QPI is not defaulted to 1, so a null or zero QPI always gives a Total of 0.
        data.Current("Total") = Nz(data.Current("QPI"), 0) * dblLargo * dblAlto * dblAncho

    End Sub


#End Region

End Class
