' Describes, as classes that XmlSerializer maps to and from XML, the reply of a SOAP operation
' named IESX4V1: either a list of cancelled entries (asientos) or a list of functional errors. The
' outer IESX4V1SalType carries a single Item, which is an IESX4V1Sal (response header plus
' cancelled entries) or a MensajeError (header plus error list), so callers must test the runtime
' type of Item before casting it. Nested classes marked as anonymous types hold the inner blocks
' of each element, and Specified flags decide whether optional dates are written.
' IESX4V1CompletedEventArgs and its handler delegate hand the reply of an asynchronous call back
' to the caller. Option Strict Off allows late binding and implicit narrowing conversions anywhere
' in the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.BodegaSilicie.AnulacionAsiento
    
    ''' <summary>
    ''' One functional error reported by the service: a code, a reason, the position the error
    ''' refers to and the original value found there. Serializable also allows binary serialization,
    ''' DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory("code") opens the file in code view rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class ErrorFuncionalTipo
        
        Private codigoErrorField As String
        
        Private motivoErrorField As String
        
        Private posicionErrorField As String
        
        Private valorOriginalField As String
        
        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' MotivoError, PosicionError and ValorOriginal are mapped to the schema type xs:token
        ''' instead of xs:string, while CodigoError stays a plain xs:string; all four are left out
        ''' of the XML when Nothing.
        ''' </summary>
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
    
    ''' <summary>
    ''' Error reply that takes the place of IESX4V1Sal in IESX4V1SalType.Item when the element read
    ''' is named ErrorSalida. Cabecera and Cuerpo are child elements, while Id and Test are written
    ''' as XML attributes on the element itself, and an attribute whose value is Nothing is left
    ''' out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Error.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class MensajeError
        
        Private cabeceraField As CabeceraMensajeType
        
        Private cuerpoField As MensajeErrorCuerpo
        
        Private idField As String
        
        Private testField As String
        
        ''' <summary>
        ''' Cabecera uses CabeceraMensajeType, a different class from the
        ''' CabeceraMensajeTypeResponse used by IESX4V1Sal, so a header object cannot be moved from
        ''' one kind of reply to the other.
        ''' </summary>
        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As MensajeErrorCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Body of an error reply. AnonymousType means the schema defines this block inline inside its
    ''' parent element, so it has no named schema type of its own and is only reached through
    ''' MensajeError.Cuerpo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Error.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class MensajeErrorCuerpo
        
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' The array is written as a ContenidoErrores wrapper element with one ErrorFuncional child
        ''' per entry. Because IsNullable is False, Nothing entries are not written as xsi:nil
        ''' elements; a Nothing array leaves out the wrapper, while an empty array writes an empty
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
        Public Property ContenidoErrores() As ErrorFuncionalTipo()
            Get
                Return Me.contenidoErroresField
            End Get
            Set
                Me.contenidoErroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Movement date and, optionally, accounting-registration date of an entry. Both map to
    ''' xs:date, so only the calendar day is written and any time of day held in the Date value is
    ''' dropped, for example a value at 15:30 on a given day goes out as that day alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DatosFechaType
        
        Private fechaMovimientoField As Date
        
        Private fechaRegistroContableField As Date
        
        Private fechaRegistroContableFieldSpecified As Boolean
        
        ''' <summary>
        ''' FechaMovimiento has no Specified flag, so it is always written; if never set it goes out
        ''' as the Date default, 0001-01-01.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaMovimiento() As Date
            Get
                Return Me.fechaMovimientoField
            End Get
            Set
                Me.fechaMovimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set
                Me.fechaRegistroContableField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML; the serializer writes FechaRegistroContable
        ''' only while the flag is True and sets it to True when it reads that element. Setting the
        ''' date without also setting the flag leaves the date out of the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaRegistroContableSpecified() As Boolean
            Get
                Return Me.fechaRegistroContableFieldSpecified
            End Get
            Set
                Me.fechaRegistroContableFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One cancelled entry as returned in IESX4V1Sal.Cuerpo: its identifying block, its dates and
    ''' free-text remarks. DatosIdentificativosAsiento and DatosFecha are simply omitted from the
    ''' XML when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Sal.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AsientoCompletoS04TyPe
        
        Private datosIdentificativosAsientoField As AsientoCompletoS04TyPeDatosIdentificativosAsiento
        
        Private datosFechaField As DatosFechaType
        
        Private observacionesField As String
        
        Public Property DatosIdentificativosAsiento() As AsientoCompletoS04TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property
        
        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set
                Me.datosFechaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable means a Nothing value is written as an empty element carrying xsi:nil="true"
        ''' instead of being left out, and such an element reads back as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifying block of a returned entry, defined inline in the schema inside
    ''' AsientoCompletoS04TyPe, holding its numbers, type and cancellation reason as strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Sal.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AsientoCompletoS04TyPeDatosIdentificativosAsiento
        
        Private numeroAsientoField As String
        
        Private numReferenciaInternoField As String
        
        Private numAsientoPrevioField As String
        
        Private tipoAsientoField As String
        
        Private motivoAnulacionField As String
        
        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set
                Me.numeroAsientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' NumReferenciaInterno and NumAsientoPrevio are nillable, so Nothing goes out as an
        ''' xsi:nil element; NumeroAsiento, TipoAsiento and MotivoAnulacion carry no such setting
        ''' and are omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set
                Me.numReferenciaInternoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set
                Me.numAsientoPrevioField = value
            End Set
        End Property
        
        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set
                Me.tipoAsientoField = value
            End Set
        End Property
        
        Public Property MotivoAnulacion() As String
            Get
                Return Me.motivoAnulacionField
            End Get
            Set
                Me.motivoAnulacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Submission data carried in a response header: when the request was submitted, the CSV string
    ''' and the block naming who submitted it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DatosPresentacionType
        
        Private fechaPresentacionField As Date
        
        Private cSVField As String
        
        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud
        
        ''' <summary>
        ''' No DataType is given, so FechaPresentacion maps to xs:dateTime and keeps the time of
        ''' day, unlike the xs:date fields elsewhere in this file; it has no Specified flag and is
        ''' always written.
        ''' </summary>
        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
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
        
        Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
            Get
                Return Me.datosPresentadorSolicitudField
            End Get
            Set
                Me.datosPresentadorSolicitudField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline block naming the submitter through NIFPr and RazonSocialPr; each is omitted from the
    ''' XML when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DatosPresentacionTypeDatosPresentadorSolicitud
        
        Private nIFPrField As String
        
        Private razonSocialPrField As String
        
        Public Property NIFPr() As String
            Get
                Return Me.nIFPrField
            End Get
            Set
                Me.nIFPrField = value
            End Set
        End Property
        
        Public Property RazonSocialPr() As String
            Get
                Return Me.razonSocialPrField
            End Get
            Set
                Me.razonSocialPrField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header of a successful IESX4V1Sal reply: a message identifier, establishment data and
    ''' submission data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CabeceraMensajeTypeResponse
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' IdentificadorMensaje is nillable and appears as xsi:nil when Nothing, whereas the two
        ''' nested blocks below are left out entirely when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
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
    End Class
    
    ''' <summary>
    ''' Content of a successful reply: a response header, the list of cancelled entries, and the Id
    ''' and Test attributes written on the element itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Sal.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IESX4V1Sal
        
        Private cabeceraField As CabeceraMensajeTypeResponse
        
        Private cuerpoField() As AsientoCompletoS04TyPe
        
        Private idField As String
        
        Private testField As String
        
        Public Property Cabecera() As CabeceraMensajeTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Entries are wrapped in a Cuerpo element with one AsientoAnulado child each, and Nothing
        ''' entries are not written. On reading, a present but empty Cuerpo gives an empty array,
        ''' while a missing Cuerpo leaves the property Nothing, so check for both before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("AsientoAnulado", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoCompletoS04TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Outer reply type of the operation, holding one of the two possible reply elements in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1.wsdl"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IESX4V1SalType
        
        ''' <summary>
        ''' Typed as Object because the schema allows either an IESX4V1Sal or a MensajeError here.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' On reading, an element named IESX4V1Sal becomes an IESX4V1Sal and one named ErrorSalida
        ''' becomes a MensajeError, each matched in its own namespace; on writing, the runtime type
        ''' of the value picks the element name, and a value of any other type makes serialization
        ''' fail. Test with TypeOf before CType, for example TypeOf Item Is MensajeError to detect
        ''' an error reply.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IESX4V1Sal", GetType(IESX4V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
            "s/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Sal.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
            "s/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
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
    ''' Description of one cancellation: the accounting entry being cancelled, the cancelling entry,
    ''' the reason and optional remarks. MotivoAnulacion is omitted when Nothing, while
    ''' Observaciones is written as xsi:nil; the two nested blocks are omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AsientoAnularType
        
        Private asientoContableAnuladoField As AsientoAnularTypeAsientoContableAnulado
        
        Private asientoAnulacionField As AsientoAnularTypeAsientoAnulacion
        
        Private motivoAnulacionField As String
        
        Private observacionesField As String
        
        Public Property AsientoContableAnulado() As AsientoAnularTypeAsientoContableAnulado
            Get
                Return Me.asientoContableAnuladoField
            End Get
            Set
                Me.asientoContableAnuladoField = value
            End Set
        End Property
        
        Public Property AsientoAnulacion() As AsientoAnularTypeAsientoAnulacion
            Get
                Return Me.asientoAnulacionField
            End Get
            Set
                Me.asientoAnulacionField = value
            End Set
        End Property
        
        Public Property MotivoAnulacion() As String
            Get
                Return Me.motivoAnulacionField
            End Get
            Set
                Me.motivoAnulacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline block carrying only the number of the cancelled accounting entry. While the block
    ''' itself is set, a Nothing number still produces the element, as xsi:nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AsientoAnularTypeAsientoContableAnulado
        
        Private numAsContableAnuladoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumAsContableAnulado() As String
            Get
                Return Me.numAsContableAnuladoField
            End Get
            Set
                Me.numAsContableAnuladoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline block for the cancelling entry: its internal reference, which is nillable, and an
    ''' optional registration date mapped to xs:date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AsientoAnularTypeAsientoAnulacion
        
        Private numRefInternoField As String
        
        Private fechaRegistroContableField As Date
        
        Private fechaRegistroContableFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumRefInterno() As String
            Get
                Return Me.numRefInternoField
            End Get
            Set
                Me.numRefInternoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set
                Me.fechaRegistroContableField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as in DatosFechaType: FechaRegistroContable is written only while this flag is
        ''' True, and reading the element sets the flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaRegistroContableSpecified() As Boolean
            Get
                Return Me.fechaRegistroContableFieldSpecified
            End Get
            Set
                Me.fechaRegistroContableFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for the completion of an asynchronous IESX4V1 call. Besides Error, Cancelled and
    ''' UserState inherited from AsyncCompletedEventArgs, it exposes the reply through Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IESX4V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values returned by the call; Result reads only the first element, as the reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly builds these arguments; the exception, cancel
        ''' flag and user state are passed to the base class unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result first calls RaiseExceptionIfNecessary, which throws a
        ''' TargetInvocationException wrapping Error when the call failed and an
        ''' InvalidOperationException when it was cancelled. Only when neither holds is results(0)
        ''' cast, so check Error and Cancelled before reading Result.
        ''' </summary>
        Public ReadOnly Property Result() As IESX4V1SalType
            Get
                Me.RaiseExceptionIfNecessary
                ' CType raises an InvalidCastException if the first value is some other type, and
                ' returns Nothing when the first value is Nothing.
                Return CType(Me.results(0),IESX4V1SalType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature that receives IESX4V1CompletedEventArgs when an asynchronous IESX4V1 call
    ''' finishes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
    Public Delegate Sub IESX4V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESX4V1CompletedEventArgs)
    
End Namespace
