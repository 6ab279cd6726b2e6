' Models one LRBajaBienesInversion record: an invoice identifier, an item identification and an
' external reference. They are serialized after the RegistroSii members, in declaration order.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaBienesInversionType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Uses IDFacturaComunitariaType, the same identifier type as LRBienesInversionType and the
    ''' OperacionIntracomunitaria records in this namespace.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' Free text; no length or format check happens here.
    ''' </summary>
    Private identificacionBienField As String
    
    ''' <summary>
    ''' RefExterna is a plain string set by the caller and written as given; nothing in this class
    ''' derives it from the other fields.
    ''' </summary>
    Private refExternaField As String
    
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
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set
            Me.identificacionBienField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set
            Me.refExternaField = value
        End Set
    End Property
End Class
End Namespace
