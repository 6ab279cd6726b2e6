' Models one LRFacturasRecibidas record, pairing IDFactura with FacturaRecibida after the
' RegistroSii members.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRFacturasRecibidasType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Uses IDFacturaRecibidaType here. The query filter and the response use
    ''' IDFacturaRecibidaNombreBCType instead, for their paging key and identifier.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaType
    
    ''' <summary>
    ''' Invoice details in one FacturaRecibidaType object, written after IDFactura.
    ''' </summary>
    Private facturaRecibidaField As FacturaRecibidaType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FacturaRecibida() As FacturaRecibidaType
        Get
            Return Me.facturaRecibidaField
        End Get
        Set
            Me.facturaRecibidaField = value
        End Set
    End Property
End Class
End Namespace
