Imports System.Data.SqlTypes
Imports System.Data.SqlClient

Partial Public Class tbDaaDetalleDocumento

#Region " Custom code"

#End Region

End Class
