' Shared types in the SuministroInformacion schema namespace that the query filters and response
' records embed: the OperacionIntracomunitariaType and BienDeInversionType data blocks and four
' IDFactura key types. Each key holds an IDEmisorFactura object with NumSerieFacturaEmisor and
' FechaExpedicionFacturaEmisor. Three of the four issuer classes carry a polymorphic Item that
' XmlSerializer writes as NIF for a String or IDOtro for an IDOtroType, while
' IDFacturaExpedidaBCTypeIDEmisorFactura offers only a NIF string. Dates and figures stay strings,
' so parsing and validation fall to the caller.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FacturasEmitidas.araba
    
    ''' <summary>
    ''' Data block referenced by RespuestaDetOperIntracomunitariaType.DetOperIntracomunitarias; its
    ''' typed members are TipoOperacion, ClaveDeclarado, EstadoMiembro, EntidadSucedida and
    ''' RegPrevioGGEEoREDEMEoCompetencia, the rest is free text, and only the last has a Specified
    ''' flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class OperacionIntracomunitariaType
        
        ''' <summary>
        ''' No Specified flag accompanies this field, so whether it is written depends only on its
        ''' type: a value type is written even at its default, a reference is omitted when Nothing.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
        
        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
        
        Private estadoMiembroField As CountryMiembroType
        
        ''' <summary>
        ''' PlazoOperacion and the text members after it are stored as given; the class does no
        ''' length, range or format check.
        ''' </summary>
        Private plazoOperacionField As String
        
        Private descripcionBienesField As String
        
        Private direccionOperadorField As String
        
        Private facturasODocumentacionField As String
        
        ''' <summary>
        ''' RefExterna and NumRegistroAcuerdoFacturacion also appear, with the same String type, in
        ''' BienDeInversionType, so code filling both blocks can share their values.
        ''' </summary>
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Optional element: it is written only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is
        ''' True, so setting this alone has no effect on the XML.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The setter stores the value unchanged; no check ties TipoOperacion to ClaveDeclarado or
        ''' EstadoMiembro.
        ''' </summary>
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
        ''' XmlIgnore keeps this flag out of the XML; after reading, it is True only if the element
        ''' was present, so readers should test it before trusting RegPrevioGGEEoREDEMEoCompetencia.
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
    
    ''' <summary>
    ''' Key used by the DetOperIntracomunitarias and Bienes response records; the issuer may carry a
    ''' NombreRazon and one NIF-or-IDOtro Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaComunitariaType
        
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        ''' <summary>
        ''' NumSerieFacturaEmisor, the issuer and FechaExpedicionFacturaEmisor make up the key; none
        ''' is checked for Nothing, so a partial key is written with the missing elements left out.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Kept as text; nothing here converts or checks the date, so its format is whatever the
        ''' caller or message supplied.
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
    
    ''' <summary>
    ''' AnonymousType maps this class to the unnamed type nested inside its parent element in the
    ''' schema, so it has no type name of its own there and is only meaningful as
    ''' IDFacturaComunitariaType.IDEmisorFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Declared as Object because the element is a choice between two types; its runtime type,
        ''' not a separate flag, records which one was chosen.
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
        ''' The runtime type of Item picks the element: a String is written as NIF, an IDOtroType as
        ''' IDOtro, and Nothing writes neither; on reading, the element name decides which type is
        ''' stored. Any other type, e.g. an Integer, makes XmlSerializer throw an
        ''' InvalidOperationException when writing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Data block stored in RegistroRespuestaConsultaBienesType.DatosBienInversion; apart from
    ''' EntidadSucedida all members are strings, so dates and figures pass through unparsed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class BienDeInversionType
        
        Private identificacionBienField As String
        
        Private fechaInicioUtilizacionField As String
        
        ''' <summary>
        ''' ProrrataAnualDefinitiva, RegularizacionAnualDeduccion and
        ''' RegularizacionDeduccionEfectuada are held as text, so a value such as 80 stays the
        ''' string 80 and any arithmetic on them needs parsing first, with a culture that reads the
        ''' dot the message uses.
        ''' </summary>
        Private prorrataAnualDefinitivaField As String
        
        Private regularizacionAnualDeduccionField As String
        
        Private identificacionEntregaField As String
        
        Private regularizacionDeduccionEfectuadaField As String
        
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' The only non-string member; left Nothing it is omitted from the XML.
        ''' </summary>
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
    
    ''' <summary>
    ''' Key used by RegistroRespuestaConsultaRecibidasType; besides NumSerieFacturaEmisor it has
    ''' NumSerieFacturaEmisorResumenFin, and its issuer class carries only the NIF-or-IDOtro Item
    ''' with no NombreRazon.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaRecibidaType
        
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Both series members are independent strings; nothing here requires one when the other is
        ''' set or compares them.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        ''' <summary>
        ''' The setter keeps the caller's reference, so one issuer object reused across several keys
        ''' is shared, and changing it changes all of them.
        ''' </summary>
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
    
    ''' <summary>
    ''' Anonymous issuer type for IDFacturaRecibidaType; it carries the same Item choice as the
    ''' Comunitaria and RecibidaNombreBC issuers but no NombreRazon.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura
        
        Private itemField As Object
        
        ''' <summary>
        ''' String writes NIF and IDOtroType writes IDOtro; check the runtime type with TypeOf
        ''' before casting when reading, since either may arrive.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Key used by LRFiltroInmueblesAdicionalesType; its issuer can only be a NIF string, so an
    ''' IDOtroType cannot be expressed through this key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Typed to the anonymous IDFacturaExpedidaBCTypeIDEmisorFactura class; a Nothing issuer
        ''' writes no IDEmisorFactura element at all.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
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
    
    ''' <summary>
    ''' Anonymous issuer type holding just a NIF string, unlike the other issuer classes here that
    ''' use an Object Item choice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' A plain String with no choice attribute, so the element is always written as NIF when
        ''' the value is not Nothing.
        ''' </summary>
        Private nIFField As String
        
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Key used by LRFiltroPagosType; same three members as IDFacturaExpedidaBCType, but its issuer
    ''' adds NombreRazon and allows an IDOtro as well as a NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaRecibidaNombreBCType
        
        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Held as text and passed through unchanged into the filter element that contains this
        ''' key.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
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
    
    ''' <summary>
    ''' Anonymous issuer type for IDFacturaRecibidaNombreBCType; same members as
    ''' IDFacturaComunitariaTypeIDEmisorFactura but a separate class, so instances cannot be moved
    ''' between the two keys.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' NombreRazon is separate from Item, so a name can be set with either a NIF or an IDOtro;
        ''' nothing here requires both.
        ''' </summary>
        Private nombreRazonField As String
        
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
        ''' These attributes list IDOtro before NIF, the reverse of the other Item properties; the
        ''' mapping depends on types, not attribute order, so String still writes NIF and IDOtroType
        ''' still writes IDOtro.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' Assigning an unsupported type succeeds here and only fails later when
                ' XmlSerializer writes the object, so errors surface far from this setter.
                Me.itemField = value
            End Set
        End Property
    End Class
    
End Namespace
