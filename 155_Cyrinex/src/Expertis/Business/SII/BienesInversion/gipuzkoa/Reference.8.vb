' Holds the classes that System.Xml.Serialization.XmlSerializer maps to and from the Baja response
' XML of the RespuestaSuministro.xsd namespace, along with the SuministroInformacion.xsd header
' types those responses embed. Each class is a plain container: every property reads and writes
' one private backing field with no checks, so any value, including Nothing, is stored and later
' written or left out by the serializer. A response is read as one RespuestaComunBajaType
' subclass. Its inherited members hold the data for the whole submission, and its RespuestaLinea
' array holds one line-level object per entry. No member calls another; the only link between them
' is the type graph the serializer walks, so renaming or reordering properties changes the XML
' names or element order produced.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion.gipuzkoa
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunitariaBajaType
        
        ''' <summary>
        ''' This is the line type of RespuestaLRBajaOComunitariasType.RespuestaLinea. No property
        ''' here names its element, so each property name is used as the XML element name, and a
        ''' property left as Nothing is omitted from the output rather than written empty.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Plain text with no length or format check, so whatever the XML holds comes back
        ''' unchanged as a String.
        ''' </summary>
        Private refExternaField As String
        
        ''' <summary>
        ''' Line status typed as EstadoRegistroType. RegistroDuplicadoType further down uses
        ''' EstadoRegistroSIIType for its own status, so the two status fields are not
        ''' interchangeable.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' The error code is kept as text even though the schema element is an integer; see the
        ''' DataType attribute on CodigoErrorRegistro.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        ''' <summary>
        ''' Free-text companion to the code above. Both come from the same XML line, and either can
        ''' be Nothing when its element is absent.
        ''' </summary>
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' This line-level CSV is separate from RespuestaComunBajaType.CSV, so one response can
        ''' carry a value for the whole submission and another for each line.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' The property name doubles as the element name, so renaming it changes the XML that is
        ''' read or written.
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                ' The setter does no validation or null check. What the serializer or a caller
                ' assigns is kept as is.
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value read here is whatever the response XML holds in this element.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property type decides how the serializer converts the element text, so changing it
        ''' changes which XML values can be read.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declares the element as xsd:integer while the value stays a String. The code is
        ''' therefore carried as text, with no .NET numeric range limiting how many digits it may
        ''' have.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Callers that need a number must parse this text themselves and must allow for
                ' Nothing when the element was absent.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because the property name is also the element name, this maps to an element literally
        ''' called CSV.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaType
        
        ''' <summary>
        ''' This is the line type of RespuestaLRBajaBienesInversionType. It repeats the fields of
        ''' the other Baja line types and adds PeriodoLiquidacion first and IdentificacionBien after
        ''' IDFactura, giving the element order period, invoice, IdentificacionBien, reference, then
        ''' status, error and CSV.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Reuses IDFacturaComunitariaType, the same identifier shape as
        ''' RespuestaComunitariaBajaType, so code that reads either line type can share its
        ''' identifier handling.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Text only. Nothing here enforces a length or a pattern.
        ''' </summary>
        Private identificacionBienField As String
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' The value is Nothing when the line has no PeriodoLiquidacion element, so check it before
        ''' reading Ejercicio or Periodo.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This element sits between IDFactura and RefExterna in the element order. Moving the
        ''' property can change that order.
        ''' </summary>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same xsd:integer-as-text mapping as the other line types, so parsing and null handling
        ''' stay with the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read together with CodigoErrorRegistro. Neither field is checked against the other.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Maps to an anonymous complex type defined inline in the schema, so it has no XML type
        ''' name of its own. It appears only as the PeriodoLiquidacion element of
        ''' RespuestaBienBajaType.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Typed as TipoPeriodoType, so only values that type can represent can be read into it.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        ''' <summary>
        ''' Ejercicio is a String rather than a number, so its text is kept as written and any
        ''' numeric use needs parsing.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaBajaType
        
        ''' <summary>
        ''' Differs from RespuestaComunitariaBajaType only in its identifier type,
        ''' IDFacturaRecibidaNombreBCType. The other five fields and their order are the same.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' IDFacturaRecibidaNombreBCType is also used by RespuestaRecibidaPagoType, so both
        ''' received-invoice line types share one identifier shape.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The integer mapping is the same as in every other line type, so one parsing routine can
        ''' serve all of them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The line-level CSV is written last, after the error description.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaExpedidaBajaType
        
        ''' <summary>
        ''' This is the line type of RespuestaLRBajaFEmitidasType. Its identifier uses
        ''' IDFacturaExpedidaType, and its other fields match the other Baja line types.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' The only member whose type differs from the sibling line classes. The rest of the class
        ''' lines up field for field.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The text is kept as is and is not converted into an Integer here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Can be Nothing when the element is absent, which is independent of the EstadoRegistro
        ''' value.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaPagoType
        
        ''' <summary>
        ''' Has no RefExterna or CSV. A line of RespuestaLRBajaFRecibidasPagosType therefore reports
        ''' only the identifier, the status and the error pair.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' Status of this line alone. The status of the whole submission is kept in
        ''' RespuestaComunBajaType.EstadoEnvio.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element is declared xsd:integer and its value is held as text, as in the line types
        ''' that also carry CSV.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With only four members, this is the smallest line type in the Baja responses.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunBajaType
        
        ''' <summary>
        ''' Shared head of all eight RespuestaLRBaja subclasses. The XmlInclude attributes let a
        ''' serializer built for this base type also read and write each listed subclass, which is
        ''' then marked with xsi:type. The serializer writes these inherited members before a
        ''' subclass's RespuestaLinea elements, giving the order CSV, DatosPresentacion, Cabecera,
        ''' EstadoEnvio, then the lines.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' DatosPresentacionType, like CabeceraSiiBaja, is mapped in the SuministroInformacion.xsd
        ''' namespace, while this class and the line types use RespuestaSuministro.xsd.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' The same CabeceraSiiBaja type is the only member of SuministroInformacionBaja, so
        ''' changing it affects both containers.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja
        
        ''' <summary>
        ''' Status for the whole submission. Each line also carries its own EstadoRegistro, and
        ''' nothing here keeps the two consistent.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType
        
        ''' <summary>
        ''' Submission-level CSV, written first, before DatosPresentacion.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last in the base class, so EstadoEnvio is the last inherited element before the
        ''' subclass's lines.
        ''' </summary>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacionType
        
        ''' <summary>
        ''' Both values are held as text. TimestampPresentacion is not parsed into a DateTime, so
        ''' its format is whatever the XML carried.
        ''' </summary>
        Private nIFPresentadorField As String
        
        ''' <summary>
        ''' Any date arithmetic on this value needs an explicit parse by the caller, including
        ''' handling of Nothing.
        ''' </summary>
        Private timestampPresentacionField As String
        
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stores and returns the same string with no normalisation.
        ''' </summary>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraSiiBaja
        
        ''' <summary>
        ''' Two members written in the order IDVersionSii, then Titular. Either left as Nothing is
        ''' omitted.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        ''' <summary>
        ''' Holds a PersonaFisicaJuridicaESType, whose three text fields are described below.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType
        
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored Titular value, or Nothing if none was set or read.
        ''' </summary>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaESType
        
        ''' <summary>
        ''' Three text fields written in the order NombreRazon, NIFRepresentante, NIF. A field left
        ''' as Nothing, for example NIFRepresentante when there is no representative, is simply not
        ''' written.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' No format or check-digit validation happens here. Any NIF text is accepted as is.
        ''' </summary>
        Private nIFRepresentanteField As String
        
        Private nIFField As String
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property order sets the element order, so keep NIFRepresentante between NombreRazon
        ''' and NIF.
        ''' </summary>
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property
        
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' XmlElement("RespuestaLinea") on the property writes each array item as its own
        ''' RespuestaLinea element directly under the response, with no wrapper. Three items give
        ''' three sibling elements, and Nothing or an empty array gives none.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                ' Returns the array itself. Callers should check for Nothing as well as zero
                ' length before indexing.
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' Same pattern as the other RespuestaLRBaja subclasses: the inherited header, then
        ''' repeated RespuestaLinea elements of one line type.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' The subclass fixes which line type the RespuestaLinea elements are read into, so each
        ''' response class accepts only its own kind of line.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' RespuestaLinea items are read as RespuestaComunitariaBajaType, the line class defined at
        ''' the top of this file.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' RespuestaLinea items are read as RespuestaBienBajaType, the only Baja line type here
        ''' that carries PeriodoLiquidacion and IdentificacionBien.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' RespuestaLinea items are read as RespuestaRecibidaBajaType, keyed by
        ''' IDFacturaRecibidaNombreBCType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' RespuestaLinea items are read as RespuestaExpedidaBajaType, keyed by
        ''' IDFacturaExpedidaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' RespuestaLinea items are read as RespuestaRecibidaPagoType, whose lines have no CSV, so
        ''' a per-line CSV is not available from this response.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                ' Assigning replaces the whole array reference. No items are copied or merged.
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SuministroInformacionBaja
        
        ''' <summary>
        ''' Carries only the header, mapped in the SuministroInformacion.xsd namespace. It has no
        ''' line array.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja
        
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' A line shape with PeriodoLiquidacion first, then Contraparte and ClaveOperacion, and no
        ''' invoice identifier. It adds RegistroDuplicado at the end.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Contraparte uses PersonaFisicaJuridicaType, not the PersonaFisicaJuridicaESType defined
        ''' in this file.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Nothing unless the line contains a RegistroDuplicado element. When present, it holds a
        ''' second status of type EstadoRegistroSIIType with its own error pair.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        
        ''' <summary>
        ''' Written between Contraparte and EstadoRegistro, so the declaration order sets where this
        ''' element appears.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Maps to xsd:integer while held as text, the same as in the Baja line types.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last, so RegistroDuplicado is written after CSV.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Anonymous inline schema type used only as
        ''' RespuestaOperacionesSegurosType.PeriodoLiquidacion. It has the same two members as the
        ''' other PeriodoLiquidacion classes but is a separate class, so values cannot be assigned
        ''' across them.
        ''' </summary>
        Private ejercicioField As String
        
        Private periodoField As TipoPeriodoType
        
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ejercicio comes first and Periodo second, in declaration order.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class RegistroDuplicadoType
        
        ''' <summary>
        ''' Status, code and description for the duplicate check. Its status is typed
        ''' EstadoRegistroSIIType, which sets it apart from the EstadoRegistroType used in the line
        ''' types.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same integer-as-text mapping as the main error code of the enclosing line.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when the duplicate entry has no description element.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesType
        
        ''' <summary>
        ''' Same layout as RespuestaOperacionesSegurosType without ClaveOperacion: period,
        ''' counterparty, status, error pair, CSV, then RegistroDuplicado.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Nothing unless a RegistroDuplicado element was read, so check it before use.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The error code is text with an integer XML type, so parse it before comparing it
        ''' numerically.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last element of this line type, written after CSV.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Anonymous inline schema type used only as
        ''' RespuestaAgenciasViajesType.PeriodoLiquidacion. It has the same members as the other two
        ''' PeriodoLiquidacion classes but is not interchangeable with them.
        ''' </summary>
        Private ejercicioField As String
        
        Private periodoField As TipoPeriodoType
        
        ''' <summary>
        ''' Ejercicio is held as a String, so any numeric use needs an explicit parse and handling
        ''' of Nothing.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                ' Stores the value without checking it. Periodo is written after Ejercicio.
                Me.periodoField = value
            End Set
        End Property
    End Class
    
End Namespace
