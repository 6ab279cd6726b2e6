' Maps a family of record and query classes onto XML through XmlSerializer, with each class a
' plain property bag whose private field is read and written directly by its property. RegistroSii
' is the common base: its XmlInclude list lets a serializer built for RegistroSii also read and
' write every listed derived class, marking the concrete class with xsi:type. Derived classes add
' their own elements after the inherited PeriodoLiquidacion. Optional value members come with a
' companion Specified flag that decides whether the element is written. Option Strict Off lets the
' Object-typed Item members take values without explicit casts.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

'''<remarks/>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class RegistroSii

    ''' <summary>
    ''' The only member of the base class, so every derived class in the XmlInclude list carries
    ''' this element. XmlSerializer writes inherited members before the derived class's own members,
    ''' so PeriodoLiquidacion always comes first in a derived record's XML. Where a property is
    ''' declared as RegistroSii, the XmlInclude attributes let a serializer for that property emit
    ''' any of the listed classes, tagging the XML with xsi:type. A derived class left off that list
    ''' makes serialization through a RegistroSii-typed member fail.
    ''' </summary>
    Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

    '''<remarks/>
    Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
        Get
            ' Returns Nothing until a value is assigned, and XmlSerializer leaves out a
            ' reference-typed element that is Nothing. A new record therefore produces no
            ' PeriodoLiquidacion element unless a caller sets one.
            Return Me.periodoLiquidacionField
        End Get
        Set(ByVal value As RegistroSiiPeriodoLiquidacion)
            ' Stores the reference as given. RegistroSiiPeriodoLiquidacion is a class, so later
            ' changes made through the caller's variable show up in this record too.
            Me.periodoLiquidacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class RegistroSiiPeriodoLiquidacion

    ''' <summary>
    ''' Held as text, so XmlSerializer writes exactly the characters that were set, and nothing here
    ''' checks length or digits. Nothing omits the element, while an empty string writes an empty
    ''' element.
    ''' </summary>
    Private ejercicioField As String

    ''' <summary>
    ''' Has no PeriodoSpecified companion, unlike the optional members further down. Whether the
    ''' element appears therefore depends only on the value held here.
    ''' </summary>
    Private periodoField As TipoPeriodoType

    '''<remarks/>
    Public Property Ejercicio() As String
        Get
            Return Me.ejercicioField
        End Get
        Set(ByVal value As String)
            Me.ejercicioField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Periodo() As TipoPeriodoType
        Get
            Return Me.periodoField
        End Get
        Set(ByVal value As TipoPeriodoType)
            Me.periodoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroAgenciasViajesType
    Inherits RegistroSii

    ''' <summary>
    ''' These members carry this class's own XML namespace, while the inherited PeriodoLiquidacion
    ''' keeps the base class's namespace. Both namespaces therefore appear in one serialized record,
    ''' and they have to stay as they are for the XML to be read back into these classes.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private registroModificadoField As FacturaModificadaType

    ''' <summary>
    ''' Companion switch for RegistroModificado. By XmlSerializer's Specified naming rule,
    ''' RegistroModificado is written only while this is True. The flag starts as False, so a record
    ''' built in code omits the element even after RegistroModificado is assigned, unless the flag
    ''' is also set.
    ''' </summary>
    Private registroModificadoFieldSpecified As Boolean

    ''' <summary>
    ''' Typed to a nested class that exists only for this member. Its AnonymousType setting means it
    ''' maps to an inline element definition and cannot appear as an xsi:type.
    ''' </summary>
    Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegistroModificado() As FacturaModificadaType
        Get
            ' When XML is read, XmlSerializer sets RegistroModificadoSpecified to True whenever
            ' the element is present. A caller can therefore check the flag to tell an absent
            ' element from one that holds the type's default value.
            Return Me.registroModificadoField
        End Get
        Set(ByVal value As FacturaModificadaType)
            ' Only stores the value and leaves RegistroModificadoSpecified unchanged. For example,
            ' after assigning RegistroModificado while the flag is still False, the output has no
            ' RegistroModificado element at all.
            Me.registroModificadoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RegistroModificadoSpecified() As Boolean
        Get
            ' XmlIgnore keeps the flag itself out of the XML. Without it, the serializer would
            ' emit a RegistroModificadoSpecified element of its own.
            Return Me.registroModificadoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.registroModificadoFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion

    ''' <summary>
    ''' Contraparte here is PersonaFisicaJuridicaType, whereas the filter's own Contraparte is
    ''' ContraparteConsultaType. A value cannot be moved between the two without building the other
    ''' type.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroCobrosMetalicoType
    Inherits RegistroSii

    ''' <summary>
    ''' Has the same member layout as LRFiltroAgenciasViajesType, with CobroModificado in place of
    ''' RegistroModificado. The two classes are still unrelated apart from RegistroSii, so code
    ''' written for one does not accept the other.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private cobroModificadoField As FacturaModificadaType

    ''' <summary>
    ''' Companion switch for CobroModificado and works the same way: the element is written only
    ''' while this is True, and reading XML sets it to True when the element is present.
    ''' </summary>
    Private cobroModificadoFieldSpecified As Boolean

    Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CobroModificado() As FacturaModificadaType
        Get
            Return Me.cobroModificadoField
        End Get
        Set(ByVal value As FacturaModificadaType)
            ' Setting CobroModificado alone does not set CobroModificadoSpecified, so both must be
            ' assigned for the element to be sent.
            Me.cobroModificadoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CobroModificadoSpecified() As Boolean
        Get
            Return Me.cobroModificadoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cobroModificadoFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
        Get
            ' Returns this filter's own nested ClavePaginacion class. It is separate from the
            ' agencias class of the same shape, so instances cannot be assigned across the two
            ' filters.
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

    ''' <summary>
    ''' Holds the same single Contraparte member as the agencias ClavePaginacion class, but as a
    ''' distinct type.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroDetOperIntracomunitariasType
    Inherits RegistroSii

    ''' <summary>
    ''' Filters by IDFactura rather than by Contraparte. IDFacturaConsulta1Type includes the issuer,
    ''' the serial number and the issue date.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Companion switch for FacturaModificada. Leaving it False omits the element even when
    ''' FacturaModificada holds a value.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    ''' <summary>
    ''' Uses IDFacturaComunitariaType, the same type as the IDFactura of
    ''' LROperacionIntracomunitariaType and LRBajaOperacionIntracomunitariaType. An identifier taken
    ''' from one of those records can therefore be assigned here without conversion.
    ''' </summary>
    Private clavePaginacionField As IDFacturaComunitariaType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1Type)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As IDFacturaComunitariaType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaConsulta1Type

    ''' <summary>
    ''' Groups the issuer, the serial number and the issue date. The identifier pieces are plain
    ''' strings and the issuer is a nested class, so an unset member is simply left out of the XML.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' Stored as a string, so no DateTime conversion or culture formatting is applied. The caller
    ''' supplies the exact text that is written.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaConsulta1TypeIDEmisorFactura

    ''' <summary>
    ''' Defined inline under IDFacturaConsulta1Type. It pairs a free-text name with a single
    ''' identifier held in Item.
    ''' </summary>
    Private nombreRazonField As String

    ''' <summary>
    ''' Item maps to one of two element names, chosen by the runtime type of the value. A String is
    ''' written as an NIF element, and an IDOtroType is written as an IDOtro element. Nothing writes
    ''' neither. Any other type makes XmlSerializer raise InvalidOperationException during
    ''' serialization.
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
            ' After XML is read, Item holds a String if an NIF element was present, or an
            ' IDOtroType if an IDOtro element was present. Callers must test with TypeOf before
            ' using it.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            ' Because the property is typed as Object and Option Strict is Off, any value compiles
            ' here. A wrong type is caught only when the record is serialized.
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroBienInversionType
    Inherits RegistroSii

    ''' <summary>
    ''' Has the same filter members as LRFiltroDetOperIntracomunitariasType, plus
    ''' IdentificacionBien. It uses ClavePaginacionBienType, which adds IdentificacionBien to the
    ''' invoice identifier.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Companion switch for FacturaModificada. It must be True for that element to appear in the
    ''' output.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    ''' <summary>
    ''' A plain string filter with no Specified flag. It is written when not Nothing and left out
    ''' when Nothing.
    ''' </summary>
    Private identificacionBienField As String

    ''' <summary>
    ''' Typed to ClavePaginacionBienType instead of IDFacturaConsulta1Type. This type carries
    ''' IdentificacionBien as well, so the same issuer, serial number and date can appear in more
    ''' than one ClavePaginacion value, each with a different IdentificacionBien.
    ''' </summary>
    Private clavePaginacionField As ClavePaginacionBienType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1Type)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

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
    Public Property ClavePaginacion() As ClavePaginacionBienType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As ClavePaginacionBienType)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class ClavePaginacionBienType

    ''' <summary>
    ''' Its first three members match IDFacturaConsulta1Type, but the classes are unrelated, and so
    ''' are their nested IDEmisorFactura classes. Copying an IDFactura into this type means
    ''' assigning NombreRazon, Item, NumSerieFacturaEmisor and FechaExpedicionFacturaEmisor one by
    ''' one.
    ''' </summary>
    Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    ''' <summary>
    ''' Declared last, so XmlSerializer writes it after the three identifier members. Reordering the
    ''' properties changes the element order in the output.
    ''' </summary>
    Private identificacionBienField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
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

    '''<remarks/>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
            Me.identificacionBienField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class ClavePaginacionBienTypeIDEmisorFactura

    Private nombreRazonField As String

    ''' <summary>
    ''' Follows the same rule as the Item in IDFacturaConsulta1TypeIDEmisorFactura: a String is
    ''' written as NIF, an IDOtroType as IDOtro, and any other type fails at serialization.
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
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            ' Accepts any Object without a cast under Option Strict Off. A value of the wrong type
            ' is detected only when the record is serialized.
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroRecibidasType
    Inherits RegistroSii

    ''' <summary>
    ''' Adds a second date range, FechaCuadre, and an optional EstadoCuadre to the IDFactura-based
    ''' filter layout. Its ClavePaginacion is typed IDFacturaRecibidaNombreBCType.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type

    Private fechaPresentacionField As RangoFechaPresentacionType

    ''' <summary>
    ''' Reuses RangoFechaPresentacionType, so FechaPresentacion and FechaCuadre share one shape
    ''' while being written as separate elements. Each can be set or left as Nothing independently.
    ''' </summary>
    Private fechaCuadreField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Companion switch for FacturaModificada. This class has two such flags, and each one controls
    ''' only its own element.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    Private estadoCuadreField As EstadoCuadreType

    ''' <summary>
    ''' Companion switch for EstadoCuadre. For example, with FacturaModificadaSpecified True and
    ''' this flag False, the output includes FacturaModificada but no EstadoCuadre, whatever value
    ''' EstadoCuadre holds.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean

    Private clavePaginacionField As IDFacturaRecibidaNombreBCType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1Type)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaCuadre() As RangoFechaPresentacionType
        Get
            Return Me.fechaCuadreField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaCuadreField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set(ByVal value As EstadoCuadreType)
            ' Assigning EstadoCuadre does not touch EstadoCuadreSpecified. The flag has to be set
            ' separately for the value to be sent.
            Me.estadoCuadreField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroEmitidasType
    Inherits RegistroSii

    ''' <summary>
    ''' Uses IDFacturaConsulta2Type, which has no issuer member, and filters by Contraparte as well.
    ''' Unlike LRFiltroRecibidasType, the counterparty is set through Contraparte rather than inside
    ''' IDFactura.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta2Type

    Private contraparteField As ContraparteConsultaType

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private fechaCuadreField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    Private facturaModificadaFieldSpecified As Boolean

    Private estadoCuadreField As EstadoCuadreType

    ''' <summary>
    ''' Companion switch for EstadoCuadre. It behaves the same way as the flag in
    ''' LRFiltroRecibidasType.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean

    ''' <summary>
    ''' Typed IDFacturaExpedidaBCType, which is not the paging type used by LRFiltroRecibidasType.
    ''' The two filters' ClavePaginacion values are not interchangeable.
    ''' </summary>
    Private clavePaginacionField As IDFacturaExpedidaBCType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta2Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta2Type)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaCuadre() As RangoFechaPresentacionType
        Get
            Return Me.fechaCuadreField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaCuadreField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set(ByVal value As EstadoCuadreType)
            Me.estadoCuadreField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As IDFacturaExpedidaBCType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaConsulta2Type

    ''' <summary>
    ''' Holds only a serial number and a date as strings, with no issuer. Both are written exactly
    ''' as set, and either is left out when it is Nothing.
    ''' </summary>
    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Partial Public Class LRBajaOperacionIntracomunitariaType
    Inherits RegistroSii

    ''' <summary>
    ''' Sits in a third XML namespace, different from both the base class and the filter classes. It
    ''' identifies the record by IDFacturaComunitariaType and carries RefExterna alongside.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' A free-text string with no checks. It is written as given when set and left out when
    ''' Nothing.
    ''' </summary>
    Private refExternaField As String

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
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Partial Public Class LROperacionIntracomunitariaType
    Inherits RegistroSii

    ''' <summary>
    ''' Shares IDFacturaComunitariaType with LRBajaOperacionIntracomunitariaType. The IDFactura of a
    ''' record of this class can therefore be assigned directly to the matching Baja record or to a
    ''' filter's ClavePaginacion.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Holds the operation details as one nested object. Leaving it Nothing omits the whole
    ''' element.
    ''' </summary>
    Private operacionIntracomunitariaField As OperacionIntracomunitariaType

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
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
        Get
            Return Me.operacionIntracomunitariaField
        End Get
        Set(ByVal value As OperacionIntracomunitariaType)
            Me.operacionIntracomunitariaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Partial Public Class LRBajaRegistroLROperacionesSegurosType
    Inherits RegistroSii

    ''' <summary>
    ''' Its two members have the same types, in the same order, as the first two members of
    ''' LROperacionesSegurosType. A Baja record can be filled by assigning those two values from a
    ''' full record.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Private claveOperacionField As ClaveOperacionType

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
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Partial Public Class LROperacionesSegurosType
    Inherits RegistroSii

    Private contraparteField As PersonaFisicaJuridicaType

    Private claveOperacionField As ClaveOperacionType

    ''' <summary>
    ''' Stored as text, so the serializer writes the characters exactly as set. For example, a
    ''' caller that sets it to "1500.00" sends exactly that string. Any number formatting, including
    ''' the decimal separator, is the caller's job, because nothing here converts a numeric value.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' Uses PersonaFisicaJuridicaUnicaESType, a different type from Contraparte's
    ''' PersonaFisicaJuridicaType. A Contraparte value cannot be reused here without conversion.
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
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Partial Public Class LRBajaCobrosMetalicoType
    Inherits RegistroSii

    ''' <summary>
    ''' Carries only Contraparte, with the same type as the first member of LRCobrosMetalicoType, so
    ''' it can be filled from that record's Contraparte.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Partial Public Class LRCobrosMetalicoType
    Inherits RegistroSii

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Text, like ImporteTotal in LROperacionesSegurosType. It is written verbatim, and Nothing
    ''' leaves the element out.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' Optional in practice: when left as Nothing, the EntidadSucedida element does not appear in
    ''' the output.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Partial Public Class LRBajaAgenciasViajesType
    Inherits RegistroSii

    ''' <summary>
    ''' Holds just a Contraparte of PersonaFisicaJuridicaType. It is included under RegistroSii, so
    ''' it can be serialized wherever a RegistroSii is expected.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class
