' Keeps the stretches (tramos) of a work in tbObraTramo. Each new row gets IDTramo from
' AdminData.GetAutoNumeric through FillDefaultValues and AsignarClavePrimaria. When Desde or Hasta
' changes, CambioFecha writes the value and checks both dates against the project start and end
' dates. It reads those dates from the rule context keys FechaIniCab and FechaFinCab, and it also
' checks that Desde is not later than Hasta.
Option Compare Text

Public Class ObraTramo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Declaraciones de Funciones y Métodos"
    Private Const cnEntidad As String = "tbObraTramo"

    ''' <summary>
    ''' Constructor ... ;-)
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "AddNew"

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub


    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' IDTramo is the key column and always comes from GetAutoNumeric, never from user input.
        data.Item("IDTramo") = Engine.DAL.AdminData.GetAutoNumeric
    End Sub
#End Region

#Region "Actualización de datos"
    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        GetBusinessRules = New Engine.BE.BusinessRules()

        ' Desde and Hasta share one handler, so a change to either date rechecks both of them.
        GetBusinessRules.Add("Desde", New Engine.BE.BusinessProcesses.Task(Of Engine.BE.BusinessRuleData)(AddressOf CambioFecha))
        GetBusinessRules.Add("Hasta", New Engine.BE.BusinessProcesses.Task(Of Engine.BE.BusinessRuleData)(AddressOf CambioFecha))
    End Function
    ''' <summary>
    ''' Comprueba las fechas en los tramos en comparación con las obras principales
    ''' </summary>
    ''' <param name="data">Datos de la aplicación.</param>
    ''' <param name="services">Servicios.</param>
    ''' <remarks></remarks>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub CambioFecha(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' An empty value skips everything, including writing it to the row.
        If Length(data.Value) > 0 Then
            If Not IsDate(data.Value) Then
                'No es fecha.
                Cyrinex.Expertis.Engine.BE.ApplicationService.GenerateError("Campo fecha no válido.")
            End If

            ' The new value is written before the comparisons, so each check sees the edited date
            ' next to the other stored date.
            data.Current.Item(data.ColumnName) = data.Value
            ' Unless the caller puts both project dates in the context, only the write happens.
            ' Even the Desde against Hasta check is then skipped.
            If Not (data.Context.ContainsKey("FechaIniCab") AndAlso data.Context.ContainsKey("FechaFinCab")) Then
                Exit Sub
            End If

            ' FechaIniCab is used without an emptiness check, while FechaFinCab is checked first
            ' below.
            If Length(data.Current.Item("Desde")) > 0 AndAlso data.Current.Item("Desde") < data.Context.Item("FechaIniCab") Then
                ApplicationService.GenerateError("La Fecha Inicio ha de ser mayor o igual que la Fecha Inicial del Proyecto.")
            End If

            ' An empty project end date means there is no upper limit for Desde.
            If Length(data.Context.Item("FechaFinCab")) > 0 Then
                If Length(data.Current.Item("Desde")) > 0 AndAlso data.Current.Item("Desde") > data.Context.Item("FechaFinCab") Then
                    ApplicationService.GenerateError("La Fecha Inicio ha de ser menor o igual que la Fecha Final del Proyecto.")
                End If
            End If

            If Length(data.Current.Item("Hasta")) > 0 AndAlso data.Current.Item("Hasta") < data.Context.Item("FechaIniCab") Then
                ApplicationService.GenerateError("La Fecha Fin ha de ser mayor o igual que la Fecha Inicial del Proyecto.")
            End If

            ' Same rule as for Desde: the upper limit for Hasta applies only when the project has
            ' an end date.
            If Length(data.Context.Item("FechaFinCab")) > 0 Then
                If Length(data.Current.Item("Hasta")) > 0 AndAlso data.Current.Item("Hasta") > data.Context.Item("FechaFinCab") Then
                    ApplicationService.GenerateError("La Fecha Fin ha de ser mayor o igual que la Fecha Final del Proyecto.")
                End If
            End If

            ' Checked only when both dates are filled. For example, Desde on the 10th and Hasta on
            ' the 1st of the same month reports an error.
            If Length(data.Current.Item("Desde")) > 0 AndAlso Length(data.Current.Item("Hasta")) > 0 Then
                If data.Current.Item("Desde") > data.Current.Item("Hasta") Then
                    ApplicationService.GenerateError("La Fecha Inicial ha de ser menor o igual que la Fecha Final.")
                End If
            End If
        End If
    End Sub
#End Region
End Class
