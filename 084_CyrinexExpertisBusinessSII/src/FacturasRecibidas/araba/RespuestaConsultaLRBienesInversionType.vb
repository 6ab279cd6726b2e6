' Maps the BienesInversion records response in the RespuestaConsultaLR.xsd namespace for
' XmlSerializer. It adds one flat list of records to the elements inherited from
' RespuestaConsultaLRFacturasType.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The setter stores the array as given and the getter returns it. The index order a caller
        ''' sees is therefore the order of the elements that were read or will be written.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        ''' <summary>
        ''' The element name says BienesInversion while the item class is
        ''' RegistroRespuestaConsultaBienesType. Only the XmlElement name appears in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

End Namespace
