Option Compare Text
''' <summary>
''' Clase para el suministro de facturas (emitidas y recibidas)
''' </summary>
''' <remarks>
'''Suministro de facturas se tendrían que hacer llamadas parametrizadas con distintos parámetros:
'''Alta
'''Modificación
'''Baja
''' </remarks>
<Serializable()> _
Public Class DataSuministroBienesInversion
    Public IDs As String()
    Public TipoOperacion As enumSIITipoOperacion
    ''' <summary>
    ''' dtBienesInversion is not set by the constructor.
    ''' </summary>
    Public dtBienesInversion As DataTable
    Sub New(ByVal TipoOperacion As enumSIITipoOperacion, ByVal IDs As String())
        ' The caller's array itself is kept, so later changes to it show here.
        Me.IDs = IDs
        Me.TipoOperacion = TipoOperacion
    End Sub
End Class
