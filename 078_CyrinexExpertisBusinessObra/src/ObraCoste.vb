Option Compare Text

Public Class ObraCoste
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constructor y Reglas de Negocio"
    Private Const cnEntidad As String = "tbObraCoste" 'Nombre de la Tabla

    ''' <summary>
    ''' Constructor de la Clase
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New(cnEntidad) 'Establece la tabla con la que se trabaja en la clase
    End Sub
    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        GetBusinessRules = New Engine.BE.BusinessRules()

        GetBusinessRules.Add("NObraHija", New Engine.BE.BusinessProcesses.Task(Of Engine.BE.BusinessRuleData)(AddressOf CambioNObraHija))
        GetBusinessRules.Add("Porcentaje", New Engine.BE.BusinessProcesses.Task(Of Engine.BE.BusinessRuleData)(AddressOf CambioPorcentaje))
    End Function
#End Region

#Region "Reglas de Actualización"
    ''' <summary>
    ''' Actualiza los campos de los importes del negocio en función de la obra hija escogida.
    ''' </summary>
    ''' <param name="data">Datos de la regla.</param>
    ''' <param name="services">Servicios.</param>
    ''' <remarks></remarks>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub CambioNObraHija(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' The amounts are read from the project header in IDObraHija, not from the changed value.
        ' Nothing is copied unless both the new value and IDObraHija are filled.
        If Length(data.Value) > 0 AndAlso Length(data.Current.Item("IDObraHija")) > 0 Then
            Dim ObraCab As New ObraCabecera
            Dim drObraCabecera As DataRow = ObraCab.GetItemRow(data.Current.Item("IDObraHija"))
            data.Current.Item("ImpPrevA") = drObraCabecera("ImpPrevA")
            data.Current.Item("ImpPrevVentaA") = drObraCabecera("ImpPrevVentaA")
            data.Current.Item("ImpRealA") = drObraCabecera("ImpRealA")
            data.Current.Item("ImpFactA") = drObraCabecera("ImpFactA")
        End If
    End Sub

    ''' <summary>
    ''' Recalcula los importes en función del porcentaje del proyecto imputado al negocio principal.
    ''' </summary>
    ''' <param name="data">Datos de la regla.</param>
    ''' <param name="services">Servicios.</param>
    ''' <remarks></remarks>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub CambioPorcentaje(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' Length is used as a Boolean here, so any non-empty value runs the block. An empty value
        ' leaves PorcImputado and the totals as they were.
        If Length(data.Value) Then
            Dim dataEng As New DataEngine
            Dim dt As DataTable = dataEng.Filter("vFrmObraCostePorcentajeAsignado", New NumberFilterItem("IDObraHija", data.Current("IDObraHija")))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ' PorcImputado from vFrmObraCostePorcentajeAsignado is the share already assigned
                ' for this sub-project. A result above 100 raises the error instead of being
                ' stored.
                If (dt.Rows(0).Item("PorcImputado") + data.Value) <= 100 Then
                    data.Current.Item("PorcImputado") = data.Value
                Else
                    ApplicationService.GenerateError("No se puede imputar más del 100% del Proyecto.")
                End If
            Else
                ' With no assignment row for the sub-project, the entered percentage is stored as
                ' it is.
                data.Current.Item("PorcImputado") = data.Value
            End If

            ' Each total is that percentage of the matching amount on the row. For example, 25
            ' with ImpPrevA 8000 gives 2000. The Imp*A values are the ones copied by
            ' CambioNObraHija.
            data.Current.Item("TotalPrevA") = (data.Value * data.Current("ImpPrevA")) / 100
            data.Current.Item("TotalPrevVentaA") = (data.Value * data.Current("ImpPrevVentaA")) / 100
            data.Current.Item("TotalRealA") = (data.Value * data.Current("ImpRealA")) / 100
            data.Current.Item("TotalFactA") = (data.Value * data.Current("ImpFactA")) / 100
        End If
    End Sub
#End Region

#Region "Reglas de validación"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
    End Sub

#End Region

End Class
