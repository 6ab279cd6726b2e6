''' <summary>
''' Connector that IntegracionRabbitMQ loads by name (Expertis.TRM.RabbitMQConnector) to announce
''' an invoice sent to the SII.
''' </summary>
Public Interface IRabbitMQ
    Sub SendMessage(ByVal IDFactura As Integer)
End Interface
