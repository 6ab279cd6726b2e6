' Models one LRBienesInversion record: an invoice identifier and the BienesInversion data,
' following the RegistroSii members.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBienesInversionType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Invoice identifier, of the same type as in LRBajaBienesInversionType.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' A single BienDeInversionType object, not an array, so one record carries one BienesInversion
    ''' element. The serializer writes it after IDFactura.
    ''' </summary>
    Private bienesInversionField As BienDeInversionType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property BienesInversion() As BienDeInversionType
        Get
            Return Me.bienesInversionField
        End Get
        Set
            Me.bienesInversionField = value
        End Set
    End Property
End Class
End Namespace
