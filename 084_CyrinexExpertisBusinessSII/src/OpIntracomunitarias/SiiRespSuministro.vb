' Holds the classes XmlSerializer maps to the SII reply for baja submissions. It also holds the
' header class that reply shares with SuministroInformacionBaja, and the presenter and titular
' classes. RespuestaComunBajaType carries the batch-level CSV, DatosPresentacion, Cabecera and
' EstadoEnvio. Each RespuestaLRBaja subclass adds an array of RespuestaLinea items, and each item
' holds one record's identifying data, EstadoRegistro, error code and error text. Every class is
' only private fields behind get/set properties, with no validation or defaults, so values arrive
' exactly as deserialized and nothing enforces the schema's required elements. Element names come
' from property names and namespaces from each class's XmlType attribute, so renaming either
' changes which XML these classes match.
Imports System.Xml.Serialization
Imports System.Xml

Namespace OpIntracomunitarias


#Region " ESQUEMA BAJA CLAVE OPERACION "

    ''' <summary>
    ''' The XmlInclude list registers every RespuestaLRBaja subclass below with XmlSerializer, so a
    ''' serializer built for RespuestaComunBajaType accepts an xsi:type naming any of them and can
    ''' write their instances through the base type. A new subclass must be listed here too, or
    ''' serializing it through the base type throws InvalidOperationException. Serializable permits
    ''' binary serialization of the field graph, DebuggerStepThrough makes the debugger skip these
    ''' accessors, and DesignerCategory code keeps the designer from opening the class as a
    ''' component; the same attributes repeat on every class here.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunBajaType

        ''' <summary>
        ''' Batch-level CSV for the submission as a whole; each line class keeps its own separate
        ''' CSV field. It is Nothing when the reply lacks the element, because the serializer leaves
        ''' unmatched reference fields at their default.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Declared in a class with the RespuestaSuministro namespace, so the DatosPresentacion
        ''' element itself is qualified by that namespace while its children use the
        ''' SuministroInformacion namespace of DatosPresentacionType; an element in the wrong
        ''' namespace is skipped on reading and this field stays Nothing.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Same CabeceraSiiBaja class that SuministroInformacionBaja uses, so a header read here
        ''' can be assigned there without conversion; both properties then refer to one instance.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        ''' <summary>
        ''' Status of the whole send, kept apart from the EstadoRegistro carried by each
        ''' RespuestaLinea item of the subclasses.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' XmlSerializer writes base-class members before derived ones and, within a class, in
        ''' declaration order, so output runs CSV, DatosPresentacion, Cabecera, EstadoEnvio, then
        ''' the subclass's RespuestaLinea elements; reordering these properties reorders the XML.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                ' Setters store the value as given with no check; empty strings and Nothing are
                ' accepted, and a Nothing reference makes the serializer omit the element on
                ' output.
                Me.cSVField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                Me.cabeceraField = value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' NIF del presentador de la información (<bold>obligatorio</bold>)
    ''' <br>Fecha y hora de presentación de la liquidación ante la AEAT (<bold>obligatorio</bold>)</br>
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class DatosPresentacionType

        ''' <summary>
        ''' Presenter data kept as two raw strings. TimestampPresentacion is never parsed here, so
        ''' its format is whatever the reply carried, and a caller needing a DateTime must convert
        ''' it and handle a failed parse. Child elements take this class's SuministroInformacion
        ''' namespace, not the response namespace of the element containing them.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' Being a String rather than a DateTime, the timestamp goes through no culture or
        ''' time-zone conversion, so its text round-trips exactly through serialize and deserialize.
        ''' </summary>
        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Header reused by RespuestaComunBajaType and SuministroInformacionBaja, with exactly two
    ''' children written in order, IDVersionSii then Titular, both in the SuministroInformacion
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class CabeceraSiiBaja

        ''' <summary>
        ''' Kept as VersionSiiType, whose own definition decides the text written for it; this class
        ''' does no version handling of its own.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' The titular uses PersonaFisicaJuridicaESType, which has only name and NIF strings,
        ''' unlike the PersonaFisicaJuridicaType used for Contraparte on the Metalico and
        ''' OperacionesSeguros lines.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Serialized under the property name IDVersionSii, so renaming this property renames the
        ''' element and the field no longer fills from existing replies.
        ''' </summary>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        ''' <summary>
        ''' Datos identificativos (<bold>obligatorio</bold>)
        ''' <br>del obligado tributario que remite el SII</br>
        ''' </summary>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Apellidos y razón social del contribuyente (<bold>obligatorio</bold>)
    ''' <br>NIF de la persona física que firma por la persona jurídica (<bold>obligatorio</bold>)
    ''' <br>NIF del obligado tributario (<bold>obligatorio</bold>)</br>
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' All three identity fields are plain strings with no format or check-character validation
        ''' here; a malformed NIF is carried through unchanged in both directions.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' When Nothing, the element is left out on output, so a titular with no representative
        ''' serializes with just NombreRazon and NIF.
        ''' </summary>
        Private nIFRepresentanteField As String

        ''' <summary>
        ''' Declared last, so NIF is written after NombreRazon and NIFRepresentante; moving it
        ''' changes element order.
        ''' </summary>
        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(ByVal value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries only the shared header and no record array, so an instance serializes as a single
    ''' Cabecera element and nothing else.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class SuministroInformacionBaja

        Private cabeceraField As CabeceraSiiBaja

        ''' <summary>
        ''' Returns the stored header object, not a copy, so edits through it also show in any
        ''' response holding the same instance.
        ''' </summary>
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

#End Region

#Region " RESPUESTA BAJA LR CLAVE OPERACION "

    ''' <summary>
    ''' Received-invoice baja response: base batch fields first, then one RespuestaRecibidaBajaType
    ''' per RespuestaLinea element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' No initializer, so this is Nothing until the serializer or a caller sets it; loops over
        ''' RespuestaLinea must check for Nothing before reading Length.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaBajaType

        ''' <summary>
        ''' XmlElement with this name flattens the array, so each item becomes its own
        ''' RespuestaLinea element directly inside the response, with no wrapping list element. For
        ''' example, three items produce three consecutive RespuestaLinea elements after
        ''' EstadoEnvio, and reading two such elements yields an array of Length 2.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                ' Returns the stored array itself, not a copy, so changing an item through this
                ' getter changes this response object.
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Payment-line response; its items are RespuestaRecibidaPagoType, which has no RefExterna or
    ''' CSV.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaRecibidaPagoType

        ''' <summary>
        ''' Same flattening as the other subclasses: one RespuestaLinea element per item, and none
        ''' at all when the array is Nothing or empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaPagoType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Datos referentes al registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Items identify the record with IDFacturaExpedidaType, the only line class in this file
        ''' using that identifier class.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Datos referentes al registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Items are RespuestaBienBajaType, whose lines add PeriodoLiquidacion and
        ''' IdentificacionBien around IDFactura.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaBienBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Items use IDFacturaComunitariaType, the same identifier class that RespuestaBienBajaType
        ''' uses.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Items carry no invoice identifier; each RespuestaMetalicoBajaType line is keyed by its
        ''' period and Contraparte instead.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Items are RespuestaAgenciasViajesBajaType lines, one per RespuestaLinea element.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Items are RespuestaOperacionesSegurosBajaType, a different class from the
        ''' RespuestaOperacionesSegurosType declared near the end of this file. The two cannot stand
        ''' in for each other in this array.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType


        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

#End Region

    ''' <summary>
    ''' One result line for an issued-invoice record. The same layout recurs in the comunitaria and
    ''' recibida lines, and, with period and IdentificacionBien added, in the bien line: IDFactura,
    ''' RefExterna, EstadoRegistro, CodigoErrorRegistro, DescripcionErrorRegistro, CSV. There is no
    ''' shared base class, so code handling all of them works per type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaExpedidaBajaType

        ''' <summary>
        ''' Identificador de las facturas (<bold>obligatorio</bold>)
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        ''' <summary>
        ''' Reference string passed through unparsed, with no length or format check.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Error code held as text; the property below marks its schema type.
        ''' </summary>
        Private codigoErrorRegistroField As String


        ''' <summary>
        ''' Error text paired with CodigoErrorRegistro; each is Nothing whenever the reply omits its
        ''' element for this line.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' IDFactura is declared first in this class, so it is written before RefExterna and the
        ''' status fields.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' Per-line status, read item by item across RespuestaLinea and independent of the batch
        ''' EstadoEnvio on the enclosing response.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType integer tags the element as xs:integer while the value stays a String, so codes
        ''' must be parsed before numeric comparison; plain string equality would treat 0100 and 100
        ''' as different values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Line-level CSV, separate from the batch CSV inherited by the enclosing response.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identificador de las facturas (<bold>obligatorio</bold>)
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunitariaBajaType

        ''' <summary>
        ''' Result line for a comunitaria record, keyed by IDFacturaComunitariaType; otherwise it
        ''' has the same fields, in the same order, as RespuestaExpedidaBajaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' As on the other lines, the code is text tagged xs:integer and needs parsing for numeric
        ''' checks.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Result line for a received-invoice record, keyed by IDFacturaRecibidaNombreBCType, the same
    ''' identifier class the payment line uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaBajaType

        ''' <summary>
        ''' Identificador de las facturas (<bold>obligatorio</bold>)
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Payment result line with only IDFactura, EstadoRegistro, CodigoErrorRegistro and
    ''' DescripcionErrorRegistro. Logic that reads RefExterna or CSV from the other line classes has
    ''' no counterpart here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' Identificador de las facturas (<bold>obligatorio</bold>)
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same text-tagged-as-integer code as the other lines; parse before comparing numerically.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identificador de las facturas (<bold>obligatorio</bold>)
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaType

        ''' <summary>
        ''' Bien result line: PeriodoLiquidacion is declared first, so it is written before
        ''' IDFactura, followed by IdentificacionBien, RefExterna and the usual status fields.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion


        ''' <summary>
        ''' Identificador de las facturas (<bold>obligatorio</bold>)
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Plain string, stored as received and never parsed or checked.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Uses its own period class, identical in shape to the Metalico and AgenciasViajes ones
        ''' but a separate type. Instances cannot be assigned across these properties; copy
        ''' Ejercicio and Periodo instead.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienBajaTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Ejercicio y periodo al que corresponde la declaración
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaTypePeriodoLiquidacion
        ''' <summary>
        ''' AnonymousType True maps this class to an inline schema type with no name of its own, so
        ''' no xsi:type can select it. Ejercicio stays a String and is never parsed or
        ''' range-checked, while Periodo holds a TipoPeriodoType value.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Datos referentes al registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoBajaType

        ''' <summary>
        ''' Metalico result line with no IDFactura and no RefExterna. The line is identified by
        ''' PeriodoLiquidacion and Contraparte, written in that order ahead of EstadoRegistro.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Datos identificativos de la contraparte (<bold>obligatorio</bold>)
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Per-line status, independent of the batch EstadoEnvio on the enclosing response.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Its own period class again, so a RespuestaBienBajaTypePeriodoLiquidacion instance cannot
        ''' be assigned here even though both hold the same two members.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoBajaTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Datos identificativos de la contraparte (<bold>obligatorio</bold>)
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Código del error devuelto según la codificación del SII
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Ejercicio y periodo al que corresponde la declaración
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion
        ''' <summary>
        ''' Same two members as RespuestaBienBajaTypePeriodoLiquidacion, also an anonymous inline
        ''' type, declared separately so each line class keeps its own period class.
        ''' </summary>
        Private ejercicioField As String
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Ejercicio y periodo al que corresponde la declaración
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
        ''' <summary>
        ''' Period class for the AgenciasViajes line: again Ejercicio as unparsed text and Periodo
        ''' as TipoPeriodoType, anonymous and not interchangeable with the other two.
        ''' </summary>
        Private ejercicioField As String
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class


#Region " RESPUESTA OPERACIONES SEGUROS "


    ''' <summary>
    ''' Datos referentes al registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
         "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaOperacionesSegurosType

        ''' <summary>
        ''' OperacionesSeguros result line that follows the Metalico layout of period and
        ''' Contraparte. It adds ClaveOperacion before the status fields and RegistroDuplicado after
        ''' CSV.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Datos identificativos de la contraparte (<bold>obligatorio</bold>)
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Declared third, so ClaveOperacion is written after Contraparte and before
        ''' EstadoRegistro.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Declared last, so RegistroDuplicado is written after CSV; it stays Nothing when the
        ''' reply has no such element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' Ejercicio y periodo al que corresponde la declaración
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Datos identificativos de la contraparte (<bold>obligatorio</bold>)
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Tipo de clave aplicada (<bold>obligatorio</bold>)
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Text tagged xs:integer, as on the other lines, so parse it before comparing numerically.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored object or Nothing; check for Nothing before reading its members.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

#End Region

End Namespace
