' Holds response records as plain property bags, so that XmlSerializer can turn the response XML
' into objects and back. There are four record classes, named RegistroRespuestaConsulta...Type.
' Each joins a payload, DatosPresentacion and a status, and all but the CobrosMetalico record also
' carry an IDFactura identifier. The payload classes further down nest identifier, party and
' VAT-breakdown classes. No member computes or checks anything: every accessor only reads or
' writes its backing field, so whatever the XML held, including an absent element read as Nothing,
' reaches the caller unchanged.
Option Compare Text
Option Strict On
Imports System.Xml.Serialization

Namespace PagosRecibidos.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaCobrosMetalicoType
        
        ''' <summary>
        ''' Party members are object references. When the element is absent from the XML they stay
        ''' Nothing, and when they are Nothing on write the serializer omits the element. Callers
        ''' must therefore null-check before reading nested members.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' ImporteTotal is text, not a number. The serializer copies the element content verbatim,
        ''' so a value such as "1500.00" keeps its digits and point. Any arithmetic has to parse it
        ''' with an invariant culture, not the machine's culture, where the comma may be the decimal
        ''' separator.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Declared as PersonaFisicaJuridicaUnicaESType, not the PersonaFisicaJuridicaType used by
        ''' Contraparte. The serializer builds whichever class is declared here, so changing this
        ''' type changes which child elements it recognises under EntidadSucedida.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' XmlSerializer writes elements in the order the properties are declared, so Contraparte,
        ''' ImporteTotal and EntidadSucedida must keep this sequence. Reordering them changes the
        ''' element order of the XML produced.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosMetalicoType
        
        ''' <summary>
        ''' The three members together make up one returned record. The class requires none of them,
        ''' so any may be Nothing after deserialization if the response left it out.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' The status is an EstadoFactura2Type, the same class the Bienes and
        ''' DetOperIntracomunitarias records use. The Recibidas record uses EstadoFacturaType
        ''' instead, so code that handles statuses generically has to deal with both classes.
        ''' </summary>
        Private estadoCobroMetalicoField As EstadoFactura2Type
        
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set
                Me.datosCobroMetalicoField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set
                Me.estadoCobroMetalicoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaDetOperIntracomunitariaType
        
        ''' <summary>
        ''' The child elements of this payload class take this class's XmlType namespace. The
        ''' OperacionIntracomunitariaType it nests declares a different namespace, so the elements
        ''' inside DetOperIntracomunitarias are read and written in that other namespace.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private detOperIntracomunitariasField As OperacionIntracomunitariaType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a single OperacionIntracomunitariaType object, not an array, even though the name
        ''' is plural.
        ''' </summary>
        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class OperacionIntracomunitariaType
        
        ''' <summary>
        ''' This class's XmlType namespace differs from that of the record classes, so all of its
        ''' child elements, from TipoOperacion to RegPrevioGGEEoREDEMEoCompetencia, are matched in
        ''' that namespace. If the attribute were changed, the serializer would skip elements it no
        ''' longer recognises without raising an error, leaving those properties empty.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
        
        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
        
        Private estadoMiembroField As CountryMiembroType
        
        ''' <summary>
        ''' PlazoOperacion and the other String members here are passed through verbatim. This class
        ''' applies no length, format or range check, so validation has to happen in the code that
        ''' fills or reads the object.
        ''' </summary>
        Private plazoOperacionField As String
        
        Private descripcionBienesField As String
        
        Private direccionOperadorField As String
        
        Private facturasODocumentacionField As String
        
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' EntidadSucedida has the same type here as on RespuestaCobrosMetalicoType and
        ''' BienDeInversionType, so a single helper can fill it for all three payloads.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Paired with the Specified flag below. The serializer writes this element only when the
        ''' flag is True, and on read it sets the flag to True only if the element was present.
        ''' Assigning this property without also setting the flag leaves the element out of the XML.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        ''' <summary>
        ''' Boolean fields start False, so a freshly built object omits
        ''' RegPrevioGGEEoREDEMEoCompetencia until the flag is set.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                Return Me.tipoOperacionField
            End Get
            Set
                Me.tipoOperacionField = value
            End Set
        End Property
        
        Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
            Get
                Return Me.claveDeclaradoField
            End Get
            Set
                Me.claveDeclaradoField = value
            End Set
        End Property
        
        Public Property EstadoMiembro() As CountryMiembroType
            Get
                Return Me.estadoMiembroField
            End Get
            Set
                Me.estadoMiembroField = value
            End Set
        End Property
        
        Public Property PlazoOperacion() As String
            Get
                Return Me.plazoOperacionField
            End Get
            Set
                Me.plazoOperacionField = value
            End Set
        End Property
        
        Public Property DescripcionBienes() As String
            Get
                Return Me.descripcionBienesField
            End Get
            Set
                Me.descripcionBienesField = value
            End Set
        End Property
        
        Public Property DireccionOperador() As String
            Get
                Return Me.direccionOperadorField
            End Get
            Set
                Me.direccionOperadorField = value
            End Set
        End Property
        
        Public Property FacturasODocumentacion() As String
            Get
                Return Me.facturasODocumentacionField
            End Get
            Set
                Me.facturasODocumentacionField = value
            End Set
        End Property
        
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
        
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag from being treated as an element of its own. The serializer
        ''' still finds it through the PropertyName plus "Specified" naming convention and consults
        ''' it whenever it writes the paired property.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        ''' <summary>
        ''' IDFactura uses the IDFacturaComunitariaType shape, which the Bienes record shares. The
        ''' Recibidas record uses IDFacturaRecibidaType, which adds NumSerieFacturaEmisorResumenFin.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' The payload is RespuestaDetOperIntracomunitariaType, which pairs a Contraparte with the
        ''' operation detail.
        ''' </summary>
        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFactura2Type
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
            Get
                Return Me.datosDetOperIntracomunitariasField
            End Get
            Set
                Me.datosDetOperIntracomunitariasField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaComunitariaType
        
        ''' <summary>
        ''' The issuer is described by a nested anonymous class that carries NombreRazon plus a
        ''' choice between two identifier elements; see Item there.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Kept as the raw element text, not a Date, so its format is whatever the XML carries.
        ''' Callers converting it should parse with an explicit format so the result does not depend
        ''' on the machine's culture.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        ''' <summary>
        ''' AnonymousType marks this class as the unnamed type of the IDEmisorFactura element, so
        ''' the serializer writes no xsi:type for it.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Typed as Object so that one property can hold either side of the XML choice: a String or
        ''' an IDOtroType.
        ''' </summary>
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name decides the runtime type. Reading NIF stores a String and reading
        ''' IDOtro stores an IDOtroType. On write, the serializer picks the element name from the
        ''' stored value's type, so assigning any other type, an Integer for example, makes
        ''' serialization throw InvalidOperationException. Callers must test with TypeOf ... Is
        ''' before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaBienesType
        
        ''' <summary>
        ''' Same layout as the DetOperIntracomunitarias record: IDFactura, a payload,
        ''' DatosPresentacion and EstadoFactura. Here the payload is BienDeInversionType, used
        ''' directly without a wrapper class that adds a Contraparte.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private datosBienInversionField As BienDeInversionType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFactura2Type
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosBienInversion() As BienDeInversionType
            Get
                Return Me.datosBienInversionField
            End Get
            Set
                Me.datosBienInversionField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class BienDeInversionType
        
        ''' <summary>
        ''' Every member except EntidadSucedida is text. Date and figure fields such as
        ''' FechaInicioUtilizacion and ProrrataAnualDefinitiva are not parsed, so a numeric text
        ''' keeps exactly the digits and separator it arrived with.
        ''' </summary>
        Private identificacionBienField As String
        
        Private fechaInicioUtilizacionField As String
        
        Private prorrataAnualDefinitivaField As String
        
        Private regularizacionAnualDeduccionField As String
        
        Private identificacionEntregaField As String
        
        Private regularizacionDeduccionEfectuadaField As String
        
        ''' <summary>
        ''' RefExterna and NumRegistroAcuerdoFacturacion also appear, with the same String type, on
        ''' OperacionIntracomunitariaType.
        ''' </summary>
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        Public Property FechaInicioUtilizacion() As String
            Get
                Return Me.fechaInicioUtilizacionField
            End Get
            Set
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property
        
        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property
        
        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property
        
        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set
                Me.identificacionEntregaField = value
            End Set
        End Property
        
        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set
                Me.regularizacionDeduccionEfectuadaField = value
            End Set
        End Property
        
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaRecibidasType
        
        ''' <summary>
        ''' Unlike the other three record classes, this one adds DatosDescuadreContraparte. It also
        ''' uses EstadoFacturaType rather than EstadoFactura2Type for its status.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType
        
        ''' <summary>
        ''' FacturaRespuestaRecibidaType extends FacturaRespuestaType, so one payload element is
        ''' mapped onto both the inherited members and the added ones of a single object.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' Optional, like every member here: Nothing means the element was absent, and it is
        ''' omitted again on write.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType
        
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set
                Me.datosFacturaRecibidaField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
        
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaType
        
        ''' <summary>
        ''' The issuer class used here, unlike the one in IDFacturaComunitariaType, has no
        ''' NombreRazon, only the NIF/IDOtro choice.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Sits between the series number and the issue date. Because XmlSerializer follows
        ''' declaration order, moving this member would move its element in the output.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaTypeIDEmisorFactura
        
        ''' <summary>
        ''' The same choice as IDFacturaComunitariaTypeIDEmisorFactura.Item: a String is written as
        ''' NIF, an IDOtroType as IDOtro, and any other value fails on write.
        ''' </summary>
        Private itemField As Object
        
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' The serializer writes the members inherited from FacturaRespuestaType before these five.
        ''' The full sequence is therefore the base class's elements followed by DesgloseFactura,
        ''' Contraparte, FechaRegContable, CuotaDeducible and Pagos, and any member added here lands
        ''' after the base ones.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private fechaRegContableField As String
        
        ''' <summary>
        ''' Text like the other amounts. Comparing it with the CuotaSoportada values in
        ''' DesgloseFactura needs explicit parsing, and nothing in these classes relates the two.
        ''' </summary>
        Private cuotaDeducibleField As String
        
        ''' <summary>
        ''' Holds a single FacturaARType object rather than an array, even though the name is
        ''' plural.
        ''' </summary>
        Private pagosField As FacturaARType
        
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
            End Set
        End Property
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property
        
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property
        
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseFacturaRecibidasType
        
        ''' <summary>
        ''' The two breakdowns use different item classes. InversionSujetoPasivo holds
        ''' DetalleIVARecibida2Type, which lacks the two REAGYP members; DesgloseIVA holds
        ''' DetalleIVARecibidaType, which has them.
        ''' </summary>
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
        
        Private desgloseIVAField() As DetalleIVARecibidaType
        
        ''' <summary>
        ''' XmlArrayItem turns the array into a wrapper element named after the property, with one
        ''' DetalleIVA child per entry. For example, a two-entry array becomes InversionSujetoPasivo
        ''' containing two DetalleIVA elements. A Nothing array omits the wrapper entirely, an empty
        ''' array writes an empty wrapper, and IsNullable:=false skips Nothing entries instead of
        ''' writing them as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set
                Me.inversionSujetoPasivoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper rule as InversionSujetoPasivo. On read, the serializer builds a new array
        ''' whose length equals the number of DetalleIVA children found.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibida2Type
        
        ''' <summary>
        ''' No field is parsed or related to another here. Any consistency between BaseImponible,
        ''' TipoImpositivo and CuotaSoportada has to be checked by the code that builds or reads the
        ''' object.
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        Private cuotaSoportadaField As String
        
        ''' <summary>
        ''' TipoRecargoEquivalencia and CuotaRecargoEquivalencia are omitted from the XML whenever
        ''' they are Nothing, and stay Nothing when the response leaves them out.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String
        
        Private cuotaRecargoEquivalenciaField As String
        
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property
        
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property
        
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibidaType
        
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        Private cuotaSoportadaField As String
        
        Private tipoRecargoEquivalenciaField As String
        
        Private cuotaRecargoEquivalenciaField As String
        
        ''' <summary>
        ''' These two members are the only difference from DetalleIVARecibida2Type. The two classes
        ''' are not related by inheritance, so converting between them means copying the five shared
        ''' fields one by one.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String
        
        Private importeCompensacionREAGYPField As String
        
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property
        
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property
        
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
        
        Public Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property
        
        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property
    End Class
    
End Namespace
