Option Compare Text
''' <summary>
''' Clase para saber que operaciones intracomunitarias estan en el SII
''' </summary>
<Serializable()> _
Public Class DataInfoOpIntracomunitarias
    Public IDFactura As Integer
    ''' <summary>
    ''' The empty default is always overwritten by the constructor, so passing Nothing leaves
    ''' Nothing.
    ''' </summary>
    Public IDElementos As String() = New String() {}
    ''' <summary>
    ''' The operation type applies to every element in IDElementos.
    ''' </summary>
    Public TipoOpIntracomunitaria As enumSIIOpIntracomunitaria

    Sub New(ByVal IDFactura As Integer, ByVal IDElementos As String(), ByVal TipoOpIntracomunitaria As enumSIIOpIntracomunitaria)
        Me.IDFactura = IDFactura
        Me.IDElementos = IDElementos
        Me.TipoOpIntracomunitaria = TipoOpIntracomunitaria
    End Sub
End Class
