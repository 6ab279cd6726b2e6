' Maps XML to and from plain objects through XmlSerializer: SuministroLRCobrosMetalico builds a
' submission of cash receipt records, and the other classes receive the records returned by
' queries for payments, collections, insurance, travel agency, cash receipt, intra-community,
' investment goods and additional property data. Each query record nests a data block and a
' DatosPresentacion2Type, some also an EstadoFactura2Type, and the serializer walks down that
' tree. Properties are bare field wrappers, so behavior comes from the attributes, from
' declaration order, which sets element order, and from Specified flags the caller must set before
' writing. Option Compare Text does not affect XmlSerializer's case-sensitive name matching.
Option Compare Text

Imports System
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.gipuzkoa

#Region "LRCobrosMetalico"

    ''' <summary>
    ''' AnonymousType marks this as content with no named schema type. Members inherited from
    ''' SuministroInformacion are serialized before RegistroLRCobrosMetalico.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class SuministroLRCobrosMetalico
        Inherits SuministroInformacion

        ''' <summary>
        ''' The array is held by reference: the getter hands out this same array and the setter
        ''' keeps the caller's array, so changing an element after assignment changes what a later
        ''' serialization writes.
        ''' </summary>
        Private registroLRCobrosMetalicoField() As LRCobrosMetalicoType

        ''' <summary>
        ''' Items are written as repeated RegistroLRCobrosMetalico elements with no wrapping
        ''' element. An array that is Nothing or empty writes no elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRCobrosMetalico")> _
        Public Property RegistroLRCobrosMetalico() As LRCobrosMetalicoType()
            Get
                ' Returns the stored array itself, so a caller that grows it with ReDim gets a new
                ' array that this class does not see until it is assigned back.
                Return Me.registroLRCobrosMetalicoField
            End Get
            Set(ByVal value As LRCobrosMetalicoType())
                ' Accepts Nothing as well as an empty array, and because both produce the same
                ' output, XML written from either cannot reveal which one was set.
                Me.registroLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' RegistroSii members come first, then these in declaration order. Without an Order setting,
    ''' reordering the properties reorders the elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii
        ''' <summary>
        ''' When Nothing, the Contraparte element is left out entirely, because XmlSerializer skips
        ''' reference-typed members that are Nothing unless IsNullable is set, and it is not set
        ''' here.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        ''' <summary>
        ''' The amount is text and is written exactly as set. No number formatting or culture
        ''' conversion happens here, so the caller supplies the decimal form the schema expects.
        ''' </summary>
        Private importeTotalField As String
        ''' <summary>
        ''' Typed as PersonaFisicaJuridicaUnicaESType, which carries a fixed NIF string and so has
        ''' no IDOtro alternative, unlike Contraparte.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        ''' <summary>
        ''' With no XmlElement attribute the element name is the property name, so renaming a
        ''' property changes the XML it reads and writes.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                ' Nothing omits ImporteTotal from the output, while an empty string still writes
                ' an empty ImporteTotal element, so clearing the amount means assigning Nothing
                ' rather than "".
                Me.importeTotalField = value
            End Set
        End Property
        ''' <summary>
        ''' Left as Nothing, EntidadSucedida is omitted from the output.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                ' An assigned object whose NombreRazon and NIF are both Nothing still writes an
                ' empty EntidadSucedida element, because only a Nothing reference here suppresses
                ' it.
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

#End Region

#Region "Consulta LR pagos"


#Region "Types Compartidos"

    ''' <summary>
    ''' This type is in the SuministroInformacion namespace, while the response records use
    ''' RespuestaConsultaLR. If a namespace here no longer matches the incoming XML, XmlSerializer
    ''' skips those elements and leaves the properties Nothing rather than failing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaType

        ''' <summary>
        ''' Inside the counterparty the elements come out as NombreRazon, NIFRepresentante, then
        ''' whichever of NIF or IDOtro Item selects, following declaration order.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Nothing leaves NIFRepresentante out; nothing in this class ties its value to the
        ''' identifier held in Item.
        ''' </summary>
        Private nIFRepresentanteField As String

        ''' <summary>
        ''' Holds either the identifier string or an IDOtroType; after reading XML it is whichever
        ''' of the two elements appeared, and Nothing if neither did.
        ''' </summary>
        Private itemField As Object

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

        ''' <summary>
        ''' The element name follows the runtime type of the value. A String is written as NIF, an
        ''' IDOtroType as IDOtro, and a value of any other type makes serialization throw. Nothing
        ''' writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                ' Callers reading a response should test the result with TypeOf ... Is String or
                ' TypeOf ... Is IDOtroType before casting, since a DirectCast to the wrong type
                ' throws InvalidCastException.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' Stores the value without checking it, so a bad assignment is only reported
                ' later, at the serializer call, far from the code that made it.
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the parts used when Item selects the IDOtro element instead of a plain NIF string:
    ''' CodigoPais, IDType and ID, written in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDOtroType

        ''' <summary>
        ''' After reading XML that has no CodigoPais element, this keeps its default value while
        ''' CodigoPaisSpecified stays False, so check the flag before trusting the country.
        ''' </summary>
        Private codigoPaisField As CountryType2

        ''' <summary>
        ''' XmlSerializer writes CodigoPais only while this flag is True, and sets the flag to True
        ''' when it reads the element. A country assigned without also setting CodigoPaisSpecified
        ''' never reaches the XML.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean

        ''' <summary>
        ''' Unlike CodigoPais, IDType has no Specified companion, so nothing in this class lets a
        ''' caller suppress it separately.
        ''' </summary>
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType

        ''' <summary>
        ''' The identifier text is kept exactly as given; Nothing omits the ID element.
        ''' </summary>
        Private idField As String

        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set(ByVal value As CountryType2)
                ' Assigning a country leaves the Specified flag untouched; set CodigoPaisSpecified
                ' to True as a separate step, in either order, before serializing.
                Me.codigoPaisField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it through
        ''' the "Specified" name suffix, so renaming this property or CodigoPais breaks the pairing
        ''' and the country is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting False suppresses CodigoPais on output even when a country was assigned,
                ' which lets a caller drop it without resetting the stored value.
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property

        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaIDTypeType)
                Me.iDTypeField = value
            End Set
        End Property

        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property
    End Class



#End Region


    ''' <summary>
    ''' Unlike the insurance and cash receipt records, payment records hold no status element, only
    ''' the payment and submission data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' Nothing when the response lacks a DatosPago element; otherwise it holds the four
        ''' DatosPagoCobroType fields as text and MedioPagoType.
        ''' </summary>
        Private datosPagoField As DatosPagoCobroType

        ''' <summary>
        ''' Written after DatosPago; it is the same submission block type every other record here
        ''' uses.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' The DatosPago element itself takes this class's RespuestaConsultaLR namespace, while the
        ''' fields inside it take the SuministroInformacion namespace set on DatosPagoCobroType.
        ''' </summary>
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set(ByVal value As DatosPagoCobroType)
                Me.datosPagoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Payment records (DatosPago) and collection records (DatosCobro) both use this type, so a
    ''' change here alters both query responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DatosPagoCobroType

        ''' <summary>
        ''' Date and amount are plain strings. They are written exactly as set and read back
        ''' unparsed, so any format check falls to the caller.
        ''' </summary>
        Private fechaField As String

        Private importeField As String

        Private medioField As MedioPagoType

        ''' <summary>
        ''' Maps to an element literally named Cuenta_O_Medio, underscores included, because the
        ''' property name is used as the element name.
        ''' </summary>
        Private cuenta_O_MedioField As String

        ''' <summary>
        ''' Fecha is written first, then Importe, Medio and Cuenta_O_Medio, following declaration
        ''' order, so adding a member in the middle shifts the elements after it.
        ''' </summary>
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set(ByVal value As String)
                Me.fechaField = value
            End Set
        End Property

        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set(ByVal value As String)
                Me.importeField = value
            End Set
        End Property

        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set(ByVal value As MedioPagoType)
                Me.medioField = value
            End Set
        End Property

        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set(ByVal value As String)
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Every query response record in this file uses this type as DatosPresentacion; a change here
    ''' affects all of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DatosPresentacion2Type

        ''' <summary>
        ''' The presenter identifier stays text, so leading zeros and letters survive unchanged
        ''' between reading and writing.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' The timestamp stays a string rather than a DateTime, so comparing two submissions by
        ''' time requires parsing; ordering the raw strings only works when both share one
        ''' fixed-width format.
        ''' </summary>
        Private timestampPresentacionField As String

        ''' <summary>
        ''' Read back exactly as received; nothing in this class validates or interprets it.
        ''' </summary>
        Private cSVField As String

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

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

#End Region

    ''' <summary>
    ''' TypeName pins the XML type name to RespuestaOperacionesSegurosType. The class name, suffix
    ''' included, can change without altering what is read or written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaOperacionesSegurosType1

        ''' <summary>
        ''' This has the same members as RespuestaCobrosMetalicoType plus ClaveOperacion, placed
        ''' after Contraparte in the output.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Kept as text; if it uses a dot as decimal separator, parsing "12.50" under a culture
        ''' that groups digits with dots, such as es-ES, yields 1250, so parse with
        ''' CultureInfo.InvariantCulture.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Nothing when the response has no EntidadSucedida element for the insurance operation.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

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
    ''' Unlike PersonaFisicaJuridicaType, this has a fixed NIF element and no NIFRepresentante or
    ''' IDOtro choice, so a foreign identifier cannot be expressed through it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaUnicaESType

        Private nombreRazonField As String

        ''' <summary>
        ''' Written after NombreRazon; Nothing omits it, leaving only the name inside the element.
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
    ''' Insurance response record: the operation data, the submission block and the status block
    ''' appear in that order in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' Typed as RespuestaOperacionesSegurosType1, which keeps the schema's
        ''' RespuestaOperacionesSegurosType name in XML.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Nothing if the response carries no EstadoOperacionesSeguros element, so callers must
        ''' check it before reading the status fields.
        ''' </summary>
        Private estadoOperacionesSegurosField As EstadoFactura2Type

        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosType1)
                Me.datosOperacionesSegurosField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Insurance, travel agency, cash receipt, intra-community and investment goods responses share
    ''' this status block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class EstadoFactura2Type

        ''' <summary>
        ''' Kept as text like the other timestamps in this file; no DateTime conversion occurs on
        ''' read or write.
        ''' </summary>
        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType1

        ''' <summary>
        ''' Nothing when the response has no CodigoErrorRegistro element; a code such as 25 arrives
        ''' as the string "25", not as a number.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Free text exactly as received; read it together with CodigoErrorRegistro when reporting
        ''' a record the response flags.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set(ByVal value As String)
                Me.timestampUltimaModificacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType1)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' xs:integer has no size limit, so the error code is carried as text instead of a
        ''' fixed-width number. Compare it as a string, or parse it knowing it may exceed Int32.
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
    ''' Travel agency response record, ordered as operation data, submission block, then status
    ''' block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Travel agency data reuses RespuestaCobrosMetalicoType, so any change to the cash receipt
        ''' response shape also changes this element.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Shares EstadoFactura2Type with the other status-bearing records, so one piece of status
        ''' handling code can read all of them.
        ''' </summary>
        Private estadoAgenciasViajesField As EstadoFactura2Type

        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosAgenciasViajesField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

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
    ''' Also the type of RegistroRespuestaConsultaAgenciasViajesType.DatosAgenciasViajes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaCobrosMetalicoType

        ''' <summary>
        ''' The counterparty uses the full PersonaFisicaJuridicaType, so its identifier may come
        ''' back as a NIF string or as an IDOtroType in Item.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Same text handling as LRCobrosMetalicoType.ImporteTotal: the amount is not parsed when
        ''' read.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Nothing when the response omits EntidadSucedida.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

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
    ''' Cash receipt response record: data block, submission block and status block, in declaration
    ''' order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' Same type as the travel agency data, so code that handles RespuestaCobrosMetalicoType
        ''' serves both records.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoCobroMetalicoField As EstadoFactura2Type

        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosCobroMetalicoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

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
    ''' As on every class here, DebuggerStepThrough makes the debugger step over these accessors,
    ''' and having no declared constructor leaves the implicit public parameterless one that
    ''' XmlSerializer needs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaDetOperIntracomunitariaType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Holds a single OperacionIntracomunitariaType, not an array, although the element name is
        ''' plural.
        ''' </summary>
        Private detOperIntracomunitariasField As OperacionIntracomunitariaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set(ByVal value As OperacionIntracomunitariaType)
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class OperacionIntracomunitariaType

        ''' <summary>
        ''' With no Order settings these fields are written in declaration order, so keep it when
        ''' adding or moving members.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
        ''' <summary>
        ''' Unlike RegPrevioGGEEoREDEMEoCompetencia, ClaveDeclarado and the other fields here have
        ''' no Specified companion.
        ''' </summary>
        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
        ''' <summary>
        ''' EstadoMiembro is a CountryMiembroType, distinct from the CountryType2 used by
        ''' IDOtroType.CodigoPais, so the two country values cannot be assigned to each other
        ''' directly.
        ''' </summary>
        Private estadoMiembroField As CountryMiembroType
        ''' <summary>
        ''' PlazoOperacion is text; no numeric or date parsing happens on it.
        ''' </summary>
        Private plazoOperacionField As String
        Private descripcionBienesField As String
        ''' <summary>
        ''' Free-text fields such as DireccionOperador are stored as read, with no length or content
        ''' check in this class.
        ''' </summary>
        Private direccionOperadorField As String
        Private facturasODocumentacionField As String
        ''' <summary>
        ''' RefExterna and NumRegistroAcuerdoFacturacion are plain strings, and Nothing omits each
        ''' of them.
        ''' </summary>
        Private refExternaField As String
        Private numRegistroAcuerdoFacturacionField As String
        ''' <summary>
        ''' EntidadSucedida sits after the reference fields here, not right after the counterparty
        ''' as in the cash receipt types.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        ''' <summary>
        ''' After reading a response without this element, the field keeps its default while the
        ''' flag stays False, so test the flag before using the value.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' This is the same Specified pairing as CodigoPais. RegPrevioGGEEoREDEMEoCompetencia is
        ''' written only while this flag is True, and reading the element sets it.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                Return Me.tipoOperacionField
            End Get
            Set(ByVal value As OperacionIntracomunitariaTypeTipoOperacion)
                Me.tipoOperacionField = value
            End Set
        End Property

        Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
            Get
                Return Me.claveDeclaradoField
            End Get
            Set(ByVal value As OperacionIntracomunitariaTypeClaveDeclarado)
                Me.claveDeclaradoField = value
            End Set
        End Property

        Public Property EstadoMiembro() As CountryMiembroType
            Get
                Return Me.estadoMiembroField
            End Get
            Set(ByVal value As CountryMiembroType)
                Me.estadoMiembroField = value
            End Set
        End Property

        Public Property PlazoOperacion() As String
            Get
                Return Me.plazoOperacionField
            End Get
            Set(ByVal value As String)
                Me.plazoOperacionField = value
            End Set
        End Property

        Public Property DescripcionBienes() As String
            Get
                Return Me.descripcionBienesField
            End Get
            Set(ByVal value As String)
                Me.descripcionBienesField = value
            End Set
        End Property

        Public Property DireccionOperador() As String
            Get
                Return Me.direccionOperadorField
            End Get
            Set(ByVal value As String)
                Me.direccionOperadorField = value
            End Set
        End Property

        Public Property FacturasODocumentacion() As String
            Get
                Return Me.facturasODocumentacionField
            End Get
            Set(ByVal value As String)
                Me.facturasODocumentacionField = value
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

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                ' Assigning a value leaves the Specified flag as it was; set both before
                ' serializing.
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored in the XML itself; the serializer links it to RegPrevioGGEEoREDEMEoCompetencia
        ''' by name alone.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting False hides the value on output without clearing it from the field.
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Intra-community response record: IDFactura first, then the operation data, the submission
    ''' block and the status block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

        ''' <summary>
        ''' Only the intra-community and investment goods records carry an invoice identity; the
        ''' other query records here do not.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Named EstadoFactura here, unlike the insurance, travel agency and cash receipt records,
        ''' which name their status element after the data they describe.
        ''' </summary>
        Private estadoFacturaField As EstadoFactura2Type

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
            Get
                Return Me.datosDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RespuestaDetOperIntracomunitariaType)
                Me.datosDetOperIntracomunitariasField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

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
    ''' Shared by the intra-community and investment goods responses as IDFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaComunitariaType

        ''' <summary>
        ''' Issuer block holding NombreRazon and an identifier choice, written first inside
        ''' IDFactura.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

        ''' <summary>
        ''' Series and number are held together as one string, written after the issuer.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date is text; nothing converts or checks it.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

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
    ''' AnonymousType means no named XML type is declared for this class; it serves only as the
    ''' content of the IDEmisorFactura element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura

        Private nombreRazonField As String

        ''' <summary>
        ''' The attributes on Item list IDOtro first, but the element chosen still follows the
        ''' runtime type of the value, not the order of the attributes.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the same choice as PersonaFisicaJuridicaType.Item. A String becomes NIF, an
        ''' IDOtroType becomes IDOtro, and any other type cannot be serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                ' Test the result with TypeOf before casting, as with
                ' PersonaFisicaJuridicaType.Item.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Investment goods response record, ordered IDFactura, DatosBienInversion, DatosPresentacion,
    ''' EstadoFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaBienesType

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Nothing when the response omits DatosBienInversion.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Uses the same status element name as the intra-community record, EstadoFactura.
        ''' </summary>
        Private estadoFacturaField As EstadoFactura2Type

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosBienInversion() As BienDeInversionType
            Get
                Return Me.datosBienInversionField
            End Get
            Set(ByVal value As BienDeInversionType)
                Me.datosBienInversionField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class

#Region "Consulta LR Cobros"
    ''' <summary>
    ''' Collection records, like payment records, carry no status block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' Shares DatosPagoCobroType with the payment record; only the element name differs,
        ''' DatosCobro instead of DatosPago.
        ''' </summary>
        Private datosCobroField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set(ByVal value As DatosPagoCobroType)
                Me.datosCobroField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Additional property records carry no status block either, only the property and submission
    ''' data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

        ''' <summary>
        ''' Holds one DatosInmuebleType, not an array, even though the element name is plural.
        ''' </summary>
        Private datosInmueblesAdicionalesField As DatosInmuebleType

        ''' <summary>
        ''' Same submission block as the other records, written after the property data.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set(ByVal value As DatosInmuebleType)
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' SituacionInmueble comes before ReferenciaCatastral in the output, following declaration
    ''' order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DatosInmuebleType

        Private situacionInmuebleField As SituacionInmuebleType

        ''' <summary>
        ''' ReferenciaCatastral stays text, so letters and leading zeros keep their exact form.
        ''' </summary>
        Private referenciaCatastralField As String

        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set(ByVal value As SituacionInmuebleType)
                Me.situacionInmuebleField = value
            End Set
        End Property

        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set(ByVal value As String)
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class

#End Region

End Namespace
