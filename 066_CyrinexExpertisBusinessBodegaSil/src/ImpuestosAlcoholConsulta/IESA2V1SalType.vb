' Wraps the IESA2V1 operation's output, which holds either an error message or the query response
' in one Object-typed field.
Namespace ImpuestosAlcoholConsulta

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1.wsdl")> _
    Partial Public Class IESA2V1SalType

        Private itemField As Object

        ''' <summary>
        ''' The two XmlElement attributes form a choice. On read, an ErrorSalida element yields a
        ''' MensajeError and an IESA2V1Sal element yields an IESA2V1Sal. On write, the runtime type
        ''' of Item picks the element name, so code reading Item must test its type with TypeOf
        ''' before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), Namespace:="https://www3.agenciatributaria.gob.es/static_fi" & _
         "les/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd"), _
         System.Xml.Serialization.XmlElementAttribute("IESA2V1Sal", GetType(IESA2V1Sal), Namespace:="https://www3.agenciatributaria.gob.es/static_fil" & _
         "es/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal." & _
         "xsd")> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = Value
            End Set
        End Property
    End Class
End Namespace
