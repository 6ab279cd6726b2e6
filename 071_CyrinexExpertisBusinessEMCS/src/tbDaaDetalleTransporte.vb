Imports System.Data.SqlTypes
Imports System.Data.SqlClient

Partial Public Class tbDaaDetalleTransporte

#Region " Custom code"

#End Region

End Class
