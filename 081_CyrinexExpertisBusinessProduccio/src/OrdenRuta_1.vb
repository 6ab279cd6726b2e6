' Adds a batch entry point that replans several manufacturing orders in turn through
' RecalcularProgramacionOrden.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class OrdenRuta
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    <Task()> Public Shared Sub RecalcularProgramacion(ByVal IDOrden() As Integer, ByVal services As ServiceProvider)
        ' A null or empty array does nothing.
        If Not IDOrden Is Nothing AndAlso IDOrden.Length > 0 Then
            For Each id As Integer In IDOrden
                ProcessServer.ExecuteTask(Of Integer)(AddressOf OrdenRuta.RecalcularProgramacionOrden, id, services)
            Next
        End If
    End Sub

End Class
