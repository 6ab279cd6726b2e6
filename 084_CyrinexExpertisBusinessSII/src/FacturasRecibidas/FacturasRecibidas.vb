' Plain data classes that XmlSerializer maps to and from the XML records of an invoice-ledger
' query response, together with the invoice identifier, operation and asset types they nest. Each
' Registro* class holds one returned record: its data block, a shared DatosPresentacion2Type, and
' a state block, with some records also carrying an invoice identifier and counterparty mismatch
' totals. No class has logic. Each property just reads or writes its private field, and
' XmlSerializer uses the public properties, in declaration order, as the element sequence.
' Amounts, dates and timestamps stay as text, so any parsing or formatting is left to the caller.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System

Namespace FacturasRecibidas
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaOperacionesSegurosType1
        
        ''' <summary>
        ''' XmlType's TypeName maps this class to the schema type RespuestaOperacionesSegurosType,
        ''' so XML and type matching use that name while code uses the suffixed class name.
        ''' XmlSerializer writes and expects the public properties in the order they are declared
        ''' here, so reordering them changes the element sequence the schema checks.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' The operation key is the one member that RespuestaCobrosMetalicoType lacks; otherwise
        ''' both classes carry the same counterparty, total and successor-entity members in the same
        ''' order.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' The total is held as text with no numeric conversion. On read the response's digits are
        ''' kept exactly, and on write whatever string the caller stored is emitted as given, with
        ''' no rounding or decimal-separator handling.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Left as Nothing, this element is left out when writing, and an absent element in a
        ''' response leaves it Nothing after reading. Readers must therefore null-check it before
        ''' use.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                ' Returns the stored reference itself. Changing members of the returned
                ' counterparty object changes this record as well.
                Return Me.contraparteField
            End Get
            Set
                ' Stores the reference as given, without validation or copying. Nothing is
                ' accepted and simply drops the element from the next serialization.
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
                ' Returns the raw text. A caller that needs a number must parse it and handle an
                ' empty or malformed value itself.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        ''' <summary>
        ''' One returned insurance-operations record, made of its data, presentation details and
        ''' registration state. The record has no invoice identifier, unlike the intra-community and
        ''' investment-asset records further down.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
        
        ''' <summary>
        ''' Every Registro* class here uses this same presentation type. Any change to
        ''' DatosPresentacion2Type therefore affects the parsing of all record kinds at once.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' This record uses the reduced state type, which has no counterparty-matching fields.
        ''' Those fields exist only in EstadoFacturaType.
        ''' </summary>
        Private estadoOperacionesSegurosField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
            Get
                ' Returns Nothing when the response had no data block for this record. The
                ' serializer fills this only when the element is present.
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
                ' Returns the state object shared with nothing else. Each record gets its own
                ' instance when deserialized.
                Return Me.estadoOperacionesSegurosField
            End Get
            Set
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EstadoFactura2Type
        
        ''' <summary>
        ''' Registration state for record kinds that carry no counterparty matching. The
        ''' last-modification timestamp is kept as text exactly as received and is never turned into
        ''' a DateTime here. The error code and description are normally read together with
        ''' EstadoRegistro to explain a rejected or erroneous record.
        ''' </summary>
        Private timestampUltimaModificacionField As String
        
        ''' <summary>
        ''' This member has no Specified companion, unlike EstadoCuadre in EstadoFacturaType. Its
        ''' presence on write is decided by the serializer's normal rules for its type.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType1
        
        ''' <summary>
        ''' The code is stored as a string although the XML type is integer. This lets any number of
        ''' digits pass through without overflow.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        '''<remarks/>
        Public Property TimestampUltimaModificacion() As String
            Get
                ' Yields the timestamp text unchanged. Ordering two records by this value as
                ' strings only matches chronological order if the format is fixed-width.
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                ' Read this together with CodigoErrorRegistro and DescripcionErrorRegistro. Those
                ' two are the members that carry detail when the state is not a plain success.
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
                ' DataType "integer" tells XmlSerializer to treat this string as xs:integer in the
                ' schema mapping. Comparing codes as strings means "0012" and "12" differ, so
                ' callers comparing numerically must parse first.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                ' Nothing in this setter checks that the text is numeric. A non-integer string is
                ' stored as given.
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                ' Free text accompanying the error code. It is Nothing when the response carried
                ' no description element.
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' The data block reuses RespuestaCobrosMetalicoType, the same class as the cash-collection
        ''' record. Any change to that class changes how both record kinds are read and written.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Like the other non-invoice records, the state uses EstadoFactura2Type and so carries no
        ''' counterparty-matching status.
        ''' </summary>
        Private estadoAgenciasViajesField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                ' The property name is what the serializer matches as the element name. Renaming
                ' the property without an XmlElement attribute would make this element stop
                ' binding on read, leaving the value Nothing.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaCobrosMetalicoType
        
        ''' <summary>
        ''' Counterparty, total amount and optional successor entity, shared by the cash-collection
        ''' and travel-agency records. It is the insurance data type without the operation key.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' The amount is text, so no decimal precision is lost or imposed here. Validation of the
        ''' number format happens nowhere in this class.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Nothing here means the element is omitted on write. A missing element leaves it Nothing
        ''' on read.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType
        
        ''' <summary>
        ''' The cash-collection record follows the same data, presentation and state triple as the
        ''' insurance and travel-agency records. Only its data and state element names differ.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' The element name follows the property name EstadoCobroMetalico. The type is the same
        ''' reduced state used by the other non-invoice records.
        ''' </summary>
        Private estadoCobroMetalicoField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                ' Returns the shared-shape data block. Its members are the ones described on
                ' RespuestaCobrosMetalicoType.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaDetOperIntracomunitariaType
        
        ''' <summary>
        ''' Pairs the counterparty with the detailed intra-community operation. The operation's
        ''' class is mapped to the SuministroInformacion schema namespace, while this class is
        ''' mapped to the query-response namespace.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Despite the plural name, the field holds a single OperacionIntracomunitariaType, not a
        ''' collection.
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
                ' Returns Nothing if the response carried no operation detail for this record.
                Return Me.detOperIntracomunitariasField
            End Get
            Set
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OperacionIntracomunitariaType
        
        ''' <summary>
        ''' XmlType places this class in the SuministroInformacion namespace, so its child elements
        ''' are read and written qualified with that namespace. Changing the Namespace value would
        ''' leave incoming elements unmatched, and their properties would stay at defaults without
        ''' any error.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
        
        ''' <summary>
        ''' The type of this member is declared elsewhere. Its allowed values are defined there, not
        ''' in this class.
        ''' </summary>
        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
        
        ''' <summary>
        ''' The member-state code uses CountryMiembroType. Whatever values that type permits are the
        ''' only ones the serializer accepts for this element.
        ''' </summary>
        Private estadoMiembroField As CountryMiembroType
        
        ''' <summary>
        ''' The term, goods description, operator address and documentation fields are all kept as
        ''' plain text. Their length and content are not checked here.
        ''' </summary>
        Private plazoOperacionField As String
        
        Private descripcionBienesField As String
        
        Private direccionOperadorField As String
        
        Private facturasODocumentacionField As String
        
        ''' <summary>
        ''' RefExterna and NumRegistroAcuerdoFacturacion also appear, with the same names and string
        ''' types, in BienDeInversionType.
        ''' </summary>
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' This member is paired with the Boolean below using XmlSerializer's Specified convention.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        ''' <summary>
        ''' Defaults to False. On write, the element is emitted only while this flag is True,
        ''' whatever RegPrevioGGEEoREDEMEoCompetencia holds.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                ' Returns whatever the response carried for the operation type. No default is
                ' substituted when the element was absent.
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
                ' Text returned unchanged. Any unit or format in it is left for the caller to
                ' interpret.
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
                ' When RegPrevioGGEEoREDEMEoCompetenciaSpecified is False after reading, the
                ' element was absent and this value is just the field's default. It should not be
                ' trusted as data in that case.
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                ' Setting a value here alone does not make it appear in the XML. The caller must
                ' also set RegPrevioGGEEoREDEMEoCompetenciaSpecified to True.
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself. The serializer reads it to
                ' decide whether to write the paired element, and sets it to True while reading
                ' when that element is present.
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                ' Setting True with no meaningful value writes the field's default. Setting False
                ' suppresses the element even if a value was assigned.
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        ''' <summary>
        ''' An intra-community record adds an invoice identifier ahead of its data. The member order
        ''' here is identifier, data, presentation, state, and it must keep that order to match the
        ''' schema sequence.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' The data block is RespuestaDetOperIntracomunitariaType, which wraps the counterparty and
        ''' one OperacionIntracomunitariaType.
        ''' </summary>
        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Although the element is named EstadoFactura, its type is the reduced EstadoFactura2Type,
        ''' not EstadoFacturaType. So no matching status is available on this record.
        ''' </summary>
        Private estadoFacturaField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                ' Returns the same identifier type used by the investment-asset record. Code that
                ' reads invoice keys can treat both records alike.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IDFacturaComunitariaType
        
        ''' <summary>
        ''' Identifies an invoice by issuer, series-and-number text and issue date. The issuer is an
        ''' anonymous nested type that carries either an NIF or an IDOtro.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        ''' <summary>
        ''' The series and number is one string. No split into series and sequence is done here.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' The issue date is kept as text, so no culture or time-zone conversion happens on read or
        ''' write. The caller must supply the format the schema expects.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                ' Returns Nothing if the issuer element was absent. Callers reading NombreRazon or
                ' Item must null-check it first.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/" &  _
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        ''' <summary>
        ''' AnonymousType marks this class as an unnamed type nested inside the invoice-identifier
        ''' element. It has no schema type name of its own, so it cannot be referenced by xsi:type.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds one of two alternative elements. The two XmlElement attributes on Item tie a
        ''' String value to the NIF element and an IDOtroType value to the IDOtro element.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                ' The issuer name is plain text and is independent of which identifier alternative
                ' Item holds.
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                ' After reading, the runtime type of this value tells which element was present: a
                ' String means NIF was read, an IDOtroType means IDOtro. Callers should test with
                ' TypeOf before use. Under Option Strict Off, a late-bound member call on the
                ' wrong type compiles but fails at run time.
                Return Me.itemField
            End Get
            Set
                ' The serializer chooses the element name from the runtime type of what is stored
                ' here. A value of any type other than String or IDOtroType makes serialization
                ' throw, and Nothing writes neither element.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaBienesType
        
        ''' <summary>
        ''' An investment-asset record reuses the intra-community invoice identifier and reduced
        ''' state. The asset data comes from the SuministroInformacion namespace.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Returns Nothing when the response carried no asset block. Its members are all text
        ''' except the successor entity.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' As in the intra-community record, the element is named EstadoFactura but uses
        ''' EstadoFactura2Type.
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
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BienDeInversionType
        
        ''' <summary>
        ''' Asset data fields. Every member except EntidadSucedida is a string, so the usage start
        ''' date, annual proration and deduction regularisation values are kept exactly as received.
        ''' </summary>
        Private identificacionBienField As String
        
        Private fechaInicioUtilizacionField As String
        
        ''' <summary>
        ''' The proration and regularisation values are numeric in meaning but textual here. Any
        ''' arithmetic on them requires parsing by the caller.
        ''' </summary>
        Private prorrataAnualDefinitivaField As String
        
        Private regularizacionAnualDeduccionField As String
        
        Private identificacionEntregaField As String
        
        Private regularizacionDeduccionEfectuadaField As String
        
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' The optional successor entity shares its type with the other data blocks in this
        ''' namespace. Nothing omits it.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaInicioUtilizacion() As String
            Get
                ' The date text is returned as-is. Comparing two dates as strings is only reliable
                ' if both use the same fixed format.
                Return Me.fechaInicioUtilizacionField
            End Get
            Set
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set
                Me.identificacionEntregaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set
                Me.regularizacionDeduccionEfectuadaField = value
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
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaRecibidasType
        
        ''' <summary>
        ''' A received-invoice record. It and RegistroRespuestaConsultaEmitidasType are the only
        ''' records here that use EstadoFacturaType and carry DatosDescuadreContraparte.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType
        
        ''' <summary>
        ''' The response data type for received invoices is declared elsewhere. This record only
        ''' holds the reference.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' The full state type adds matching status and its timestamp to the fields that
        ''' EstadoFactura2Type also has.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' Holds the counterparty's declared totals as text. It is Nothing when the response
        ''' carried no mismatch block.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set
                Me.datosFacturaRecibidaField = value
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
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                ' A Nothing result means no mismatch figures came back for this invoice. It does
                ' not mean the totals were compared and found equal.
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EstadoFacturaType
        
        ''' <summary>
        ''' A state block with counterparty matching. It is a separate class, not a subclass of
        ''' EstadoFactura2Type, so the common fields must be handled once for each type.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType
        
        ''' <summary>
        ''' Under the Specified convention, the matching status is written only while this flag is
        ''' True. After reading, it is True only if the element was present.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' The matching timestamp is kept as text, separate from the last-modification timestamp
        ''' below.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        
        Private timestampUltimaModificacionField As String
        
        Private estadoRegistroField As EstadoRegistroSIIType1
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                ' If EstadoCuadreSpecified is False, this is only the field's default. It should
                ' not be read as a real matching status.
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML. Only the serializer and callers use
                ' it.
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                ' Must be set to True alongside EstadoCuadre for the status to be written at all.
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set
                Me.timestampEstadoCuadreField = value
            End Set
        End Property
        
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
                ' The same integer-typed string mapping as in EstadoFactura2Type applies here.
                ' Codes compare as text unless parsed.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DatosDescuadreContraparteType
        
        ''' <summary>
        ''' The counterparty's declared sums for a record that failed to match: reverse-charge base,
        ''' taxable base, tax quota, equivalence-surcharge quota and total. All five are strings, so
        ''' no precision or separator handling is applied.
        ''' </summary>
        Private sumBaseImponibleISPField As String
        
        Private sumBaseImponibleField As String
        
        Private sumCuotaField As String
        
        Private sumCuotaRecargoEquivalenciaField As String
        
        ''' <summary>
        ''' Compare this against the record's own total only after parsing both. As strings, "10.0"
        ''' and "10.00" differ.
        ''' </summary>
        Private importeTotalField As String
        
        '''<remarks/>
        Public Property SumBaseImponibleISP() As String
            Get
                ' Returns the raw reverse-charge base sum text. It is Nothing when the element was
                ' absent.
                Return Me.sumBaseImponibleISPField
            End Get
            Set
                Me.sumBaseImponibleISPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set
                Me.sumBaseImponibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set
                Me.sumCuotaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set
                Me.sumCuotaRecargoEquivalenciaField = value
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
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaEmitidasType
        
        ''' <summary>
        ''' An issued-invoice record with the same five-member layout as the received-invoice
        ''' record. Only the identifier and data types differ: IDFacturaExpedidaType and
        ''' FacturaRespuestaExpedidaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Like the received-invoice record, this carries the full state type with matching status.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' The mismatch totals block uses the same class as the received-invoice record, so the two
        ''' share its shape.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set
                Me.datosFacturaEmitidaField = value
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
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/" &  _
        "ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IDFacturaExpedidaType
        
        ''' <summary>
        ''' The issued-invoice identifier. It has the same issuer, number and date as
        ''' IDFacturaComunitariaType plus one extra number field, and its issuer is its own nested
        ''' type, IDFacturaExpedidaTypeIDEmisorFactura.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' This extra number field has no counterpart in IDFacturaComunitariaType. It is Nothing
        ''' when absent, and then it is omitted on write.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        ''' <summary>
        ''' The issue date is again plain text and is declared after both number fields, which fixes
        ''' its place in the element sequence.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
            Get
                ' Returns the issuer object. Its shape is defined by
                ' IDFacturaExpedidaTypeIDEmisorFactura, not by the communitarian issuer class in
                ' this file.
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
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                ' Returns Nothing unless the response included this element. Callers should not
                ' assume it is present.
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set
                Me.numSerieFacturaEmisorResumenFinField = value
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
    
End Namespace
