' Keeps graphic resources whose key, IDGrafico, is a number from AdminData.GetAutoNumeric. A row
' gets its key as soon as it is created, and validation then requires a description. On update,
' the key is assigned again only for Added rows that still lack one, which covers rows inserted
' without going through the AddNew tasks. Option Compare Text makes string comparisons ignore
' case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL


Public Class EmpresaGraficoRecurso
    Inherits BusinessHelper


#Region " Declaraciones "

    Private Const cnEntidad As String = "tbEmpresaGraficoRecurso"

#End Region

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Eventos del Helper "

    Protected Overrides Sub RegisterAddNewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterAddNewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDGrafico") = AdminData.GetAutoNumeric
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescripcion)
    End Sub

    <Task()> Public Shared Sub ValidarDescripcion(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("DescGrafico")) = 0 Then ApplicationService.GenerateError("La descripción no puede estar vacía")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Rows that are Modified or Deleted are left alone, so an existing IDGrafico is never
    ''' replaced.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDGrafico")) = 0 Then data("IDGrafico") = AdminData.GetAutoNumeric
        End If
    End Sub
#End Region

End Class
