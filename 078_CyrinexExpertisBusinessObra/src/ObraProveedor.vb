' Keeps the suppliers of a work in tbObraProveedor, each with a retention condition. The condition
' is either a date (FechaRetencion) or a period given by Periodo and TipoPeriodo together.
' CambioCondiciones fires when any of these three columns changes. It keeps the two forms apart
' and fills defaults when the row would be left with neither. ValidarFechaPeriodo enforces the
' same rule when the row is validated.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class ObraProveedor
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbObraProveedor" 'Nombre de la Tabla

#Region "Constructor"
    Public Sub New()
        MyBase.New(cnEntidad) 'Establece la tabla con la que se trabaja en la clase
    End Sub
#End Region

#Region "Reglas de Actualización"
    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        GetBusinessRules = New Engine.BE.BusinessRules()

        ' All three columns share one handler, which uses data.ColumnName to tell which one
        ' changed.
        GetBusinessRules.Add("FechaRetencion", New Engine.BE.BusinessProcesses.Task(Of Engine.BE.BusinessRuleData)(AddressOf CambioCondiciones))
        GetBusinessRules.Add("Periodo", New Engine.BE.BusinessProcesses.Task(Of Engine.BE.BusinessRuleData)(AddressOf CambioCondiciones))
        GetBusinessRules.Add("TipoPeriodo", New Engine.BE.BusinessProcesses.Task(Of Engine.BE.BusinessRuleData)(AddressOf CambioCondiciones))
    End Function
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub CambioCondiciones(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' The new value is written first, so the checks below see the row as it will be.
        data.Current.Item(data.ColumnName) = data.Value
        ' True when there is no date and the period is incomplete, for example when the date was
        ' just cleared while Periodo is empty.
        If Length(data.Current.Item("FechaRetencion")) = 0 AndAlso (Length(data.Current.Item("Periodo")) = 0 OrElse Length(data.Current.Item("TipoPeriodo")) = 0) Then
            Select Case data.ColumnName
                Case "FechaRetencion"
                    ' Clearing the date refills the period with the fixed pair 1 and 3.
                    data.Current.Item("Periodo") = 1
                    data.Current.Item("TipoPeriodo") = 3
                Case "Periodo"
                    ' Setting Periodo, for example to 2, with no date and no TipoPeriodo sets the
                    ' date to one year after today and clears TipoPeriodo. The row is then left
                    ' with only the date.
                    data.Current.Item("FechaRetencion") = DateAdd(DateInterval.Year, 1, Today) 'Cambiar a Año posterior.
                    data.Current.Item("TipoPeriodo") = DBNull.Value
                Case "TipoPeriodo"
                    data.Current.Item("FechaRetencion") = DateAdd(DateInterval.Year, 1, Today)
                    data.Current.Item("Periodo") = DBNull.Value
            End Select
        ElseIf Length(data.Current.Item(data.ColumnName)) > 0 Then
            ' Reached when the row already has a valid condition and the changed value is not
            ' empty. Entering a date clears the period; entering Periodo or TipoPeriodo clears the
            ' date. Clearing a value in this state changes nothing else.
            Select Case data.ColumnName
                Case "FechaRetencion"
                    data.Current.Item("Periodo") = DBNull.Value
                    data.Current.Item("TipoPeriodo") = DBNull.Value
                Case "Periodo", "TipoPeriodo"
                    data.Current.Item("FechaRetencion") = DBNull.Value
            End Select
        End If

    End Sub
#End Region

#Region "Reglas de validación"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDProveedor)
        ' Registered after the required-supplier check; it repeats at validation the condition
        ' that CambioCondiciones keeps during editing.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFechaPeriodo)
    End Sub

    'Comprueba si el ID del Proveedor no está vacio
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub ValidarIDProveedor(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data("IDProveedor")) = 0 Then
            ApplicationService.GenerateError("El Proveedor es un dato obligatorio.")
        End If
    End Sub

    'Comprueba si existen la Fecha de Retención o Período
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub ValidarFechaPeriodo(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' Passes with a date alone, or with both Periodo and TipoPeriodo filled.
        If Length(data("FechaRetencion")) = 0 AndAlso (Length(data("Periodo")) = 0 OrElse Length(data("TipoPeriodo")) = 0) Then
            ApplicationService.GenerateError("Debe indicar la Fecha de Retención, o bien, el Período.")
        End If
    End Sub
#End Region
End Class
