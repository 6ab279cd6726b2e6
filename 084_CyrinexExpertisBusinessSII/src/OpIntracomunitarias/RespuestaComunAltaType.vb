' Models the common reply to a submission for XmlSerializer. RespuestaComunAltaType holds CSV,
' DatosPresentacion, Cabecera and EstadoEnvio, and seven subclasses each add a RespuestaLinea
' array of one line type. The XmlInclude list on the base lets the serializer choose the right
' subclass from an xsi:type attribute when a reply is read through a base-typed reference, and
' write that attribute when a subclass instance is written the same way. Base members are
' serialized before the subclass's RespuestaLinea elements. None of the classes hold logic; each
' accessor just stores or returns its field.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias


    '''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType))> _
Public Class RespuestaComunAltaType

    ''' <summary>
    ''' This CSV covers the whole submission; line types such as RespuestaExpedidaType and
    ''' RespuestaRecibidaType carry their own CSV for each record.
    ''' </summary>
    Private cSVField As String

    ''' <summary>
    ''' When this is Nothing, the element is left out of the output; Nothing is also what a reply
    ''' without the element deserializes to.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacionType

    ''' <summary>
    ''' CabeceraSii is the same header class that SuministroInformacion carries, so a change to its
    ''' members affects both requests and replies.
    ''' </summary>
    Private cabeceraField As CabeceraSii

    ''' <summary>
    ''' EstadoEnvio is the state of the whole send, separate from the EstadoRegistro that the line
    ''' types carry.
    ''' </summary>
    Private estadoEnvioField As EstadoEnvioType

    '''<comentarios/>
    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set(ByVal value As String)
            Me.cSVField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property DatosPresentacion() As DatosPresentacionType
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacionType)
            ' No property copies or validates its input; the object keeps the reference passed in.
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property Cabecera() As CabeceraSii
        Get
            Return Me.cabeceraField
        End Get
        Set(ByVal value As CabeceraSii)
            Me.cabeceraField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property EstadoEnvio() As EstadoEnvioType
        Get
            Return Me.estadoEnvioField
        End Get
        Set(ByVal value As EstadoEnvioType)
            ' Value is the setter's value parameter; Visual Basic ignores case in identifiers.
            Me.estadoEnvioField = Value
        End Set
    End Property
End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
           "eat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Holds lines of RespuestaOperacionesSegurosType. XmlElement("RespuestaLinea") makes each
        ''' item a sibling RespuestaLinea element after the inherited members, with no wrapping
        ''' array element.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                ' The getter returns the stored array itself, so changes a caller makes to its
                ' items show in this object.
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosType())
                ' Assigning Nothing clears all lines; no RespuestaLinea element is then written on
                ' output.
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
     Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Uses the same flattened RespuestaLinea layout as RespuestaLROperacionesSegurosType, with
        ''' RespuestaAgenciasViajesType items, whose period is the
        ''' RespuestaAgenciasViajesTypePeriodoLiquidacion class.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
     Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Items are RespuestaMetalicoType, which identifies a line by PeriodoLiquidacion and
        ''' Contraparte rather than by an IDFactura.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoType())
                Me.respuestaLineaField = Value
            End Set
        End Property

    End Class

    '''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
       "eat/ssii/fact/ws/RespuestaSuministro.xsd")> _
Public Class RespuestaLROComunitariasType
    Inherits RespuestaComunAltaType

    ''' <summary>
    ''' Items are RespuestaComunitariaType, each holding an IDFactura of IDFacturaComunitariaType
    ''' plus a RefExterna.
    ''' </summary>
    Private respuestaLineaField() As RespuestaComunitariaType

    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaComunitariaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaComunitariaType())
            ' On reading, the serializer gathers the RespuestaLinea elements into a new array and
            ' assigns it through this setter.
            Me.respuestaLineaField = Value
        End Set
    End Property
End Class

    '''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRBienesInversionType
    Inherits RespuestaComunAltaType

    ''' <summary>
    ''' Items are RespuestaBienType, which carries both a period and an IDFactura, plus
    ''' IdentificacionBien.
    ''' </summary>
    Private respuestaLineaField() As RespuestaBienType

    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaBienType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaBienType())
            Me.respuestaLineaField = Value
        End Set
    End Property
End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
     Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Items are RespuestaRecibidaType, so RespuestaExpedidaType items cannot be placed here;
        ''' the element type of the array decides which line shape the serializer reads.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
     Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Items are RespuestaExpedidaType. Apart from the IDFactura type, it matches
        ''' RespuestaRecibidaType field for field, so keeping the two aligned means editing both.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class




End Namespace
