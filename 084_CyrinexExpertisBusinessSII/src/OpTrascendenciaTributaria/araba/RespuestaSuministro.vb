' Defines the object model that XmlSerializer reads SII response documents into and writes them
' from. It holds one response-list class per kind of record, each inheriting a shared header from
' RespuestaComunAltaType, plus two small wrappers around a header. Data goes top-down: a
' RespuestaLR…Type object holds the submission-level CSV, DatosPresentacion, the echoed
' CabeceraSii and EstadoEnvio. Its RespuestaLinea array then holds one line object per record,
' with that record's key fields, EstadoRegistro, error code and text, line CSV and optional
' RegistroDuplicado. Every property only reads or writes its backing field, so all checks and
' interpretation fall to the caller. Types are split between the SuministroInformacion and
' RespuestaSuministro XML namespaces, and that split must stay as it is for element names to
' match.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.araba
    
    ''' <summary>
    ''' Wrapper whose only content is a CabeceraSiiBaja header. Its XmlType namespace is the
    ''' SuministroInformacion one, so its child elements are qualified with that namespace.
    ''' XmlSerializer needs a public parameterless constructor, which here is the implicit one;
    ''' adding a constructor with arguments requires keeping an explicit parameterless one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacionBaja
        
        ''' <summary>
        ''' Starts as Nothing. While it is Nothing, XmlSerializer writes no Cabecera element, and a
        ''' document without that element leaves it Nothing after reading.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja
        
        ''' <summary>
        ''' The XML element name is taken from the property name, so renaming this property changes
        ''' the element expected on read and written on output, unless an XmlElementAttribute with
        ''' the old name is added.
        ''' </summary>
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of one record in RespuestaLROperacionesSegurosType. It is the only line type in this
    ''' namespace with ClaveOperacion, and it identifies its record by PeriodoLiquidacion,
    ''' Contraparte and that key rather than by an invoice ID. The remaining members follow the
    ''' status layout shared by every line type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' Typed as this class's own nested period class. A RespuestaMetalicoTypePeriodoLiquidacion
        ''' or any other period class cannot be assigned here even though the members match; copy
        ''' Ejercicio and Periodo one by one.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Counterparty of the record, shared in type with the travel-agency and cash-line classes.
        ''' It stays Nothing if the response omits it.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Only this line type stores a ClaveOperacion, so code that handles all line types alike
        ''' cannot read it through the common status members.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' State of this one record, separate from EstadoEnvio on the enclosing list object. Each
        ''' array element has its own value, so one response can mix line states.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Held as text although the XML schema type is integer. Comparing as strings treats
        ''' "01100" and "1100" as different even though both are the same integer, so parse the text
        ''' before comparing codes.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' CSV for this single line, separate from the CSV on RespuestaComunAltaType that belongs
        ''' to the whole submission.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Filled only when the response carries a RegistroDuplicado element for this line;
        ''' otherwise it stays Nothing.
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
        ''' DataType "integer" marks the element as xsd:integer in the schema while the member stays
        ''' a String, so no numeric conversion takes place in this class.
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
        ''' Free text sent alongside CodigoErrorRegistro. Nothing here ties the two together, so
        ''' either can be present without the other.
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
        
        ''' <summary>
        ''' Check for Nothing before reading EstadoRegistro or the error fields of the duplicate; a
        ''' line with no duplicate information leaves this unset.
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
    
    ''' <summary>
    ''' AnonymousType:=true maps this class to the unnamed complex type declared inline under the
    ''' PeriodoLiquidacion element. No named schema type is expected for it, and it is used only as
    ''' the period of the insurance line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Kept as plain text with no format check. A caller that needs a number must parse it and
        ''' handle text that does not parse.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Reads Periodo as TipoPeriodoType, the same type used by every period class in this
        ''' namespace, so values can move between those classes even though the classes themselves
        ''' cannot.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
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
    
    ''' <summary>
    ''' Describes a record the service reports as a duplicate. It sits in the SuministroInformacion
    ''' namespace while every line that holds it is in the RespuestaSuministro namespace, so its
    ''' children are qualified differently from their parent. Its EstadoRegistro is an
    ''' EstadoRegistroSIIType, not the EstadoRegistroType of the line, so the two states cannot be
    ''' assigned to each other directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RegistroDuplicadoType
        
        ''' <summary>
        ''' State of the earlier, duplicated record, kept apart from the state of the line that
        ''' carries this object.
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
        ''' Like the line-level code, this xsd:integer value is held as a string; parse it before
        ''' any numeric comparison.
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
        ''' Error text for the duplicated record. It is independent of the enclosing line's
        ''' DescripcionErrorRegistro, and the two may differ.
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
    
    ''' <summary>
    ''' Result of one record in RespuestaLRAgenciasViajesType. It has the same shape as the
    ''' insurance line except that it has no ClaveOperacion, so the record is identified only by its
    ''' period and counterparty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesType
        
        ''' <summary>
        ''' Uses RespuestaAgenciasViajesTypePeriodoLiquidacion, which is not interchangeable with
        ''' the other period classes despite the identical members.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Per-line state for this travel-agency record. It is read independently of every other
        ''' element in the same RespuestaLinea array.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' Line-level CSV. It is Nothing when the element is absent, which callers must not confuse
        ''' with an empty string.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Set only when duplicate details come back for this line.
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline period type used only by the travel-agency line. Because of AnonymousType:=true, the
    ''' serializer binds it to the element's own nested schema type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Text holder with no parsing or range check in this class.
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
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of one record in RespuestaLRIMetalicoType. Its members match the travel-agency line
    ''' in order and type, apart from its own period class, so logic written for one needs only that
    ''' type changed to work for the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoType
        
        ''' <summary>
        ''' A RespuestaMetalicoTypePeriodoLiquidacion is required here; period objects from other
        ''' line types must be rebuilt field by field.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' State of this cash-line record, separate from the envelope's EstadoEnvio.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Integer error code carried as a string. A numeric test must convert it first, and Option
        ''' Strict Off lets an implicit conversion compile that fails at run time on non-numeric
        ''' text.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Stays Nothing unless duplicate details are returned for this record.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous inline period type for the cash line, used nowhere else in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Holds the period year text as received, with no check in this class.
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
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of one record in RespuestaLROComunitariasType. Unlike the period-based lines, it
    ''' identifies its record by IDFactura and RefExterna and has no PeriodoLiquidacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaComunitariaType
        
        ''' <summary>
        ''' Invoice identity as an IDFacturaComunitariaType. RespuestaBienType uses the same type,
        ''' so an identity object can be shared between the two line kinds.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Caller's own reference for the record, returned as text. It is the key a caller would
        ''' use to match this line to its own data.
        ''' </summary>
        Private refExternaField As String
        
        ''' <summary>
        ''' State of this invoice line, independent of the other lines in the same response.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Text form of an xsd:integer code; leading zeros or signs survive as written.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Present only for lines the response marks with duplicate information.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property IDFactura() As IDFacturaComunitariaType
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of one record in RespuestaLRBienesInversionType. It is the only line type here that
    ''' has both a PeriodoLiquidacion and an IDFactura, plus IdentificacionBien and RefExterna.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienType
        
        ''' <summary>
        ''' Uses the capital-goods line's own period class, RespuestaBienTypePeriodoLiquidacion.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Reuses IDFacturaComunitariaType, the same type as the intra-community line, so the
        ''' recorded invoice key has that shape here too.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Identifies the asset as free text, with no format enforced by this class.
        ''' </summary>
        Private identificacionBienField As String
        
        ''' <summary>
        ''' Caller reference echoed in the response, kept as text.
        ''' </summary>
        Private refExternaField As String
        
        ''' <summary>
        ''' State of this asset line alone.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Error code as a string typed xsd:integer in the XML.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Nothing unless duplicate details come back for this line.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline anonymous period type that belongs only to the capital-goods line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Year text with no validation in this class.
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
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of one record in RespuestaLRFRecibidasType, keyed by an IDFacturaRecibidaType and
    ''' RefExterna with no period. Its invoice type differs from the issued and intra-community
    ''' lines, so identity objects are not shared with them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaType
        
        ''' <summary>
        ''' Received-invoice identity. It is not assignable from IDFacturaExpedidaType or
        ''' IDFacturaComunitariaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType
        
        ''' <summary>
        ''' Caller's reference, returned as text for matching response lines back to the records
        ''' that were sent.
        ''' </summary>
        Private refExternaField As String
        
        ''' <summary>
        ''' Per-line state of this received invoice.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' String form of an xsd:integer error code; parse it before numeric use.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Filled only when the response reports this invoice as a duplicate.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property IDFactura() As IDFacturaRecibidaType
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of one record in RespuestaLRFEmitidasType, keyed by an IDFacturaExpedidaType and
    ''' RefExterna. Apart from that identity type, its members match the received-invoice line in
    ''' order and type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaExpedidaType
        
        ''' <summary>
        ''' Issued-invoice identity, a separate type from the received and intra-community
        ''' identities.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        ''' <summary>
        ''' Caller's reference as text, the usual key for relating this line to a sent record.
        ''' </summary>
        Private refExternaField As String
        
        ''' <summary>
        ''' State of this issued-invoice line.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Integer-valued code stored as text; string comparison is not numeric comparison.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Stays Nothing unless duplicate information is returned.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Common part of every response list. Each of the seven XmlInclude types lists a class in this
    ''' namespace that inherits from it. Without these attributes, XmlSerializer would not know
    ''' those subclasses when a member is declared as this base type, and an xsi:type naming one of
    ''' them could not be read. A new subclass therefore needs its own XmlInclude here. When a
    ''' subclass is serialized, these base members are written before its RespuestaLinea elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType))>  _
    Public Class RespuestaComunAltaType
        
        ''' <summary>
        ''' CSV for the whole submission, separate from the CSV that each line carries.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Presentation details returned with the response; Nothing when the element is absent.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' Uses CabeceraSii rather than CabeceraSiiBaja, the header type of
        ''' SuministroInformacionBaja. Its children are qualified with the SuministroInformacion
        ''' namespace even though this element is in the RespuestaSuministro one.
        ''' </summary>
        Private cabeceraField As CabeceraSii
        
        ''' <summary>
        ''' Overall state of the send, read before or alongside the per-line EstadoRegistro values.
        ''' It does not replace checking each line.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType
        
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
        
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header shared by SuministroInformacion and every response list through
    ''' RespuestaComunAltaType. It is in the SuministroInformacion namespace, so moving it to the
    ''' response namespace would change how its elements are qualified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraSii
        
        ''' <summary>
        ''' Version element of the header, typed VersionSiiType. It is returned as read, with no
        ''' check against any expected value.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        ''' <summary>
        ''' Holder of the books, typed PersonaFisicaJuridicaESType, which is a different type from
        ''' the PersonaFisicaJuridicaType used for counterparties on the lines.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType
        
        ''' <summary>
        ''' Communication type of the submission. The value is stored without any check against the
        ''' kind of response list that holds it.
        ''' </summary>
        Private tipoComunicacionField As ClaveTipoComunicacionType
        
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
        
        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set
                Me.tipoComunicacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response list whose lines are insurance-operation results. The base members come first in
    ''' the XML, followed by the RespuestaLinea elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' Nothing until assigned or read, and nothing in this class creates an array, so callers
        ''' must check for Nothing before looping.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' Naming the element RespuestaLinea on an array makes each item a repeated RespuestaLinea
        ''' element directly under the parent, with no wrapping element. Three such elements read in
        ''' give a three-item array in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' Array of travel-agency line results. It starts as Nothing and is never created by this
        ''' class.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType
        
        ''' <summary>
        ''' Flat sequence of RespuestaLinea elements, each read as one RespuestaAgenciasViajesType
        ''' in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' Cash-line results. It remains Nothing if the caller or the serializer never assigns it.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType
        
        ''' <summary>
        ''' Items appear as sibling RespuestaLinea elements; the array index follows their order in
        ''' the document.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' Intra-community line results, each keyed by IDFactura and RefExterna rather than by
        ''' position. It starts as Nothing.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType
        
        ''' <summary>
        ''' Repeated RespuestaLinea elements map one to one onto array items of type
        ''' RespuestaComunitariaType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' Capital-goods line results. Check for Nothing before use, since no empty array is
        ''' created here.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType
        
        ''' <summary>
        ''' Each RespuestaLinea element becomes one RespuestaBienType, with no wrapper element
        ''' around the sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienType()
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' Received-invoice line results. It starts as Nothing like every other RespuestaLinea
        ''' field in this namespace.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType
        
        ''' <summary>
        ''' Flat RespuestaLinea list mapped to RespuestaRecibidaType items in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaType()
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' Issued-invoice line results. It is Nothing until set.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType
        
        ''' <summary>
        ''' Sibling RespuestaLinea elements become RespuestaExpedidaType items, preserving their
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper holding only a CabeceraSii header, the counterpart of SuministroInformacionBaja,
    ''' which uses CabeceraSiiBaja instead. It shares the SuministroInformacion namespace with that
    ''' header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacion
        
        ''' <summary>
        ''' Starts as Nothing. The serializer writes no Cabecera element while it stays unset.
        ''' </summary>
        Private cabeceraField As CabeceraSii
        
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
End Namespace
