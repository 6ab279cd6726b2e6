' Keeps each progress quantity in step with its percentage of the planned work quantity for three
' tracks: planned, real for the customer and real for production. GetBusinessRules ties each of
' the six fields to a handler. A changed percentage yields its quantity, and a changed quantity
' yields its percentage. Both directions read QPrevTrabajo from the rule context, not from the
' current row, and round through xRound to 2. Every handler does nothing when its incoming value
' is empty.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ObraTrabajoAvance
       Inherits BE.BusinessHelper

       Private Const cnEntidad As String = "tbObraTrabajoAvance"

#Region " Constructores "

	Public Sub New()
		MyBase.New(cnEntidad)
       End Sub

#End Region

       ''' <summary>
       ''' Registers three percentage-to-quantity rules and three quantity-to-percentage rules, so
       ''' an edit on either side of a pair refreshes the other.
       ''' </summary>
       Public Overrides Function GetBusinessRules() As Expertis.Engine.BE.BusinessRules
           Dim oBrs As New Expertis.Engine.BE.BusinessRules
           oBrs.Add("PorcentajePrevisto", AddressOf CambioPorcentajePrevisto)
           oBrs.Add("PorcentajeRealCliente", AddressOf CambioPorcentajePrevistoCliente)
           oBrs.Add("PorcentajeRealProduccion", AddressOf CambioPorcentajePrevistoProduccion)
           oBrs.Add("AvancePrevisto", AddressOf CambioAvancePrevisto)
           oBrs.Add("AvanceRealCliente", AddressOf CambioAvanceCliente)
           oBrs.Add("AvanceRealProduccion", AddressOf CambioAvanceProduccion)

           Return oBrs
       End Function

       ''' <summary>
       ''' Example: with QPrevTrabajo = 200 and a new PorcentajePrevisto of 25, AvancePrevisto
       ''' becomes 200 * (25 / 100) = 50. Unlike the quantity handlers, this direction has no guard
       ''' on QPrevTrabajo.
       ''' </summary>
       <Task()> Public Shared Sub CambioPorcentajePrevisto(ByVal data As Expertis.Engine.BE.BusinessRuleData, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
           ' An empty value leaves the paired quantity as it was rather than clearing it.
           If Length(data.Value) > 0 Then
               data.Current("AvancePrevisto") = xRound((data.Context("QPrevTrabajo") * (data.Value / 100)), 2)
           End If
       End Sub

       <Task()> Public Shared Sub CambioPorcentajePrevistoCliente(ByVal data As Expertis.Engine.BE.BusinessRuleData, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
           If Length(data.Value) > 0 Then
               data.Current("AvanceRealCliente") = xRound((data.Context("QPrevTrabajo") * (data.Value / 100)), 2)
           End If
       End Sub

       <Task()> Public Shared Sub CambioPorcentajePrevistoProduccion(ByVal data As Expertis.Engine.BE.BusinessRuleData, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
           If Length(data.Value) > 0 Then
               data.Current("AvanceRealProduccion") = xRound((data.Context("QPrevTrabajo") * (data.Value / 100)), 2)
           End If
       End Sub

       ''' <summary>
       ''' Reverse of CambioPorcentajePrevisto. With QPrevTrabajo = 200 and an AvancePrevisto of 50,
       ''' PorcentajePrevisto becomes 100 * 50 / 200 = 25.
       ''' </summary>
       <Task()> Public Shared Sub CambioAvancePrevisto(ByVal data As Expertis.Engine.BE.BusinessRuleData, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
           If Length(data.Value) > 0 Then
               ' Dividing only when QPrevTrabajo is positive avoids division by zero. A zero or
               ' negative planned quantity forces the percentage to 0.
               If data.Context("QPrevTrabajo") > 0 Then
                   data.Current("PorcentajePrevisto") = xRound((100 * data.Value) / data.Context("QPrevTrabajo"), 2)
               Else
                   data.Current("PorcentajePrevisto") = 0
               End If
           End If
       End Sub

       <Task()> Public Shared Sub CambioAvanceCliente(ByVal data As Expertis.Engine.BE.BusinessRuleData, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
           If Length(data.Value) > 0 Then
               If data.Context("QPrevTrabajo") > 0 Then
                   data.Current("PorcentajeRealCliente") = xRound((100 * data.Value) / data.Context("QPrevTrabajo"), 2)
               Else
                   data.Current("PorcentajeRealCliente") = 0
               End If
           End If
       End Sub

       <Task()> Public Shared Sub CambioAvanceProduccion(ByVal data As Expertis.Engine.BE.BusinessRuleData, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
           If Length(data.Value) > 0 Then
               If data.Context("QPrevTrabajo") > 0 Then
                   data.Current("PorcentajeRealProduccion") = xRound((100 * data.Value) / data.Context("QPrevTrabajo"), 2)
               Else
                   data.Current("PorcentajeRealProduccion") = 0
               End If
           End If
       End Sub

   End Class
