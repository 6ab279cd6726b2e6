''' <summary>
''' Serializable holder of a Guid IDDaa and string NDaa, both set by the constructor and left as
''' public writable fields.
''' </summary>
<Serializable()> _
Public Class DataEnviosDAA
    Public IDDaa As Guid
    Public NDaa As String

    Public Sub New(ByVal IDDaa As Guid, ByVal NDaa As String)
        Me.IDDaa = IDDaa
        Me.NDaa = NDaa
    End Sub
End Class
