' Declares three XmlSerializer types in the SuministroInformacion.xsd namespace, rather than the
' RespuestaSuministro.xsd namespace used by the response types. SuministroInformacionBaja wraps a
' single CabeceraSiiBaja header. CabeceraSii is the header carried by RespuestaComunAltaType.
' RegistroDuplicadoType is the nested block referenced by the RegistroDuplicado property of the
' response line types. All accessors store or return their fields with no checks, and child
' elements follow declaration order.
Option Compare Text
Option Strict On
Option Explicit On


Namespace OpTrascendenciaTributaria.bizkaia

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class SuministroInformacionBaja

        ''' <summary>
        ''' Sole member; while it is null, XmlSerializer writes SuministroInformacionBaja with no
        ''' child elements.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        '''<remarks/>
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                ' Returns the stored header reference, not a copy.
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraSii

        ''' <summary>
        ''' Version element typed VersionSiiType, written first in the header.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Titular typed PersonaFisicaJuridicaESType, a different type from the
        ''' PersonaFisicaJuridicaType used for Contraparte in the line types.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Typed ClaveTipoComunicacionType and written last in the header.
        ''' </summary>
        Private tipoComunicacionField As ClaveTipoComunicacionType

        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set(ByVal value As ClaveTipoComunicacionType)
                Me.tipoComunicacionField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class RegistroDuplicadoType

        ''' <summary>
        ''' Typed EstadoRegistroSIIType, not the EstadoRegistroType that the enclosing response line
        ''' uses for its own status.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        ''' <summary>
        ''' Integer in the schema but stored as a String, so codes arrive as text and need parsing
        ''' for numeric use.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Error text for the duplicate block; null when absent.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                ' Stores the value as given; no mapping between the two status types happens here.
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

End Namespace
