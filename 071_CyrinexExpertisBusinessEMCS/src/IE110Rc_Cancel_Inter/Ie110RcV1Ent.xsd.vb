' Holds the request body for the Ie110RcV1 call in the service class below: an XML-serialisable
' type carrying one string, clave, written in the namespace named by its XmlType attribute.
Namespace IE110Rc_Cancel_Inter
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/Detall"& _ 
        "eV4Ent.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DetalleV4Ent
        
        ''' <summary>
        ''' Left Nothing, the clave element is left out of the serialised request.
        ''' </summary>
        Private claveField As String
        
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
End Namespace
