' Serializable container that travels with the logical call context, pairing one process-log
' record with stock updates, which start as an empty array.
Option Compare Text

Imports System.Runtime.Remoting.Messaging
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

<Serializable()> _
Public Class MntoOTLogProcess
    Implements ILogicalThreadAffinative

    Public CreateData As LogProcess
    Public StockUpdateData() As StockUpdateData = New StockUpdateData() {}

End Class
