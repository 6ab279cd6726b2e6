' Serializable holders that carry data between tasks: one pairs a DataTable with a client ID, the
' other carries client, article and optional company IDs.
Option Compare Text

<System.Serializable()> _
Public Class DataOferta

    Public dt As DataTable
    Public IDCliente As String

    Public Sub New(ByVal dt As DataTable, ByVal IDCliente As String)
        Me.dt = dt
        Me.IDCliente = IDCliente
    End Sub

End Class

<System.Serializable()> _
Public Class DataCliArtEmp

    Public IDCliente As String
    Public IDArticulo As String
    Public IDEmpresa As String

    ''' <summary>
    ''' IDEmpresa defaults to Nothing; fRefCliente uses it to find a client only when IDCliente is
    ''' empty.
    ''' </summary>
    Public Sub New(ByVal IDCliente As String, ByVal IDArticulo As String, Optional ByVal IDEmpresa As String = Nothing)
        Me.IDCliente = IDCliente
        Me.IDArticulo = IDArticulo
        Me.IDEmpresa = IDEmpresa
    End Sub

End Class
