Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' The stock state of a purchase delivery note line (tbAlbaranCompraLinea.EstadoStock) as the
    ''' purchase invoicing reads it: still to update, updated, and one that updates no stock (the
    ''' values of enumaclEstadoStock).
    ''' </summary>
    Public Enum EnumEstadoStock
        EstadoStock_NoActualizado = enumaclEstadoStock.aclNoActualizado
        EstadoStock_Actualizado = enumaclEstadoStock.aclActualizado
        EstadoStock_NoActualizar = enumaclEstadoStock.aclSinGestion
    End Enum
End Namespace
