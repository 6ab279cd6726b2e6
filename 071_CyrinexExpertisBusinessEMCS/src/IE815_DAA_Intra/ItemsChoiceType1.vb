Namespace IE815_DAA_Intra

    ''' <summary>
    ''' Which element each item of an XML signature's PGPData holds (PGPDataType.ItemsElementName).
    ''' </summary>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=False)>
    Public Enum ItemsChoiceType1
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>
        Item
        PGPKeyID
        PGPKeyPacket
    End Enum

End Namespace
