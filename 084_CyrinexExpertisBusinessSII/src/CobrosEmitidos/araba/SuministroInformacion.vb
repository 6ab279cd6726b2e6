Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CobrosEmitidos.araba
    
    ''' <summary>
    ''' Every class here carries the same attributes. XmlType qualifies its child elements with the
    ''' sii.araba.eus namespace, DebuggerStepThrough makes the debugger skip these accessors, and
    ''' Serializable allows runtime serialization of the fields. Element names are taken from
    ''' property names because no XmlElement attribute overrides them, so renaming a property
    ''' renames the XML element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaARType
        
        ''' <summary>
        ''' Like every reference-typed field in these classes, this starts as Nothing, and
        ''' XmlSerializer omits the element entirely until a value is assigned.
        ''' </summary>
        Private _numSerieFacturaEmisor As String
        
        ''' <summary>
        ''' Kept as a string, so no DateTime formatting happens. Whatever text the caller assigns is
        ''' emitted unchanged.
        ''' </summary>
        Private _fechaExpedicionFacturaEmisor As String
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me._numSerieFacturaEmisor
            End Get
            Set
                Me._numSerieFacturaEmisor = Value
            End Set
        End Property
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me._fechaExpedicionFacturaEmisor
            End Get
            Set
                Me._fechaExpedicionFacturaEmisor = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds three amounts as text. It is not referenced by the other classes here, so it is filled
    ''' and serialized wherever a caller attaches it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DesgloseRectificacionType
        
        Private _baseRectificada As String
        
        Private _cuotaRectificada As String
        
        ''' <summary>
        ''' Each of the three fields is optional at the serializer level. A field left as Nothing
        ''' produces no element, while an empty string produces an empty element.
        ''' </summary>
        Private _cuotaRecargoRectificado As String
        
        Public Property BaseRectificada() As String
            Get
                Return Me._baseRectificada
            End Get
            Set
                Me._baseRectificada = Value
            End Set
        End Property
        
        Public Property CuotaRectificada() As String
            Get
                Return Me._cuotaRectificada
            End Get
            Set
                Me._cuotaRectificada = Value
            End Set
        End Property
        
        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me._cuotaRecargoRectificado
            End Get
            Set
                Me._cuotaRecargoRectificado = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Nothing forces exactly one of Sujeta and NoSujeta to be set. Both, one or neither can be
    ''' assigned, and the XML reflects whichever are non-null.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesgloseType
        
        ''' <summary>
        ''' Used for the Entrega branch of TipoConDesgloseType. The PrestacionServicios branch uses
        ''' the parallel SujetaPrestacionType instead.
        ''' </summary>
        Private _sujeta As SujetaType
        
        ''' <summary>
        ''' NoSujetaType is shared with TipoSinDesglosePrestacionType, so changing it alters both
        ''' branches.
        ''' </summary>
        Private _noSujeta As NoSujetaType
        
        Public Property Sujeta() As SujetaType
            Get
                Return Me._sujeta
            End Get
            Set
                Me._sujeta = Value
            End Set
        End Property
        
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me._noSujeta
            End Get
            Set
                Me._noSujeta = Value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaType
        
        ''' <summary>
        ''' The array is passed through by reference with no copy or validation in the accessors.
        ''' </summary>
        Private _exenta() As DetalleExentaType
        
        Private _noExenta As SujetaTypeNoExenta
        
        ''' <summary>
        ''' XmlArrayItem makes Exenta a wrapper element with one DetalleExenta child per array
        ''' entry. For example, an array of two items becomes an Exenta element containing two
        ''' DetalleExenta elements. A Nothing array omits the wrapper, and an empty array writes an
        ''' empty Exenta element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me._exenta
            End Get
            Set
                Me._exenta = Value
            End Set
        End Property
        
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me._noExenta
            End Get
            Set
                Me._noExenta = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shared by SujetaType and SujetaPrestacionType, so any change to this class affects exempt
    ''' lines in both branches.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleExentaType
        
        Private _causaExencion As CausaExencionType
        
        ''' <summary>
        ''' Backs the XmlSerializer "Specified" convention for CausaExencion. The default of False
        ''' keeps the element out of the output.
        ''' </summary>
        Private _causaExencionFieldSpecified As Boolean
        
        Private _baseImponible As String
        
        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me._causaExencion
            End Get
            Set
                Me._causaExencion = Value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. By the XmlSerializer naming convention,
        ''' CausaExencion is written only while this is True, and it is set to True on reading when
        ''' the element is present. Assigning CausaExencion without setting this flag silently drops
        ''' the element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me._causaExencionFieldSpecified
            End Get
            Set
                Me._causaExencionFieldSpecified = Value
            End Set
        End Property
        
        ''' <summary>
        ''' The amount is not parsed or rounded here. If a caller assigns "1234.50", exactly that
        ''' text is written, so number formatting is the caller's responsibility.
        ''' </summary>
        Public Property BaseImponible() As String
            Get
                Return Me._baseImponible
            End Get
            Set
                Me._baseImponible = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' AnonymousType marks this class as mapping an unnamed nested schema type. Its class name is
    ''' therefore not emitted as an XML type name, and the element name comes from the NoExenta
    ''' property that holds it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaTypeNoExenta
        
        Private _tipoNoExenta As TipoOperacionSujetaNoExentaType
        
        ''' <summary>
        ''' Items are DetalleIVAEmitidaType, which carries the two RecargoEquivalencia fields. The
        ''' Prestacion variant lacks those fields.
        ''' </summary>
        Private _desgloseIVA() As DetalleIVAEmitidaType
        
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me._tipoNoExenta
            End Get
            Set
                Me._tipoNoExenta = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a DesgloseIVA wrapper with one DetalleIVA child per entry. A Nothing array
        ''' drops the wrapper, and an empty array leaves an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me._desgloseIVA
            End Get
            Set
                Me._desgloseIVA = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Differs from DetalleIVAEmitidaPrestacionType only by the two extra RecargoEquivalencia
    ''' members. Code filling both line types must set those members here alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaType
        
        ''' <summary>
        ''' The rate is text, so no arithmetic links it to BaseImponible or CuotaRepercutida. For
        ''' example, "21" with a base of "100.00" needs the caller to supply "21.00" as the quota
        ''' itself.
        ''' </summary>
        Private _tipoImpositivo As String
        
        Private _baseImponible As String
        
        Private _cuotaRepercutida As String
        
        ''' <summary>
        ''' TipoRecargoEquivalencia and CuotaRecargoEquivalencia are independent strings. Setting
        ''' one without the other is not prevented here, and each is omitted while Nothing.
        ''' </summary>
        Private _tipoRecargoEquivalencia As String
        
        Private _cuotaRecargoEquivalencia As String
        
        Public Property TipoImpositivo() As String
            Get
                Return Me._tipoImpositivo
            End Get
            Set
                Me._tipoImpositivo = Value
            End Set
        End Property
        
        Public Property BaseImponible() As String
            Get
                Return Me._baseImponible
            End Get
            Set
                Me._baseImponible = Value
            End Set
        End Property
        
        Public Property CuotaRepercutida() As String
            Get
                Return Me._cuotaRepercutida
            End Get
            Set
                Me._cuotaRepercutida = Value
            End Set
        End Property
        
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me._tipoRecargoEquivalencia
            End Get
            Set
                Me._tipoRecargoEquivalencia = Value
            End Set
        End Property
        
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me._cuotaRecargoEquivalencia
            End Get
            Set
                Me._cuotaRecargoEquivalencia = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Referenced by both TipoSinDesgloseType and TipoSinDesglosePrestacionType, so one instance
    ''' shape serves both branches.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class NoSujetaType
        
        ''' <summary>
        ''' The underscores in the property name are carried into the element name as written,
        ''' because no attribute maps it to another name.
        ''' </summary>
        Private _importePorArticulos7_14_Otros As String
        
        Private _importeTAIReglasLocalizacion As String
        
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me._importePorArticulos7_14_Otros
            End Get
            Set
                Me._importePorArticulos7_14_Otros = Value
            End Set
        End Property
        
        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me._importeTAIReglasLocalizacion
            End Get
            Set
                Me._importeTAIReglasLocalizacion = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of the breakdown tree in this namespace. The two branches use different subject types,
    ''' so values for PrestacionServicios and Entrega cannot be swapped between properties.
    ''' XmlSerializer writes elements in member order, so reordering properties can change element
    ''' order in the output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoConDesgloseType
        
        ''' <summary>
        ''' Typed with the Prestacion variants down the whole chain, ending in
        ''' DetalleIVAEmitidaPrestacionType lines.
        ''' </summary>
        Private _prestacionServicios As TipoSinDesglosePrestacionType
        
        Private _entrega As TipoSinDesgloseType
        
        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me._prestacionServicios
            End Get
            Set
                Me._prestacionServicios = Value
            End Set
        End Property
        
        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me._entrega
            End Get
            Set
                Me._entrega = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Mirrors TipoSinDesgloseType, except that Sujeta is SujetaPrestacionType. Both Sujeta and
    ''' NoSujeta remain optional and unconstrained.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesglosePrestacionType
        
        Private _sujeta As SujetaPrestacionType
        
        Private _noSujeta As NoSujetaType
        
        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me._sujeta
            End Get
            Set
                Me._sujeta = Value
            End Set
        End Property
        
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me._noSujeta
            End Get
            Set
                Me._noSujeta = Value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionType
        
        ''' <summary>
        ''' Uses the same DetalleExentaType and the same DetalleExenta item name as SujetaType, so
        ''' exempt lines serialize identically in both branches.
        ''' </summary>
        Private _exenta() As DetalleExentaType
        
        Private _noExenta As SujetaPrestacionTypeNoExenta
        
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me._exenta
            End Get
            Set
                Me._exenta = Value
            End Set
        End Property
        
        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me._noExenta
            End Get
            Set
                Me._noExenta = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Also an anonymous schema type, named in XML only through the NoExenta property of
    ''' SujetaPrestacionType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionTypeNoExenta
        
        Private _tipoNoExenta As TipoOperacionSujetaNoExentaType
        
        Private _desgloseIVA() As DetalleIVAEmitidaPrestacionType
        
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me._tipoNoExenta
            End Get
            Set
                Me._tipoNoExenta = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper layout as SujetaTypeNoExenta.DesgloseIVA, but items are
        ''' DetalleIVAEmitidaPrestacionType, so no RecargoEquivalencia elements can appear under
        ''' this branch.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me._desgloseIVA
            End Get
            Set
                Me._desgloseIVA = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds three string fields with no cross-checks. The quota is not derived from rate and base,
    ''' and each field is omitted while Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaPrestacionType
        
        Private _tipoImpositivo As String
        
        Private _baseImponible As String
        
        Private _cuotaRepercutida As String
        
        Public Property TipoImpositivo() As String
            Get
                Return Me._tipoImpositivo
            End Get
            Set
                Me._tipoImpositivo = Value
            End Set
        End Property
        
        Public Property BaseImponible() As String
            Get
                Return Me._baseImponible
            End Get
            Set
                Me._baseImponible = Value
            End Set
        End Property
        
        Public Property CuotaRepercutida() As String
            Get
                Return Me._cuotaRepercutida
            End Get
            Set
                Me._cuotaRepercutida = Value
            End Set
        End Property
    End Class
End Namespace
