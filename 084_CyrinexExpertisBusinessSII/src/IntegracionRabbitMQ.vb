' Loads a RabbitMQ connector assembly at run time and creates its connector type by reflection, so
' an invoice ID can be sent as a message with no compile-time reference to that assembly.
' SendRabbitMessage runs the factory as a task and sends nothing if no instance comes back.
Imports System.IO
Imports System.Reflection
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class IntegracionRabbitMQ
    Private Const _assemblyFile As String = "Expertis.TRM.RabbitMQConnector.dll"
    Private Const _typeName As String = "Expertis.TRM.RabbitMQConnector.RabbitMQ"

    <Task()> Public Shared Function CreateIRabbitMQClass(ByVal data As Object, ByVal services As ServiceProvider) As IRabbitMQ
        If Length(_assemblyFile) > 0 And Length(_typeName) > 0 Then

            Dim ensamblado As [Assembly]
            ' A relative path is checked against the process working directory. If the file is not
            ' there, the assembly is loaded by its simple name instead.
            If File.Exists(_assemblyFile) Then
                ensamblado = [Assembly].LoadFrom(_assemblyFile)
            Else
                ensamblado = [Assembly].Load(Path.GetFileNameWithoutExtension(Path.GetFileName(_assemblyFile)))
            End If

            If ensamblado IsNot Nothing Then
                ' The type lookup ignores case. A missing type gives Nothing, but a found type
                ' that does not implement IRabbitMQ makes CType throw.
                CreateIRabbitMQClass = CType(ensamblado.CreateInstance(_typeName, True), IRabbitMQ)
            End If
        End If
    End Function

    <Task()> Public Shared Sub SendRabbitMessage(ByVal IDFactura As Integer, ByVal services As ServiceProvider)
        Dim rabbitInterface = ProcessServer.ExecuteTask(Of Object, IRabbitMQ)(AddressOf CreateIRabbitMQClass, Nothing, services)
        If Not rabbitInterface Is Nothing Then
            rabbitInterface.SendMessage(IDFactura)
        End If
    End Sub
End Class
