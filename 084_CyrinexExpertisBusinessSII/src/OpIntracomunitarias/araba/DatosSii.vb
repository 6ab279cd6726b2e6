' Maps two invoice-identification shapes to XML for XmlSerializer. The received-invoice shape
' names its issuer by NombreRazon plus either a NIF or an IDOtro element. The issued-invoice shape
' names its issuer by NIF alone. Each outer class holds its issuer as a nested class marked as an
' anonymous schema type, so the issuer's elements are written inline inside IDEmisorFactura with
' no type name of their own. The classes hold no logic: values pass through the properties
' unchanged, and the filter and response classes in the second file embed these shapes as their
' IDFactura.
Namespace OpIntracomunitarias.araba

#Region "Consulta Facturas Recibidas/Pagos"
    ''' <comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Issuer block of a received invoice. When it is Nothing, XmlSerializer writes no
        ''' IDEmisorFactura element, and the identifier goes out with only its number and date.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ''' <summary>
        ''' Written after IDEmisorFactura and before the date, because XmlSerializer emits members
        ''' in declaration order; omitted when Nothing.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date is kept as text, so it is sent exactly as set and read exactly as
        ''' received, with no date parsing or format check in this class.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<comentarios/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ''' <summary>
        ''' Issuer name, written before the NIF or IDOtro choice that follows it in declaration
        ''' order.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String or an IDOtroType, never both. The two XmlElement attributes on
        ''' Item pick the element name from the runtime type when writing, and pick the type from
        ''' the element name when reading. For example, Item = "X1" is written as
        ''' &lt;NIF&gt;X1&lt;/NIF&gt;.
        ''' </summary>
        Private itemField As Object

        '''<comentarios/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' Any object other than a String or an IDOtroType is accepted by this setter, but
                ' it makes serialization fail, because no element name is mapped to that type.
                Me.itemField = value
            End Set
        End Property
    End Class
#End Region



    ''' <comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaBCType

        ''' <summary>
        ''' Issuer of an issued invoice. Unlike the received-invoice variant, it carries only a NIF,
        ''' with no name and no IDOtro choice.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        '''<comentarios/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

        ''' <summary>
        ''' Sole member of the anonymous issuer type. It is written as a NIF element directly inside
        ''' IDEmisorFactura and left out when Nothing.
        ''' </summary>
        Private nIFField As String

        '''<comentarios/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

End Namespace
