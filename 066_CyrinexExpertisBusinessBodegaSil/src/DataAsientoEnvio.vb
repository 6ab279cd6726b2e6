''' <summary>
''' Serializable send request that adds an operation type and a test-mode flag to the entry Guids,
''' storing both through the base-class properties.
''' </summary>
<Serializable()> _
Public Class DataAsientoEnvio
    Inherits DataAsientos

    Public Sub New(ByVal idAsientos() As Guid, ByVal TipoOperacion As SilicieTipoOperacion, ByVal ModoTest As Boolean)
        MyBase.New(idAsientos)
        Me.TipoOperacion = TipoOperacion
        Me.ModoTest = ModoTest
    End Sub

End Class
