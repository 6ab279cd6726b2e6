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
Public Class DataSuministroFacturas
    Public IDFacturas As Integer()
    Public TipoOperacion As enumSIITipoOperacion
    ''' <summary>
    ''' dtFacturas is not set by the constructor.
    ''' </summary>
    Public dtFacturas As DataTable
    Sub New(ByVal TipoOperacion As enumSIITipoOperacion, ByVal IDFacturas As Integer())
        Me.TipoOperacion = TipoOperacion
        ' The caller's array itself is kept, so later changes to it show here.
        Me.IDFacturas = IDFacturas
    End Sub
End Class
