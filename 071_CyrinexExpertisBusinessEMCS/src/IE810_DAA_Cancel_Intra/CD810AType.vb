Namespace IE810_DAA_Cancel_Intra

    ''' <summary>
    ''' The cancellation of an e-DA as it is sent (element CD810A of Ie810V32Ent.xsd): header,
    ''' body with the cancelled document and its reason, the XML signature the screens add, and the Test attribute of a test send.
    ''' The reply comes back as CD810AType1 (Ie810V32Sal.xsd).
    ''' </summary>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Ent.xsd")>
    Public Class CD810AType
        Public Property Header As HeaderType
        Public Property Body As BodyType
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
        Public Property Signature As SignatureType
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Test As String
    End Class

End Namespace
