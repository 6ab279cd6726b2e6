' Maps three XML message shapes onto classes for XmlSerializer: the IE110 message of the
' Ie110V1Ent.xsd namespace rooted at IE110Tipo, the IE104 message of Ie104V1Sal.xsd rooted at
' IE104Tipo, and the IE110 message of Ie110V1Sal.xsd rooted at IE110Tipo1. Each root holds a
' Cabecera of one shared header type and a Cuerpo of its own type, and each Cuerpo nests further
' classes down to string and Date leaves. A serializer built for a root type walks this object
' graph to read or write a whole document. The properties hold no logic: each just stores and
' returns its backing field, so element names, namespaces, value formats and omission rules all
' come from the attributes. Several classes carry a numeric suffix because the same XML type name
' exists in more than one schema namespace; the XmlType attribute keeps the XML name while the
' suffix keeps the class names apart.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace IE110_DAA_Cancel_Inter

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
    "t/adu/adi0/emcs/sw/Ie110V1Ent.xsd")>  _
Partial Public Class IE110Tipo
    
    ''' <summary>
    ''' Cabecera and Cuerpo have no XmlElement attribute, so each is written as an element named
    ''' after its property and qualified by this type's namespace. Elements are written in
    ''' declaration order, so moving a property changes the order of the output.
    ''' </summary>
    Private cabeceraField As Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter.CabeceraTipo
    
    Private cuerpoField As Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter.CuerpoTipo
    
    ''' <summary>
    ''' A field left Nothing produces no element on write, and an absent element leaves its field
    ''' Nothing on read; this holds for every reference-typed member in the file.
    ''' </summary>
    Private signatureField As SignatureType
    
    Private idField As String
    
    Private nifDeclaranteField As String
    
    Private nombreDeclaranteField As String
    
    Private testField As String
    
    Public Property Cabecera() As Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter.CabeceraTipo
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    Public Property Cuerpo() As Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter.CuerpoTipo
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The attribute moves this one element into the XML-DSig namespace, while its siblings stay in
    ''' the message namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Public Property Signature() As SignatureType
        Get
            Return Me.signatureField
        End Get
        Set
            Me.signatureField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Id, NifDeclarante and NombreDeclarante are written as attributes of the root element, not as
    ''' child elements, and are typed as xs:token; a Nothing value omits the attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
    Public Property NifDeclarante() As String
        Get
            Return Me.nifDeclaranteField
        End Get
        Set
            Me.nifDeclaranteField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
    Public Property NombreDeclarante() As String
        Get
            Return Me.nombreDeclaranteField
        End Get
        Set
            Me.nombreDeclaranteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike the other three attributes, Test has no DataType, so it maps to plain xs:string.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Test() As String
        Get
            Return Me.testField
        End Get
        Set
            Me.testField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
    "t/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Partial Public Class ErrorFuncionalTipo
    
    ''' <summary>
    ''' Each instance becomes one of the repeated ErrorFuncional elements under MensajeRechazoTipo.
    ''' </summary>
    Private codigoErrorField As String
    
    Private motivoErrorField As String
    
    Private posicionErrorField As String
    
    Private valorOriginalField As String
    
    ''' <summary>
    ''' CodigoError has no DataType, so it maps to xs:string, while MotivoError, PosicionError and
    ''' ValorOriginal map to xs:token.
    ''' </summary>
    Public Property CodigoError() As String
        Get
            Return Me.codigoErrorField
        End Get
        Set
            Me.codigoErrorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MotivoError() As String
        Get
            Return Me.motivoErrorField
        End Get
        Set
            Me.motivoErrorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property PosicionError() As String
        Get
            Return Me.posicionErrorField
        End Get
        Set
            Me.posicionErrorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ValorOriginal() As String
        Get
            Return Me.valorOriginalField
        End Get
        Set
            Me.valorOriginalField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("AtributosTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Partial Public Class AtributosTipo2
    
    ''' <summary>
    ''' In XML this type is AtributosTipo in the Ie104V1Sal.xsd namespace. The suffix 2 only
    ''' separates it from AtributosTipo1, which has the same XML name in the Ie110V1Sal.xsd
    ''' namespace, so renaming the class leaves the XML unchanged, but editing the name string does
    ''' not.
    ''' </summary>
    Private arcField As String
    
    Private arcSecuenciaField As String
    
    Private numeroReferenciaField As String
    
    ''' <summary>
    ''' Arc, ArcSecuencia and NumeroReferencia are all child elements typed as xs:token, written in
    ''' this order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Arc() As String
        Get
            Return Me.arcField
        End Get
        Set
            Me.arcField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ArcSecuencia() As String
        Get
            Return Me.arcSecuenciaField
        End Get
        Set
            Me.arcSecuenciaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NumeroReferencia() As String
        Get
            Return Me.numeroReferenciaField
        End Get
        Set
            Me.numeroReferenciaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
    "t/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Partial Public Class MensajeRechazoTipo
    
    ''' <summary>
    ''' Pairs one Atributos block with any number of functional errors, written as Atributos first
    ''' and then the errors.
    ''' </summary>
    Private atributosField As AtributosTipo2
    
    Private errorFuncionalField() As ErrorFuncionalTipo
    
    Public Property Atributos() As AtributosTipo2
        Get
            Return Me.atributosField
        End Get
        Set
            Me.atributosField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Naming the element on an array property flattens it: each array item becomes its own
    ''' ErrorFuncional element directly under MensajeRechazo, with no wrapping element. A Nothing
    ''' array writes no ErrorFuncional elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ErrorFuncional")>  _
    Public Property ErrorFuncional() As ErrorFuncionalTipo()
        Get
            Return Me.errorFuncionalField
        End Get
        Set
            Me.errorFuncionalField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("CuerpoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Partial Public Class CuerpoTipo2
    
    ''' <summary>
    ''' In XML this type is CuerpoTipo in the Ie104V1Sal.xsd namespace; it is kept apart from
    ''' CuerpoTipo1 and from the CuerpoTipo used by IE110Tipo.
    ''' </summary>
    Private mensajeRechazoField As MensajeRechazoTipo
    
    Public Property MensajeRechazo() As MensajeRechazoTipo
        Get
            Return Me.mensajeRechazoField
        End Get
        Set
            Me.mensajeRechazoField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
    "t/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Partial Public Class IE104Tipo
    
    ''' <summary>
    ''' This root reuses the header type of both IE110 roots, so one header object shape serves all
    ''' three messages. The Cabecera element itself is still qualified by the Ie104V1Sal.xsd
    ''' namespace here.
    ''' </summary>
    Private cabeceraField As Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter.CabeceraTipo
    
    Private cuerpoField As CuerpoTipo2
    
    Public Property Cabecera() As Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter.CabeceraTipo
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike the IE110 roots, this body carries only the rejection message.
    ''' </summary>
    Public Property Cuerpo() As CuerpoTipo2
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("CancelacionTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/dit/adu/adi0/emcs/sw/Ie110V1Sal.xsd")>  _
Partial Public Class CancelacionTipo1
    
    ''' <summary>
    ''' In XML this type is CancelacionTipo in the Ie110V1Sal.xsd namespace; both members are
    ''' xs:token elements.
    ''' </summary>
    Private codigoRazonCancelacionField As String
    
    Private informacionComplementariaField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property CodigoRazonCancelacion() As String
        Get
            Return Me.codigoRazonCancelacionField
        End Get
        Set
            Me.codigoRazonCancelacionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property InformacionComplementaria() As String
        Get
            Return Me.informacionComplementariaField
        End Get
        Set
            Me.informacionComplementariaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("DocumentoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/dit/adu/adi0/emcs/sw/Ie110V1Sal.xsd")>  _
Partial Public Class DocumentoTipo1
    
    ''' <summary>
    ''' In XML this type is DocumentoTipo in the Ie110V1Sal.xsd namespace; its only content is the
    ''' Arc token element.
    ''' </summary>
    Private arcField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Arc() As String
        Get
            Return Me.arcField
        End Get
        Set
            Me.arcField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("AtributosTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/dit/adu/adi0/emcs/sw/Ie110V1Sal.xsd")>  _
Partial Public Class AtributosTipo1
    
    ''' <summary>
    ''' FechaValidacion and HoraValidacion are Date values, which cannot be Nothing, so omission is
    ''' driven by the matching Specified flag rather than by the value.
    ''' </summary>
    Private fechaValidacionField As Date
    
    ''' <summary>
    ''' The serializer links this flag to FechaValidacion by the Specified name suffix. While it is
    ''' False, which is its initial value, the element is not written, and on read it is set True
    ''' only when the element is present, so a False flag means the Date field still holds its
    ''' default.
    ''' </summary>
    Private fechaValidacionFieldSpecified As Boolean
    
    Private horaValidacionField As Date
    
    Private horaValidacionFieldSpecified As Boolean
    
    Private csvField As String
    
    ''' <summary>
    ''' DataType date writes only the calendar-date part, so any time of day held in this value is
    ''' dropped from the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaValidacion() As Date
        Get
            Return Me.fechaValidacionField
        End Get
        Set
            Me.fechaValidacionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML while it still controls whether
    ''' FechaValidacion is written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FechaValidacionSpecified() As Boolean
        Get
            Return Me.fechaValidacionFieldSpecified
        End Get
        Set
            Me.fechaValidacionFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataType time writes only the time-of-day part, so the date part of this value is not
    ''' carried. The element is written only when HoraValidacionSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
    Public Property HoraValidacion() As Date
        Get
            Return Me.horaValidacionField
        End Get
        Set
            Me.horaValidacionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This flag works like FechaValidacionSpecified, but for HoraValidacion; renaming either side
    ''' breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property HoraValidacionSpecified() As Boolean
        Get
            Return Me.horaValidacionFieldSpecified
        End Get
        Set
            Me.horaValidacionFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Csv follows the two Date elements and is typed as xs:token; unlike them, it is omitted
    ''' simply when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Csv() As String
        Get
            Return Me.csvField
        End Get
        Set
            Me.csvField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("CancelacionEadTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/dit/adu/adi0/emcs/sw/Ie110V1Sal.xsd")>  _
Partial Public Class CancelacionEadTipo1
    
    ''' <summary>
    ''' The body block holds three parts, written in the order Atributos, Documento, Cancelacion;
    ''' any part left Nothing is skipped.
    ''' </summary>
    Private atributosField As AtributosTipo1
    
    Private documentoField As DocumentoTipo1
    
    Private cancelacionField As CancelacionTipo1
    
    Public Property Atributos() As AtributosTipo1
        Get
            Return Me.atributosField
        End Get
        Set
            Me.atributosField = value
        End Set
    End Property
    
    Public Property Documento() As DocumentoTipo1
        Get
            Return Me.documentoField
        End Get
        Set
            Me.documentoField = value
        End Set
    End Property
    
    Public Property Cancelacion() As CancelacionTipo1
        Get
            Return Me.cancelacionField
        End Get
        Set
            Me.cancelacionField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("CuerpoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/dit/adu/adi0/emcs/sw/Ie110V1Sal.xsd")>  _
Partial Public Class CuerpoTipo1
    
    ''' <summary>
    ''' In XML this type is CuerpoTipo in the Ie110V1Sal.xsd namespace; it holds only the
    ''' CancelacionEad block.
    ''' </summary>
    Private cancelacionEadField As CancelacionEadTipo1
    
    Public Property CancelacionEad() As CancelacionEadTipo1
        Get
            Return Me.cancelacionEadField
        End Get
        Set
            Me.cancelacionEadField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute("IE110Tipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
    "t/adu/adi0/emcs/sw/Ie110V1Sal.xsd")>  _
Partial Public Class IE110Tipo1
    
    ''' <summary>
    ''' This class maps to the XML type IE110Tipo in the Ie110V1Sal.xsd namespace, while IE110Tipo
    ''' maps to the same name in Ie110V1Ent.xsd. The suffix keeps the two classes apart.
    ''' </summary>
    Private cabeceraField As Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter.CabeceraTipo
    
    Private cuerpoField As CuerpoTipo1
    
    Private testField As String
    
    ''' <summary>
    ''' The header type is the same one used by IE110Tipo and IE104Tipo, but the element is
    ''' qualified by this type's namespace.
    ''' </summary>
    Public Property Cabecera() As Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter.CabeceraTipo
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    Public Property Cuerpo() As CuerpoTipo1
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Of the four root attributes on IE110Tipo, only Test is carried here, as an untyped string
    ''' attribute, and there is no Signature element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Test() As String
        Get
            Return Me.testField
        End Get
        Set
            Me.testField = value
        End Set
    End Property
End Class


End Namespace
