' Predicates over delivery-note line rows pick lines that are not invoiced and whose stock is
' already updated, then split them by accounting state. Two of them also require the row to be the
' line currently selected in GridLineaAlbaran. A small structure groups five strings.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Financiero

Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Shared and independent of the grid, so it can test any line row; any Contabilizado value
    ''' other than NoContabilizado passes.
    ''' </summary>
    Private Shared Function LineaActualizadaContabilizada(ByVal c As DataRow) As Boolean
        ' Each IsNull check comes before its comparison, and AndAlso short-circuits, so a DBNull
        ' field yields False instead of being compared.
        Return Not c.IsNull("EstadoFactura") AndAlso c("EstadoFactura") = enumavlEstadoFactura.avlNoFacturado _
            AndAlso Not c.IsNull("EstadoStock") AndAlso c("EstadoStock") = enumavlEstadoStock.avlActualizado _
            AndAlso Not c.IsNull("Contabilizado") AndAlso c("Contabilizado") <> enumContabilizado.NoContabilizado
    End Function

    ''' <summary>
    ''' Returns the raw column value without conversion, so a null field comes back as DBNull.Value.
    ''' </summary>
    Private Shared Function IDLineaAlbaranDe(ByVal c As DataRow) As Object
        Return c("IDLineaAlbaran")
    End Function

    ''' <summary>
    ''' Passes any Contabilizado value except Contabilizado, NoContabilizado included, and only for
    ''' the row whose IDLineaAlbaran equals the grid's current value.
    ''' </summary>
    Private Function LineaActualSinContabilizar(ByVal c As DataRow) As Boolean
        Return Not c.IsNull("EstadoFactura") AndAlso c("EstadoFactura") = enumavlEstadoFactura.avlNoFacturado _
            AndAlso Not c.IsNull("EstadoStock") AndAlso c("EstadoStock") = enumavlEstadoStock.avlActualizado _
            AndAlso Not c.IsNull("Contabilizado") AndAlso c("Contabilizado") <> enumContabilizado.Contabilizado _
            AndAlso c("IDLineaAlbaran") = GridLineaAlbaran.Value("IDLineaAlbaran")
    End Function

    ''' <summary>
    ''' Same test as LineaActualizadaContabilizada, narrowed to the grid's current line, which is
    ''' why it is an instance method.
    ''' </summary>
    Private Function LineaActualContabilizada(ByVal c As DataRow) As Boolean
        Return Not c.IsNull("EstadoFactura") AndAlso c("EstadoFactura") = enumavlEstadoFactura.avlNoFacturado _
            AndAlso Not c.IsNull("EstadoStock") AndAlso c("EstadoStock") = enumavlEstadoStock.avlActualizado _
            AndAlso Not c.IsNull("Contabilizado") AndAlso c("Contabilizado") <> enumContabilizado.NoContabilizado _
            AndAlso c("IDLineaAlbaran") = GridLineaAlbaran.Value("IDLineaAlbaran")
    End Function

    ''' <summary>
    ''' Value type whose five strings stay Nothing until assigned.
    ''' </summary>
    Public Structure UdtTipoAlbaran
        Public Normal As String
        Public Servicio As String
        Public Deposito As String
        Public Consumo As String
        Public RetornoAlquiler As String
    End Structure
End Class
