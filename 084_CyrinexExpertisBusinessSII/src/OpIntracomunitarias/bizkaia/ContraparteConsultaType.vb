' Two small XML-serializable types in the SuministroInformacion.xsd namespace that the ConsultaLR
' filter types use as criteria. ContraparteConsultaType names a counterparty by NombreRazon plus
' one identifier that is either a NIF string or an IDOtroType. RangoFechaPresentacionType holds a
' Desde/Hasta pair, and neither type checks its values.
Imports System.Xml.Serialization


Namespace OpIntracomunitarias.bizkaia

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class ContraparteConsultaType

        Private nombreRazonField As String

        ''' <summary>
        ''' The two XmlElement attributes on Item make the serializer choose the element name from
        ''' the runtime type: a String is written as NIF and an IDOtroType as IDOtro, and reading
        ''' fills Item with whichever of the two appeared. Any other type cannot be serialized, and
        ''' Nothing writes neither element.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Desde and Hasta are plain strings, so any assigned text goes into the XML unchanged with
        ''' no date parsing, and nothing checks that Desde comes before Hasta.
        ''' </summary>
        Private desdeField As String

        Private hastaField As String

        '''<remarks/>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property
    End Class
End Namespace
