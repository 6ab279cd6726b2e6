' Defines plain data classes that XmlSerializer maps to and from the per-record elements of query
' responses in two XML namespaces. The classes hold no logic: each property reads or writes one
' private backing field. On reading, the serializer builds each object and fills it through the
' setters, and callers then walk the tree through the getters. Each Registro… class composes a
' payload object, a DatosPresentacion2Type and a status object. RespuestaCobrosMetalicoType and
' EstadoFactura2Type are shared by several of these registers. Amounts, dates and codes are kept
' as String, so whatever text is read or set is passed through without numeric or date conversion.
Option Compare Text
Imports System.Xml
Imports System.Xml.Serialization
Namespace BienesInversion.araba
#Disable Warning BC42105 ' No todas las rutas de código devuelven un valor
#Disable Warning BC42105 ' No todas las rutas de código devuelven un valor
''' <summary>
''' Record with three parts: a RespuestaCobrosMetalicoType payload, presentation data and an
''' EstadoFactura2Type status. It has the same shape as RegistroRespuestaConsultaCobrosMetalicoType
''' but different element names. When XML written for one class is read into the other, its elements
''' are unknown there and skipped, which leaves the matching properties Nothing. Because
''' XmlSerializer writes members in declaration order, reordering these properties changes the
''' element order in the output.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaAgenciasViajesType

    ''' <summary>
    ''' Uses the same payload type as the cash-collection register, so any change to
    ''' RespuestaCobrosMetalicoType changes the content of both elements.
    ''' </summary>
    Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' Uses EstadoFactura2Type, like every register here except
    ''' RegistroRespuestaConsultaRecibidasType, which uses EstadoFacturaType instead.
    ''' </summary>
    Private estadoAgenciasViajesField As EstadoFactura2Type

    '''<remarks/>
    Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
        Get
            ' Returns the stored reference unchanged. If the element was absent from the XML that
            ' was read, this is Nothing, so callers must test it before reading its members.
            Return Me.datosAgenciasViajesField
        End Get
        Set(ByVal value As RespuestaCobrosMetalicoType)
            Me.datosAgenciasViajesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoAgenciasViajes() As EstadoFactura2Type
        Get
            Return Me.estadoAgenciasViajesField
        End Get
        Set(ByVal value As EstadoFactura2Type)
            Me.estadoAgenciasViajesField = value
        End Set
    End Property
End Class

''' <summary>
''' Payload shared by the travel-agency and cash-collection registers: a counterpart, a total amount
''' as text and an optional successor entity. Because two registers embed it, adding or renaming a
''' member changes the XML of both.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class RespuestaCobrosMetalicoType

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Total amount is held as text, so the exact characters read from XML are kept and any string
    ''' set here is written back unchanged. Callers must parse it themselves before doing
    ''' arithmetic, and nothing here checks its format.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' Uses PersonaFisicaJuridicaUnicaESType rather than the counterpart's
    ''' PersonaFisicaJuridicaType, so the two person values cannot be assigned to each other's
    ''' properties directly.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            ' Returns Nothing whenever the Contraparte element was not present in the XML that was
            ' read.
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
            Me.importeTotalField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.entidadSucedidaField = value
        End Set
    End Property
End Class

''' <summary>
''' Cash-collection register, structurally identical to the travel-agency register above. It has its
''' own element names, DatosCobroMetalico and EstadoCobroMetalico, so the two classes are not
''' interchangeable when XML is read or written.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaCobrosMetalicoType

    Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' Status block shared in type with the other registers. A change to EstadoFactura2Type
    ''' therefore affects every register that embeds it.
    ''' </summary>
    Private estadoCobroMetalicoField As EstadoFactura2Type

    '''<remarks/>
    Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
        Get
            Return Me.datosCobroMetalicoField
        End Get
        Set(ByVal value As RespuestaCobrosMetalicoType)
            Me.datosCobroMetalicoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoCobroMetalico() As EstadoFactura2Type
        Get
            Return Me.estadoCobroMetalicoField
        End Get
        Set(ByVal value As EstadoFactura2Type)
            Me.estadoCobroMetalicoField = value
        End Set
    End Property
End Class

''' <summary>
''' Status of one record: a last-change timestamp, a state value and an optional error code with its
''' description. Every member is a direct field accessor with no cross-checks, so the code does not
''' require the error fields to be set or cleared together with any particular state value.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class EstadoFactura2Type

    ''' <summary>
    ''' Timestamp kept as a String, so no date parsing or time-zone handling happens here. Callers
    ''' comparing timestamps must parse them first.
    ''' </summary>
    Private timestampUltimaModificacionField As String

    ''' <summary>
    ''' Typed as EstadoRegistroSIIType1, a distinct type from the one used by EstadoFacturaType, so
    ''' values from the two status classes are not directly assignable.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroSIIType1

    ''' <summary>
    ''' Backs CodigoErrorRegistro. The element is declared as xs:integer in XML, but the value stays
    ''' a String in code and is never converted to a number.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    '''<remarks/>
    Public Property TimestampUltimaModificacion() As String
        Get
            ' Returns the timestamp exactly as read or set, including any whitespace or zone
            ' suffix present in the text.
            Return Me.timestampUltimaModificacionField
        End Get
        Set(ByVal value As String)
            Me.timestampUltimaModificacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroSIIType1
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroSIIType1)
            Me.estadoRegistroField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            ' Because of DataType integer, the serializer treats this string as an xs:integer
            ' value. Callers should therefore set only integer text, such as "12", rather than
            ' arbitrary words.
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
        Get
            ' Free text that travels with the error code. Nothing here ties it to
            ' CodigoErrorRegistro, so either one can be set without the other.
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property
End Class

''' <summary>
''' Payload of the intra-community register: a counterpart plus the operation details. Both are
''' references, so either one is Nothing when its element is missing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class RespuestaDetOperIntracomunitariaType

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' The details type is declared in the SuministroInformacion.xsd namespace, unlike this class.
    ''' Its child elements are therefore written in that other namespace.
    ''' </summary>
    Private detOperIntracomunitariasField As OperacionIntracomunitariaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
        Get
            Return Me.detOperIntracomunitariasField
        End Get
        Set(ByVal value As OperacionIntracomunitariaType)
            Me.detOperIntracomunitariasField = value
        End Set
    End Property
End Class

''' <summary>
''' Details of one intra-community operation, declared in the SuministroInformacion.xsd namespace.
''' XmlTypeAttribute sets the namespace of its member elements, so moving this class to the other
''' namespace would change how every child element is qualified.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class OperacionIntracomunitariaType

    ''' <summary>
    ''' TipoOperacion and ClaveDeclarado use types nested by name under this class,
    ''' OperacionIntracomunitariaType…. Renaming this class does not rename those types.
    ''' </summary>
    Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

    Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

    ''' <summary>
    ''' Member-state value typed as CountryMiembroType.
    ''' </summary>
    Private estadoMiembroField As CountryMiembroType

    ''' <summary>
    ''' The term, goods description, operator address and documentation fields below are all plain
    ''' strings with no length or format checks in this code.
    ''' </summary>
    Private plazoOperacionField As String

    Private descripcionBienesField As String

    Private direccionOperadorField As String

    Private facturasODocumentacionField As String

    Private refExternaField As String

    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' Optional successor entity. It has the same type and meaning slot as in BienDeInversionType
    ''' and RespuestaCobrosMetalicoType.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    ''' <summary>
    ''' Value for RegPrevioGGEEoREDEMEoCompetencia. Whether it is written depends on the flag that
    ''' follows, not on this value.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

    ''' <summary>
    ''' XmlSerializer's Specified convention applies to this flag. The element is written only when
    ''' the flag is True, and reading sets the flag to True when the element is present. For
    ''' example, assigning the value but leaving this False drops the element from the output. After
    ''' a read, False means the element was absent and the value field holds its type's default.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    '''<remarks/>
    Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
        Get
            ' Returns the stored operation type as it was read or set.
            Return Me.tipoOperacionField
        End Get
        Set(ByVal value As OperacionIntracomunitariaTypeTipoOperacion)
            Me.tipoOperacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
        Get
            Return Me.claveDeclaradoField
        End Get
        Set(ByVal value As OperacionIntracomunitariaTypeClaveDeclarado)
            Me.claveDeclaradoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoMiembro() As CountryMiembroType
        Get
            Return Me.estadoMiembroField
        End Get
        Set(ByVal value As CountryMiembroType)
            Me.estadoMiembroField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PlazoOperacion() As String
        Get
            Return Me.plazoOperacionField
        End Get
        Set(ByVal value As String)
            Me.plazoOperacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DescripcionBienes() As String
        Get
            Return Me.descripcionBienesField
        End Get
        Set(ByVal value As String)
            Me.descripcionBienesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DireccionOperador() As String
        Get
            Return Me.direccionOperadorField
        End Get
        Set(ByVal value As String)
            Me.direccionOperadorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturasODocumentacion() As String
        Get
            Return Me.facturasODocumentacionField
        End Get
        Set(ByVal value As String)
            Me.facturasODocumentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumRegistroAcuerdoFacturacion() As String
        Get
            Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set(ByVal value As String)
            Me.numRegistroAcuerdoFacturacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            ' Returns Nothing when no EntidadSucedida element was read or set.
            Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.entidadSucedidaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
        Get
            ' Read this value only after checking RegPrevioGGEEoREDEMEoCompetenciaSpecified. A
            ' False flag means the returned value was never supplied.
            Return Me.regPrevioGGEEoREDEMEoCompetenciaField
        End Get
        Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
            Me.regPrevioGGEEoREDEMEoCompetenciaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
        Get
            ' XmlIgnore keeps this flag out of the XML itself. It only steers whether the
            ' companion element is emitted.
            Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Intra-community register: invoice identifier, operation data, presentation data and status. Its
''' IDFactura is typed IDFacturaComunitariaType, the same as in the investment-goods register, so
''' identifiers can be moved between these two registers without conversion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

    ''' <summary>
    ''' Identifier type shared with RegistroRespuestaConsultaBienesType. It is not the
    ''' IDFacturaRecibidaType used by the received-invoice register.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Payload object. It carries the counterpart separately from the operation details.
    ''' </summary>
    Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' Status for this record. It is Nothing if the response omitted the status element.
    ''' </summary>
    Private estadoFacturaField As EstadoFactura2Type

    '''<remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
        Get
            Return Me.datosDetOperIntracomunitariasField
        End Get
        Set(ByVal value As RespuestaDetOperIntracomunitariaType)
            Me.datosDetOperIntracomunitariasField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoFactura() As EstadoFactura2Type
        Get
            Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFactura2Type)
            Me.estadoFacturaField = value
        End Set
    End Property
End Class

''' <summary>
''' Investment-good data declared in the SuministroInformacion.xsd namespace. Every value except the
''' successor entity is a String, so dates, percentages and amounts are neither validated nor
''' converted here, and any text assigned is serialized unchanged.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class BienDeInversionType

    Private identificacionBienField As String

    ''' <summary>
    ''' Start-of-use date kept as text. Comparing or sorting these values as strings only works if
    ''' they share one fixed date layout.
    ''' </summary>
    Private fechaInicioUtilizacionField As String

    ''' <summary>
    ''' Annual proration and the deduction values that follow are numeric in meaning but stored as
    ''' text. Callers must parse them before doing any calculation.
    ''' </summary>
    Private prorrataAnualDefinitivaField As String

    Private regularizacionAnualDeduccionField As String

    Private identificacionEntregaField As String

    Private regularizacionDeduccionEfectuadaField As String

    ''' <summary>
    ''' RefExterna and NumRegistroAcuerdoFacturacion repeat the same pair of string members found in
    ''' OperacionIntracomunitariaType, but the two classes share no base type.
    ''' </summary>
    Private refExternaField As String

    Private numRegistroAcuerdoFacturacionField As String

    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    '''<remarks/>
    Public Property IdentificacionBien() As String
        Get
            ' Returns the good's identification exactly as read or set.
            Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
            Me.identificacionBienField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaInicioUtilizacion() As String
        Get
            Return Me.fechaInicioUtilizacionField
        End Get
        Set(ByVal value As String)
            Me.fechaInicioUtilizacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ProrrataAnualDefinitiva() As String
        Get
            Return Me.prorrataAnualDefinitivaField
        End Get
        Set(ByVal value As String)
            Me.prorrataAnualDefinitivaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegularizacionAnualDeduccion() As String
        Get
            Return Me.regularizacionAnualDeduccionField
        End Get
        Set(ByVal value As String)
            Me.regularizacionAnualDeduccionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property IdentificacionEntrega() As String
        Get
            Return Me.identificacionEntregaField
        End Get
        Set(ByVal value As String)
            Me.identificacionEntregaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegularizacionDeduccionEfectuada() As String
        Get
            Return Me.regularizacionDeduccionEfectuadaField
        End Get
        Set(ByVal value As String)
            Me.regularizacionDeduccionEfectuadaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumRegistroAcuerdoFacturacion() As String
        Get
            Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set(ByVal value As String)
            Me.numRegistroAcuerdoFacturacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.entidadSucedidaField = value
        End Set
    End Property
End Class

''' <summary>
''' Investment-goods register. It has the same four-slot layout as the intra-community register,
''' with BienDeInversionType in the data slot.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaBienesType

    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Holds the investment-good data. It is Nothing when the DatosBienInversion element is absent.
    ''' </summary>
    Private datosBienInversionField As BienDeInversionType

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' Status uses EstadoFactura2Type, the same as the intra-community register.
    ''' </summary>
    Private estadoFacturaField As EstadoFactura2Type

    '''<remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosBienInversion() As BienDeInversionType
        Get
            Return Me.datosBienInversionField
        End Get
        Set(ByVal value As BienDeInversionType)
            Me.datosBienInversionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoFactura() As EstadoFactura2Type
        Get
            Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFactura2Type)
            Me.estadoFacturaField = value
        End Set
    End Property
End Class

''' <summary>
''' Received-invoice register. It differs from the other registers in three ways: its identifier is
''' IDFacturaRecibidaType, its status is EstadoFacturaType rather than EstadoFactura2Type, and it
''' adds a fifth element for counterpart mismatch data. Code written for the other registers cannot
''' take this one without adaptation.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaRecibidasType

    Private iDFacturaField As IDFacturaRecibidaType

    ''' <summary>
    ''' Received-invoice payload. Through inheritance it also carries every member of
    ''' FacturaRespuestaType.
    ''' </summary>
    Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' The status type differs from EstadoFactura2Type, which the other registers in this file use.
    ''' </summary>
    Private estadoFacturaField As EstadoFacturaType

    ''' <summary>
    ''' Extra element found only in this register. It is Nothing when the response does not include
    ''' it.
    ''' </summary>
    Private datosDescuadreContraparteField As DatosDescuadreContraparteType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
        Get
            Return Me.datosFacturaRecibidaField
        End Get
        Set(ByVal value As FacturaRespuestaRecibidaType)
            Me.datosFacturaRecibidaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoFactura() As EstadoFacturaType
        Get
            Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFacturaType)
            Me.estadoFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
        Get
            Return Me.datosDescuadreContraparteField
        End Get
        Set(ByVal value As DatosDescuadreContraparteType)
            Me.datosDescuadreContraparteField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifier of a received invoice: an issuer, an invoice number, a second number string and an
''' issue date. The two number strings are independent fields, and nothing here checks how they
''' relate.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class IDFacturaRecibidaType

    ''' <summary>
    ''' Issuer wrapper whose single Item carries either the NIF form or the IDOtro form.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' Stored separately from NumSerieFacturaEmisor. Setting one leaves the other untouched.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String

    ''' <summary>
    ''' Issue date kept as text with no parsing.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaTypeIDEmisorFactura)
            Me.iDEmisorFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisorResumenFin() As String
        Get
            Return Me.numSerieFacturaEmisorResumenFinField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorResumenFinField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

''' <summary>
''' Anonymous type, so it maps to an unnamed schema complex type. It serves only as the issuer
''' content of IDFacturaRecibidaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class IDFacturaRecibidaTypeIDEmisorFactura

    ''' <summary>
    ''' Typed Object because the element is a choice between two forms. The runtime type of the
    ''' stored value decides which element name is written.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
    Public Property Item() As Object
        Get
            ' Callers distinguish the two forms by the runtime type. A String means the value came
            ' from a NIF element, and an IDOtroType means it came from an IDOtro element. Any
            ' other type assigned here makes XmlSerializer fail when writing, because neither
            ' XmlElementAttribute maps it.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property
End Class

''' <summary>
''' Received-invoice payload that extends FacturaRespuestaType. XmlSerializer writes the base-class
''' members before these five, so the derived elements always follow the inherited ones.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class FacturaRespuestaRecibidaType
    Inherits FacturaRespuestaType

    ''' <summary>
    ''' Breakdown holding two separate arrays of VAT lines.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Accounting registration date kept as text.
    ''' </summary>
    Private fechaRegContableField As String

    ''' <summary>
    ''' Deductible amount kept as text, so it is never computed here from the breakdown lines. It is
    ''' only carried as read or set.
    ''' </summary>
    Private cuotaDeducibleField As String

    ''' <summary>
    ''' Payment data typed FacturaARType. It is Nothing when absent.
    ''' </summary>
    Private pagosField As FacturaARType

    '''<remarks/>
    Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
            Return Me.desgloseFacturaField
        End Get
        Set(ByVal value As DesgloseFacturaRecibidasType)
            Me.desgloseFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaRegContable() As String
        Get
            Return Me.fechaRegContableField
        End Get
        Set(ByVal value As String)
            Me.fechaRegContableField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaDeducible() As String
        Get
            Return Me.cuotaDeducibleField
        End Get
        Set(ByVal value As String)
            Me.cuotaDeducibleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Pagos() As FacturaARType
        Get
            Return Me.pagosField
        End Get
        Set(ByVal value As FacturaARType)
            Me.pagosField = value
        End Set
    End Property
End Class

''' <summary>
''' Breakdown of a received invoice into two arrays. For each array, XmlSerializer writes a wrapper
''' element named after the property, containing one DetalleIVA element per item. Both arrays use
''' the same item name, but the wrappers keep them apart. IsNullable False means items are never
''' written as xsi:nil.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class DesgloseFacturaRecibidasType

    ''' <summary>
    ''' Lines typed DetalleIVARecibida2Type, which lacks the two compensation members found in
    ''' DetalleIVARecibidaType.
    ''' </summary>
    Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

    ''' <summary>
    ''' Lines typed DetalleIVARecibidaType, the wider of the two line types.
    ''' </summary>
    Private desgloseIVAField() As DetalleIVARecibidaType

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
    Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
        Get
            ' Returns the array reference itself, not a copy. Changing its elements changes this
            ' object's data, and assigning a new array replaces it entirely.
            Return Me.inversionSujetoPasivoField
        End Get
        Set(ByVal value As DetalleIVARecibida2Type())
            Me.inversionSujetoPasivoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
    Public Property DesgloseIVA() As DetalleIVARecibidaType()
        Get
            ' Returns Nothing when the DesgloseIVA wrapper element was absent.
            Return Me.desgloseIVAField
        End Get
        Set(ByVal value As DetalleIVARecibidaType())
            Me.desgloseIVAField = value
        End Set
    End Property
End Class

''' <summary>
''' VAT line with five text values: rate, taxable base, input quota, equivalence-surcharge rate and
''' surcharge quota. DetalleIVARecibidaType repeats these five and adds two more, but it does not
''' inherit from this class. Converting between the two types means copying field by field.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class DetalleIVARecibida2Type

    ''' <summary>
    ''' Rate kept as text. Computing quota = base × rate / 100 requires parsing both strings first.
    ''' For example, a base of "100.00" at a rate of "21" gives 21.00, and nothing here checks that
    ''' the stored quota matches.
    ''' </summary>
    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaSoportadaField As String

    ''' <summary>
    ''' Surcharge rate and surcharge quota are independent strings. Either one can be set without
    ''' the other.
    ''' </summary>
    Private tipoRecargoEquivalenciaField As String

    Private cuotaRecargoEquivalenciaField As String

    '''<remarks/>
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
            Me.tipoImpositivoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property BaseImponible() As String
        Get
            ' Returns the base exactly as stored, including its decimal separator and digit count.
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaSoportada() As String
        Get
            Return Me.cuotaSoportadaField
        End Get
        Set(ByVal value As String)
            Me.cuotaSoportadaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property
End Class

''' <summary>
''' VAT line for the DesgloseIVA array. It has the same five members as DetalleIVARecibida2Type plus
''' a compensation percentage and amount, and all seven are stored as text with no cross-field
''' checks.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class DetalleIVARecibidaType

    ''' <summary>
    ''' The first five fields mirror DetalleIVARecibida2Type in both name and order, so the two
    ''' types write the same element sequence up to this point.
    ''' </summary>
    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaSoportadaField As String

    Private tipoRecargoEquivalenciaField As String

    Private cuotaRecargoEquivalenciaField As String

    ''' <summary>
    ''' Compensation percentage kept as text, so the amount field below is not derived from it in
    ''' code.
    ''' </summary>
    Private porcentCompensacionREAGYPField As String

    ''' <summary>
    ''' Compensation amount stored independently of the percentage and the base.
    ''' </summary>
    Private importeCompensacionREAGYPField As String

    '''<remarks/>
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
            Me.tipoImpositivoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaSoportada() As String
        Get
            Return Me.cuotaSoportadaField
        End Get
        Set(ByVal value As String)
            Me.cuotaSoportadaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PorcentCompensacionREAGYP() As String
        Get
            ' Returns the percentage string exactly as read or set.
            Return Me.porcentCompensacionREAGYPField
        End Get
        Set(ByVal value As String)
            Me.porcentCompensacionREAGYPField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ImporteCompensacionREAGYP() As String
        Get
            ' Returns the compensation amount exactly as read or set. It is Nothing when the
            ' element was absent.
            Return Me.importeCompensacionREAGYPField
        End Get
        Set(ByVal value As String)
            Me.importeCompensacionREAGYPField = value
        End Set
    End Property
End Class

#Enable Warning BC42105 ' No todas las rutas de código devuelven un valor
#Enable Warning BC42105 ' No todas las rutas de código devuelven un valor
End Namespace
