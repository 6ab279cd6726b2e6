' Holds the XML structure of a ledger-consultation response as plain objects, so that
' XmlSerializer can read a response into them and write them back out. Each record class (cash
' receipts, intra-community operations, investment goods, received invoices) pairs an identifier
' or its own data with DatosPresentacion and a state, and nests the detail classes further down.
' Every property only stores and returns its backing field, with no checks or conversion. Amounts
' and dates stay as text from end to end. No call order is needed, except for one optional element
' that is written only when its companion flag is set.
Option Compare Text

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InmueblesAdicionales.bizkaia
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaCobrosMetalicoType

        ''' <summary>
        ''' Counterparty data for the cash receipts. When this is Nothing, XmlSerializer writes no
        ''' Contraparte element. When the element is missing from a response being read, the
        ''' property stays Nothing, so readers must test it before using its members.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The amount is kept as the exact text from the XML: "1250.00" is still "1250.00" after a
        ''' round trip. Nothing here parses it, so code that sums or compares totals must convert it
        ''' and pick a culture. Under a comma-decimal culture, "1250.00" would not parse as the same
        ''' number.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Because of the Serializable attribute, runtime serialization of this class captures
        ''' these private fields by name. Renaming a field therefore breaks data saved before the
        ''' rename, even when the public property name stays the same.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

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
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                ' No validation is done, so any text is accepted. An empty string is written as an
                ' empty ImporteTotal element, while Nothing leaves the element out entirely.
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' The cash-receipt data sits under this record together with DatosPresentacion and a
        ''' state. The cash-receipt, intra-community and investment-goods records all use the same
        ''' DatosPresentacion2Type and EstadoFactura2Type, so code that reads submission data can
        ''' handle those three the same way.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' The type is the same as the EstadoFactura of the other records, but XmlSerializer takes
        ''' the element name from the property name, so this one is read and written as
        ''' EstadoCobroMetalico. Renaming the property would stop it from matching the XML.
        ''' </summary>
        Private estadoCobroMetalicoField As EstadoFactura2Type

        '''<remarks/>
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                ' DebuggerStepThrough on the class makes the debugger step over these accessors.
                ' To stop inside one, set a breakpoint there directly.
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaDetOperIntracomunitariaType

        ''' <summary>
        ''' This uses the same PersonaFisicaJuridicaType as the cash-receipt response, so one
        ''' routine can handle counterparties from both record kinds.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' This holds a single OperacionIntracomunitariaType, not an array, despite the plural
        ''' property name. Each response record therefore carries exactly one operation detail
        ''' element or none.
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class OperacionIntracomunitariaType

        ''' <summary>
        ''' The members of this class are written in the SuministroInformacion namespace given in
        ''' its XmlType attribute, while the RespuestaDetOperIntracomunitariaType wrapper that holds
        ''' it uses the RespuestaConsultaLR namespace. Changing either namespace changes the
        ''' qualified names the serializer expects, and elements in a response would no longer
        ''' match.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

        Private estadoMiembroField As CountryMiembroType

        ''' <summary>
        ''' The period is free text, stored and written back exactly as received. No format or range
        ''' is checked here.
        ''' </summary>
        Private plazoOperacionField As String

        Private descripcionBienesField As String

        Private direccionOperadorField As String

        ''' <summary>
        ''' DescripcionBienes, DireccionOperador and FacturasODocumentacion are independent strings.
        ''' Setting one never affects the others, and each is omitted on write while it is Nothing.
        ''' </summary>
        Private facturasODocumentacionField As String

        ''' <summary>
        ''' RefExterna and NumRegistroAcuerdoFacturacion also appear with the same names and String
        ''' type in BienDeInversionType, so shared handling of them works across both classes.
        ''' </summary>
        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' This value is written only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is True.
        ''' Assigning this field alone leaves the element out of the XML.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' This is the companion flag for the XmlSerializer XxxSpecified convention. The serializer
        ''' sets it to True when reading finds the element and leaves it False otherwise. The
        ''' default of False means a new object writes no RegPrevioGGEEoREDEMEoCompetencia element.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        '''<remarks/>
        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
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
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                ' This setter does not raise the Specified flag. Callers that want the value
                ' written must also set RegPrevioGGEEoREDEMEoCompetenciaSpecified to True;
                ' otherwise the assignment silently vanishes from the output.
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. It only steers whether the
                ' serializer writes the element it pairs with, so it never round-trips as data of
                ' its own.
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

        ''' <summary>
        ''' The intra-community and investment-goods records both identify their invoice with
        ''' IDFacturaComunitariaType. The received-invoice record uses IDFacturaRecibidaType, which
        ''' has a different shape, so the two kinds of identifier are not interchangeable.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' The operation data here is wrapped in RespuestaDetOperIntracomunitariaType, which adds
        ''' Contraparte, instead of being stored as an OperacionIntracomunitariaType directly.
        ''' </summary>
        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

        Private datosPresentacionField As DatosPresentacion2Type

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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaComunitariaType

        ''' <summary>
        ''' The issuer comes as a nested object that holds a name plus either a NIF or an IDOtro. A
        ''' reader needs both IDEmisorFactura and its Item to identify the issuer fully.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date stays as text. No date parsing happens here, so comparing or sorting by
        ''' date needs a conversion by the caller.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaTypeIDEmisorFactura)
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
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaComunitariaTypeIDEmisorFactura

        Private nombreRazonField As String

        ''' <summary>
        ''' This holds either a String, written as a NIF element, or an IDOtroType, written as an
        ''' IDOtro element. On reading, the element name decides which type is stored. Nothing
        ''' writes neither element, and any other runtime type makes XmlSerializer throw when
        ''' writing.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                ' The same property carries both forms, so callers must check TypeOf Item Is
                ' String or TypeOf Item Is IDOtroType before casting. A direct cast fails when the
                ' other form was read.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaBienesType

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' This holds a single BienDeInversionType with the asset data. The record keeps the same
        ''' IDFactura, DatosPresentacion and EstadoFactura slots as the intra-community record, but
        ''' has no Contraparte wrapper.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType

        Private datosPresentacionField As DatosPresentacion2Type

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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class BienDeInversionType

        ''' <summary>
        ''' Every field of BienDeInversionType, apart from EntidadSucedida, is a String. Dates,
        ''' percentages and amounts are therefore never checked or reformatted by this class.
        ''' </summary>
        Private identificacionBienField As String

        Private fechaInicioUtilizacionField As String

        ''' <summary>
        ''' The prorrata is plain text, so "85" and "85.00" are kept as different strings even
        ''' though they mean the same number. Compare values only after converting them to a number.
        ''' </summary>
        Private prorrataAnualDefinitivaField As String

        Private regularizacionAnualDeduccionField As String

        ''' <summary>
        ''' IdentificacionEntrega is independent of IdentificacionBien. Nothing here links or checks
        ''' the two against each other.
        ''' </summary>
        Private identificacionEntregaField As String

        ''' <summary>
        ''' Like RegularizacionAnualDeduccion, this is text that is neither parsed nor checked for
        ''' consistency with other fields. It is left out of the XML while it is Nothing.
        ''' </summary>
        Private regularizacionDeduccionEfectuadaField As String

        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' Among the record classes here, only this one carries DatosDescuadreContraparte. Its
        ''' state uses EstadoFacturaType rather than the EstadoFactura2Type shared by the others.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' FacturaRespuestaRecibidaType inherits FacturaRespuestaType, so this property carries
        ''' both the base members and the received-invoice members added below.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' This is a different type from EstadoFactura2Type, so a helper written for the other
        ''' record states cannot take this value without a conversion.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType

        ''' <summary>
        ''' This is Nothing whenever the response has no DatosDescuadreContraparte element, so
        ''' readers must check for Nothing before reaching into it.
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaType

        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The end number is a separate string with no check that it follows NumSerieFacturaEmisor.
        ''' Both values are stored exactly as they arrive.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaTypeIDEmisorFactura

        ''' <summary>
        ''' Unlike IDFacturaComunitariaTypeIDEmisorFactura, this class has no NombreRazon, only the
        ''' NIF or IDOtro choice. The attributes are listed in the other order, but the element is
        ''' still picked by the runtime type, so that order has no effect.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' XmlSerializer writes the members of the base FacturaRespuestaType before the ones
        ''' declared here. In practice it emits the members of this class in their declared order,
        ''' so reordering these properties can change the element sequence in the output.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

        ''' <summary>
        ''' The deductible quota is text. No check ties it to the CuotaSoportada values in
        ''' DesgloseFactura, so differences between them pass through unchanged.
        ''' </summary>
        Private cuotaDeducibleField As String

        ''' <summary>
        ''' Pagos holds a single FacturaARType, not a list. It is omitted on write while it is
        ''' Nothing.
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Each array is written as a wrapper element named after its property, with one DetalleIVA
        ''' child per entry. For example, two entries produce two DetalleIVA children, an empty
        ''' array produces an empty wrapper, and Nothing omits the wrapper. Because IsNullable is
        ''' False, a Nothing entry produces no child element.
        ''' </summary>
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        ''' <summary>
        ''' DesgloseIVA uses DetalleIVARecibidaType, which has the two REAGYP fields.
        ''' InversionSujetoPasivo uses DetalleIVARecibida2Type, which lacks them, so the same
        ''' DetalleIVA child name maps to a different type depending on the wrapper.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVARecibidaType

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                ' The getter returns the stored array instance, so changing an element of the
                ' returned array changes this object's data. To resize the array, assign a new
                ' one.
                Return Me.inversionSujetoPasivoField
            End Get
            Set(ByVal value As DetalleIVARecibida2Type())
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVARecibidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibida2Type

        ''' <summary>
        ''' DetalleIVARecibida2Type has the same five fields as DetalleIVARecibidaType, minus the
        ''' REAGYP pair. The two classes are unrelated types, so one cannot be passed where the
        ''' other is expected.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        ''' <summary>
        ''' Base, rate and quota are independent strings and are never checked against each other.
        ''' For example, base "100.00", rate "21" and quota "20.00" are stored as given even though
        ''' 21 percent of 100 is 21.
        ''' </summary>
        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        ''' <summary>
        ''' The recargo de equivalencia pair is optional text. Each is omitted on write while it is
        ''' Nothing, and the two are not required to be present together.
        ''' </summary>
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibidaType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' The REAGYP percentage and amount are separate strings. Setting one does not fill in the
        ''' other, and neither value is checked against BaseImponible.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String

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
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set(ByVal value As String)
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteCompensacionREAGYP() As String
            Get
                ' This value is returned exactly as stored, so an amount read from a response
                ' comes back in the text form it had in the XML.
                Return Me.importeCompensacionREAGYPField
            End Get
            Set(ByVal value As String)
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property
    End Class
End Namespace
