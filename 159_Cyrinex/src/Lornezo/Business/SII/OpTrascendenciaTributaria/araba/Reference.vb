' Maps Araba SII cash-collection submissions and several query-reply records onto plain classes
' for XmlSerializer, so the XML shape comes only from the attributes and member order here. For
' submissions, SuministroLRCobrosMetalico holds an array of LRCobrosMetalicoType records, each
' with a counterparty and an amount. For replies, each RegistroRespuestaConsulta class pairs one
' data block with a DatosPresentacion2Type and, in several of them, an EstadoFactura2Type. Small
' types such as PersonaFisicaJuridicaType and IDOtroType are reused by both sides. No member
' validates or converts anything, so callers must fill every value correctly before serializing.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.SII.OpTrascendenciaTributaria.araba
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SuministroLRCobrosMetalico
        Inherits SuministroInformacion
        
        ''' <summary>
        ''' Backing array for the records of one submission. Because the property carries an
        ''' XmlElement name, each entry is written as its own RegistroLRCobrosMetalico element
        ''' directly inside the parent, with no wrapping array element. A Nothing array writes no
        ''' records at all. On reading, the serializer builds this array from however many repeated
        ''' elements it finds. These elements follow the members inherited from
        ''' SuministroInformacion, because XmlSerializer writes base-class members first.
        ''' </summary>
        Private registroLRCobrosMetalicoField() As LRCobrosMetalicoType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRCobrosMetalico")>  _
        Public Property RegistroLRCobrosMetalico() As LRCobrosMetalicoType()
            Get
                ' Returns the stored array reference itself. Editing an entry through this getter
                ' changes what the next serialization writes, without any call to the setter.
                Return Me.registroLRCobrosMetalicoField
            End Get
            Set
                ' Stores the caller's array as given. Nothing here checks the number of records or
                ' whether entries are Nothing, so any limit on batch size must be enforced before
                ' this point.
                Me.registroLRCobrosMetalicoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class LRCobrosMetalicoType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Written as the Contraparte element of the record, after the inherited RegistroSii
        ''' members. The element's children use the SuministroInformacion namespace, because
        ''' XmlSerializer qualifies each member element by the namespace of the class that declares
        ''' it. Leaving this as Nothing omits the element entirely.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Amount kept as text and written out exactly as given, with no rounding, culture
        ''' conversion or decimal formatting. For example, a caller that stores "1500.5" sends
        ''' "1500.5", not "1500.50". Any formatting rule the service needs must be applied before
        ''' assignment.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Optional party block. When it is Nothing, no EntidadSucedida element is written. It uses
        ''' the single-NIF party type, not the NIF-or-IDOtro choice type that Contraparte uses.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Written first inside the party element, because members serialize in declaration order,
        ''' before NIFRepresentante and the identifier choice.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Optional. A Nothing value suppresses the element, since no IsNullable setting is present
        ''' to force an empty or nil element.
        ''' </summary>
        Private nIFRepresentanteField As String
        
        ''' <summary>
        ''' Holds one of two mutually exclusive identifiers. The XmlElement attributes on Item
        ''' choose the element name from the runtime type: a String becomes NIF and an IDOtroType
        ''' becomes IDOtro. Only one of them can be present per party.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                ' Callers must test the runtime type, such as TypeOf Item Is IDOtroType, before
                ' casting. After reading XML, the type reflects whichever of the two elements
                ' arrived.
                Return Me.itemField
            End Get
            Set
                ' Accepts any object, but only String or IDOtroType map to an element. Assigning
                ' anything else is not caught here; XmlSerializer fails with an exception when it
                ' reaches this member while writing.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IDOtroType
        
        ''' <summary>
        ''' Country code held as the CountryType2 enum. Being a value type, it is never Nothing and
        ''' defaults to the enum's first member, which is why the companion flag below exists.
        ''' </summary>
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Controls whether CodigoPais is written at all. XmlSerializer pairs any member with a
        ''' Boolean member named after it plus Specified, and emits the element only while that flag
        ''' is True.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified companion, so the IDType element is always written. If it is never
        ''' assigned, it goes out as the first member of PersonaFisicaJuridicaIDTypeType rather than
        ''' being left out.
        ''' </summary>
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        
        ''' <summary>
        ''' Identifier text, written verbatim. Nothing links its content to IDType or CodigoPais;
        ''' keeping them consistent is up to the caller.
        ''' </summary>
        Private idField As String
        
        '''<remarks/>
        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                ' Setting CodigoPais alone has no effect on the output. For example, assigning a
                ' country here and leaving CodigoPaisSpecified False still writes no CodigoPais
                ' element; the flag must also be set to True.
                Me.codigoPaisField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                ' After deserialization, this is True only when the incoming IDOtro contained a
                ' CodigoPais element. Check it before trusting CodigoPais, because the enum
                ' otherwise holds only its default member.
                Return Me.codigoPaisFieldSpecified
            End Get
            Set
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set
                Me.iDTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' Uses DatosPagoCobroType, the same class that RegistroRespuestaConsultaCobrosType uses
        ''' for DatosCobro. The two replies therefore differ only in the element name, and changing
        ''' that class changes both.
        ''' </summary>
        Private datosPagoField As DatosPagoCobroType
        
        ''' <summary>
        ''' The presentation block shared by every RegistroRespuestaConsulta class in this file. Its
        ''' content is only read back from replies; nothing here fills it.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<remarks/>
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set
                Me.datosPagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class DatosPagoCobroType
        
        ''' <summary>
        ''' Date kept as a string. It is not parsed or checked, so comparing or sorting by date
        ''' requires explicit parsing by the caller.
        ''' </summary>
        Private fechaField As String
        
        ''' <summary>
        ''' Amount as unparsed text, handled like ImporteTotal elsewhere: no numeric conversion
        ''' happens on either read or write.
        ''' </summary>
        Private importeField As String
        
        ''' <summary>
        ''' MedioPagoType enum with no Specified companion, so the Medio element is always present
        ''' in the output and defaults to the enum's first member when unset.
        ''' </summary>
        Private medioField As MedioPagoType
        
        ''' <summary>
        ''' Free text whose meaning depends on Medio. No code here enforces that pairing.
        ''' </summary>
        Private cuenta_O_MedioField As String
        
        '''<remarks/>
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set
                Me.medioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Partial Public Class DatosPresentacion2Type
        
        ''' <summary>
        ''' Presenter identifier read from a reply, held as plain text.
        ''' </summary>
        Private nIFPresentadorField As String
        
        ''' <summary>
        ''' Kept as a raw string, so any time zone or format handling is left to the consumer.
        ''' </summary>
        Private timestampPresentacionField As String
        
        ''' <summary>
        ''' Stored verbatim as received, with no decoding or checking in this class.
        ''' </summary>
        Private cSVField As String
        
        '''<remarks/>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' Holds a single DatosInmuebleType even though the element name is plural. The element is
        ''' not an array, so the reply carries one property block per record.
        ''' </summary>
        Private datosInmueblesAdicionalesField As DatosInmuebleType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<remarks/>
        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DatosInmuebleType
        
        ''' <summary>
        ''' SituacionInmuebleType enum without a Specified flag. The element is always written,
        ''' carrying the first enum member if it is never set.
        ''' </summary>
        Private situacionInmuebleField As SituacionInmuebleType
        
        ''' <summary>
        ''' Text value; Nothing omits the element, because no IsNullable setting is present.
        ''' </summary>
        Private referenciaCatastralField As String
        
        '''<remarks/>
        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set
                Me.situacionInmuebleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' Same DatosPagoCobroType as DatosPago in the payments reply, so code reading either reply
        ''' can share one routine for the payment or collection block.
        ''' </summary>
        Private datosCobroField As DatosPagoCobroType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<remarks/>
        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set
                Me.datosCobroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class RespuestaOperacionesSegurosType1
        
        ''' <summary>
        ''' The XmlType TypeName maps this class to the schema type RespuestaOperacionesSegurosType,
        ''' so renaming the class leaves the XML unchanged, while editing TypeName does not.
        ''' Compared with RespuestaCobrosMetalicoType, this shape adds ClaveOperacion between the
        ''' counterparty and the amount.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' ClaveOperacionType enum without a Specified companion, so this element is always
        ''' emitted, with the enum's first member when unset.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        Private importeTotalField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Written before NIF by declaration order.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Unlike PersonaFisicaJuridicaType, this party has only a NIF string, with no IDOtro
        ''' alternative and no Item choice, so foreign identifiers cannot be expressed here.
        ''' </summary>
        Private nIFField As String
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        ''' <summary>
        ''' Insurance-operation data of one reply record, typed by the class mapped to
        ''' RespuestaOperacionesSegurosType.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Status block for this record; its error members are the ones to inspect when a stored
        ''' record was rejected.
        ''' </summary>
        Private estadoOperacionesSegurosField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set
                Me.datosOperacionesSegurosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class EstadoFactura2Type
        
        ''' <summary>
        ''' Raw timestamp text, not converted to DateTime.
        ''' </summary>
        Private timestampUltimaModificacionField As String
        
        ''' <summary>
        ''' Registration status held as the EstadoRegistroSIIType1 enum. It has no Specified flag,
        ''' so it always has a value after reading, even if the element was missing.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType1
        
        ''' <summary>
        ''' Error code stored as text, although the element is declared with the XML Schema integer
        ''' data type. Parse it before any numeric comparison.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        '''<remarks/>
        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Returns the code exactly as it was read, including any leading zeros or
                ' surrounding text the reply carried.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                ' Error text paired with CodigoErrorRegistro. Both are Nothing when the reply
                ' omits them.
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' Typed as RespuestaCobrosMetalicoType, the same class used for cash-collection replies.
        ''' Agency records therefore share that class's shape, and any change to it affects both
        ''' replies.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Reuses the common EstadoFactura2Type status block.
        ''' </summary>
        Private estadoAgenciasViajesField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set
                Me.datosAgenciasViajesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class RespuestaCobrosMetalicoType
        
        ''' <summary>
        ''' Has the same three members as LRCobrosMetalicoType but does not inherit RegistroSii and
        ''' belongs to the reply namespace. The two classes are unrelated types, so moving data
        ''' between a submission and a reply means copying each field by hand.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private importeTotalField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosMetalicoType
        
        ''' <summary>
        ''' Reply counterpart of one submitted RegistroLRCobrosMetalico entry.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Status of the cash-collection record, read from the shared status block.
        ''' </summary>
        Private estadoCobroMetalicoField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set
                Me.datosCobroMetalicoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set
                Me.estadoCobroMetalicoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class RespuestaDetOperIntracomunitariaType
        
        ''' <summary>
        ''' Same choice-bearing party type that the submission records use for Contraparte.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Single detail block of the intra-community operation, not an array.
        ''' </summary>
        Private detOperIntracomunitariasField As OperacionIntracomunitariaType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class OperacionIntracomunitariaType
        
        ''' <summary>
        ''' OperacionIntracomunitariaTypeTipoOperacion enum with no Specified flag, so it is always
        ''' written and defaults to the first enum member.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
        
        ''' <summary>
        ''' Always emitted, for the same reason as TipoOperacion.
        ''' </summary>
        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
        
        ''' <summary>
        ''' Member state as CountryMiembroType. It is always written, because it has no Specified
        ''' companion.
        ''' </summary>
        Private estadoMiembroField As CountryMiembroType
        
        ''' <summary>
        ''' Text values like this one are passed through unchanged. A Nothing value omits its
        ''' element.
        ''' </summary>
        Private plazoOperacionField As String
        
        Private descripcionBienesField As String
        
        Private direccionOperadorField As String
        
        Private facturasODocumentacionField As String
        
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' The only optional enum in this class. It is written only when the flag below is True.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        ''' <summary>
        ''' Serializer-recognised flag for RegPrevioGGEEoREDEMEoCompetencia. XmlIgnore keeps the
        ''' flag itself out of the XML.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                Return Me.tipoOperacionField
            End Get
            Set
                Me.tipoOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
            Get
                Return Me.claveDeclaradoField
            End Get
            Set
                Me.claveDeclaradoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoMiembro() As CountryMiembroType
            Get
                Return Me.estadoMiembroField
            End Get
            Set
                Me.estadoMiembroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PlazoOperacion() As String
            Get
                Return Me.plazoOperacionField
            End Get
            Set
                Me.plazoOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionBienes() As String
            Get
                Return Me.descripcionBienesField
            End Get
            Set
                Me.descripcionBienesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DireccionOperador() As String
            Get
                Return Me.direccionOperadorField
            End Get
            Set
                Me.direccionOperadorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturasODocumentacion() As String
            Get
                Return Me.facturasODocumentacionField
            End Get
            Set
                Me.facturasODocumentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                ' Assigning here without also setting RegPrevioGGEEoREDEMEoCompetenciaSpecified to
                ' True leaves the element out of the output.
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                ' After reading a reply, True means the element was present. When it is False, the
                ' enum value is only the type's default.
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        ''' <summary>
        ''' Invoice key of the record, built from the issuer, the series number and the issue date.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
            Get
                Return Me.datosDetOperIntracomunitariasField
            End Get
            Set
                Me.datosDetOperIntracomunitariasField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class IDFacturaComunitariaType
        
        ''' <summary>
        ''' Issuer typed by a class mapped as an anonymous XML type, meaning the schema defines it
        ''' inline inside IDEmisorFactura rather than as a named type.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Issue date kept as text, with no parsing.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Same NIF-or-IDOtro choice as PersonaFisicaJuridicaType.Item. Listing IDOtro first in the
        ''' attributes does not change the mapping, which still follows the runtime type.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' Only a String or an IDOtroType can be written. Any other value makes
                ' serialization fail when this member is reached.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class RegistroRespuestaConsultaBienesType
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Capital-goods data of the record, held in a BienDeInversionType.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Shared status block, read in the same way as in the other reply records.
        ''' </summary>
        Private estadoFacturaField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosBienInversion() As BienDeInversionType
            Get
                Return Me.datosBienInversionField
            End Get
            Set
                Me.datosBienInversionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
End Namespace
