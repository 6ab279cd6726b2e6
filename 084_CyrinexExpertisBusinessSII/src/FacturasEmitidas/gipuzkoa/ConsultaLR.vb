' Holds XML-serializable data classes for query filters and submitted records, where each filter
' and record class derives from RegistroSii and inherits its PeriodoLiquidacion of Ejercicio and
' Periodo. A caller fills a filter or record object, including nested date ranges, invoice
' identifiers and pagination key objects, and passes it to XmlSerializer. The XmlType, XmlInclude,
' XmlElement and XmlIgnore attributes decide element names, namespaces and which optional values
' are written. Every property is a plain get/set over a private field with no checks, so value
' formats and required members are left to the caller. Option Compare Text makes string
' comparisons in this file case-insensitive, though no member here compares strings.
Option Compare Text

Imports System.Xml.Serialization
Imports System

Namespace FacturasEmitidas.gipuzkoa

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Partial Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Desde and Hasta are raw strings. The serializer writes the stored text as it is, with no
        ''' date parsing or formatting, so the caller must build the date text itself. A Nothing
        ''' value leaves that element out. This one class is reused for every FechaPresentacion and
        ''' FechaCuadre range in the filter classes below, so a change here changes all of them.
        ''' </summary>
        Private desdeField As String

        ''' <summary>
        ''' Nothing here checks that Hasta is not earlier than Desde. A range whose Desde is later
        ''' than its Hasta is serialized unchanged, and any rejection can only come from whoever
        ''' reads the XML.
        ''' </summary>
        Private hastaField As String

        '''<comentarios/>
        Public Property Desde() As String
            Get
                ' Getters and setters only read and store the field. DebuggerStepThrough on the
                ' class makes the debugger step over these accessors instead of stopping inside
                ' them.
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
        
        ''' <summary>
        ''' AnonymousType:=True means the serializer writes this class only as the content of the
        ''' element that holds it, without an xsi:type name. It holds the same two members, with the
        ''' same types, as LRBajaRegistroLROperacionesSegurosType, but it lives in the ConsultaLR
        ''' namespace and does not derive from RegistroSii.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Declared after Contraparte. In practice XmlSerializer writes the elements in the order
        ''' the properties are declared, so moving these declarations changes the element order in
        ''' the output.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        '''<comentarios/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                ' A Set block with no parameter list uses the implicit parameter named value. It
                ' behaves the same as the explicit ByVal value form used in other classes of this
                ' file.
                Me.contraparteField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))> _
    Partial Public Class RegistroSii
        
        ''' <summary>
        ''' Base of every record and filter class here. The XmlInclude list on this class lets
        ''' XmlSerializer accept any listed subclass wherever a RegistroSii is declared; it writes
        ''' an xsi:type attribute naming the actual class and reads that attribute back to rebuild
        ''' the same class. A new subclass must be added to that list, or serializing it through a
        ''' RegistroSii-typed member throws InvalidOperationException. Because base members are
        ''' written first, PeriodoLiquidacion comes before each subclass's own elements.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion
        
        '''<comentarios/>
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                ' Returns the stored period object. A Nothing value means no PeriodoLiquidacion
                ' element is written for the record or filter.
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiPeriodoLiquidacion
        
        ''' <summary>
        ''' RegistroSiiPeriodoLiquidacion is an anonymous type, so it appears in XML only inside the
        ''' PeriodoLiquidacion element of a RegistroSii. Ejercicio is a string, so no range or digit
        ''' check happens here, and any text stored is written as given.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Periodo has no Specified companion flag, unlike the optional members of the filter
        ''' classes, so nothing in this class can switch its element off independently of its value.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        '''<comentarios/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Inherits PeriodoLiquidacion, so the XML for this filter starts with the period and then
        ''' has these members in declaration order. Contraparte here is a ContraparteConsultaType,
        ''' while the Contraparte inside its ClavePaginacion is a PersonaFisicaJuridicaType, so one
        ''' object cannot be assigned to both.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        ''' <summary>
        ''' Shares RangoFechaPresentacionType with the other filters, so it holds two unchecked
        ''' strings.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' RegistroModificado is written only when RegistroModificadoSpecified is True. The
        ''' serializer checks that flag by its name, so setting this property alone leaves the
        ''' element out of the XML.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Backing store of the Specified flag. It starts as False, so a newly created filter omits
        ''' RegistroModificado until the flag is set. When XML is read back and the element is
        ''' present, the serializer sets the flag to True.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the anonymous LRFiltroAgenciasViajesTypeClavePaginacion, whose only member is a
        ''' Contraparte.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion
        
        '''<comentarios/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                Me.registroModificadoField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                ' XmlIgnore stops the flag itself from becoming an element, while the serializer
                ' still reads it through the name-based Specified convention that pairs it with
                ' RegistroModificado.
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                ' Set this to True together with RegistroModificado. Setting it to False later
                ' drops the element from the next serialization while the stored
                ' RegistroModificado value stays in the object.
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion
        
        ''' <summary>
        ''' Anonymous type that appears only as the content of the ClavePaginacion element of
        ''' LRFiltroAgenciasViajesType. If the key object exists but its Contraparte is Nothing, the
        ''' serializer writes an empty ClavePaginacion element with no children.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        '''<comentarios/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Has the same member layout as LRFiltroAgenciasViajesType, with CobroModificado in place
        ''' of RegistroModificado. The two classes share no code, so a change made to one is not
        ''' carried over to the other.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Example: with CobroModificado set and CobroModificadoSpecified left False, the output
        ''' holds the period and whichever of Contraparte, FechaPresentacion and ClavePaginacion are
        ''' not Nothing. Setting the flag to True adds CobroModificado between FechaPresentacion and
        ''' ClavePaginacion.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Defaults to False. When XML is read back, it becomes True only if a CobroModificado
        ''' element was present.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the anonymous LRFiltroCobrosMetalicoTypeClavePaginacion, which has the same single
        ''' Contraparte member as the key of LRFiltroAgenciasViajesType but is a separate type.
        ''' </summary>
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion
        
        '''<comentarios/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set
                Me.cobroModificadoField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML; the serializer only uses it to decide
                ' whether CobroModificado is written.
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
    System.SerializableAttribute(),  _
    System.Diagnostics.DebuggerStepThroughAttribute(),  _
    System.ComponentModel.DesignerCategoryAttribute("code"),  _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        ''' <summary>
        ''' Anonymous key whose only member is Contraparte. This class declares its setter parameter
        ''' explicitly, and that behaves the same as the implicit value form.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        '''<comentarios/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        ''' <summary>
        ''' Selects by an IDFactura of IDFacturaConsulta1Type, which carries the emitter identity,
        ''' the invoice number and the issue date. Unlike the other filters, its ClavePaginacion is
        ''' an IDFacturaComunitariaType, the same type that LROperacionIntracomunitariaType and
        ''' LRBajaOperacionIntracomunitariaType use for their IDFactura.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' FacturaModificada is written only while FacturaModificadaSpecified is True.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Starts as False, so FacturaModificada stays out of the XML until this flag is set.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Because this key is an IDFacturaComunitariaType, the IDFactura object of one of the
        ''' intracomunitaria record classes can be assigned to it directly.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

        '''<comentarios/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                ' The getter of this ignored flag is what the serializer calls to decide whether
                ' FacturaModificada is written.
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaConsulta1Type

        ''' <summary>
        ''' Invoice identifier in the SuministroInformacion namespace, used as IDFactura by
        ''' LRFiltroDetOperIntracomunitariasType, LRFiltroBienInversionType and
        ''' LRFiltroRecibidasType. Its emitter part is the anonymous
        ''' IDFacturaConsulta1TypeIDEmisorFactura. That class has the same members as
        ''' ClavePaginacionBienTypeIDEmisorFactura but is a different type, so an emitter object
        ''' cannot be moved from one to the other.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' The invoice number is a free string, written exactly as stored. A Nothing value omits
        ''' the element.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date is a string, so its text format is set by the caller and is not checked
        ''' here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<comentarios/>
        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' NombreRazon is declared first, so in practice it is written before the identifier held
        ''' in Item.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Item holds one of two alternatives, and its runtime type chooses the element name: a
        ''' String is written as an element named NIF, and an IDOtroType is written as an element
        ''' named IDOtro. Any other type makes Serialize throw InvalidOperationException, and
        ''' Nothing writes neither element. On reading, the element that is present sets Item to a
        ''' String or an IDOtroType, so callers should test it with TypeOf before casting.
        ''' </summary>
        Private itemField As Object

        '''<comentarios/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' Assigning a value of the wrong type is accepted here, since the property is
                ' typed Object. The mismatch only surfaces when the object is serialized.
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Adds IdentificacionBien next to the invoice criteria. Its pagination key,
        ''' ClavePaginacionBienType, repeats the invoice identity and IdentificacionBien.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Like the other filters, FacturaModificada is written only while its Specified flag is
        ''' True.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' IdentificacionBien is a plain string. The same kind of value also sits in
        ''' ClavePaginacionBienType, but nothing here keeps the two copies in step.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' ClavePaginacionBienType is a named type in the SuministroInformacion namespace, not an
        ''' anonymous nested class like the keys of the AgenciasViajes and CobrosMetalico filters.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionBienType

        '''<comentarios/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionBienType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionBienType

        ''' <summary>
        ''' Holds the members of IDFacturaConsulta1Type with IdentificacionBien added after
        ''' FechaExpedicionFacturaEmisor, so in practice the element order follows that sequence.
        ''' The emitter part is its own anonymous class.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The date is stored and written as text, with no format applied.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' Declared last, so in practice IdentificacionBien is the final child element of the key.
        ''' </summary>
        Private identificacionBienField As String

        '''<comentarios/>
        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionBienTypeIDEmisorFactura

        Private nombreRazonField As String

        ''' <summary>
        ''' Follows the same NIF or IDOtro choice as IDFacturaConsulta1TypeIDEmisorFactura.Item: a
        ''' String becomes NIF, an IDOtroType becomes IDOtro, and any other type fails at
        ''' serialization.
        ''' </summary>
        Private itemField As Object

        '''<comentarios/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Two date ranges, FechaPresentacion and FechaCuadre, share RangoFechaPresentacionType. If
        ''' one instance is assigned to both properties, it is written twice with the same values,
        ''' and changing it changes both ranges.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' FechaCuadre is declared after FechaPresentacion, so in practice it follows it in the
        ''' output.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Each optional value has its own flag. Example: with FacturaModificadaSpecified True and
        ''' EstadoCuadreSpecified False, the XML holds FacturaModificada but no EstadoCuadre
        ''' element, whatever EstadoCuadre contains.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' EstadoCuadre is paired with EstadoCuadreSpecified and is written only while that flag is
        ''' True.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Starts as False. When XML is read back, it is set to True only if an EstadoCuadre
        ''' element was present.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' The pagination key here is an IDFacturaRecibidaNombreBCType, a different type from the
        ''' keys used by the other filters.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        '''<comentarios/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Identifies the invoice by IDFacturaConsulta2Type, which has a number and a date but no
        ''' emitter part, together with a separate Contraparte. Otherwise it has the same date
        ''' ranges and Specified flags as LRFiltroRecibidasType, with Contraparte placed after
        ''' IDFactura in the output.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' The FacturaModificada flag and the EstadoCuadre flag at 791 are independent, so each
        ''' optional element must be enabled on its own.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' The pagination key is an IDFacturaExpedidaBCType.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        '''<comentarios/>
        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta2Type)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaConsulta2Type

        ''' <summary>
        ''' Holds only the number and the issue date. Both are strings written unchanged, and a
        ''' Nothing value omits its element.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        '''<comentarios/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Partial Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Lives in the SuministroLR namespace and derives from RegistroSii, so it reaches XML
        ''' through the XmlInclude list when held in a RegistroSii-typed member. It carries an
        ''' IDFacturaComunitariaType identifier and a RefExterna string.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' RefExterna is an unchecked string that is written after IDFactura.
        ''' </summary>
        Private refExternaField As String
        
        '''<comentarios/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Partial Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Uses the same IDFactura type as LRBajaOperacionIntracomunitariaType, so an identifier
        ''' object built for one can be assigned to the other. It also carries a Contraparte and an
        ''' OperacionIntracomunitaria.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Declared last, so in practice this element is written after Contraparte.
        ''' </summary>
        Private operacionIntracomunitariaField As OperacionIntracomunitariaType
        
        '''<comentarios/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Partial Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Holds the same Contraparte and ClaveOperacion pair as
        ''' LRFiltroOperacionesSegurosTypeClavePaginacion. This class, however, is in the
        ''' SuministroLR namespace and inherits PeriodoLiquidacion from RegistroSii.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        '''<comentarios/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Partial Public Class LROperacionesSegurosType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Extends the Contraparte and ClaveOperacion pair of
        ''' LRBajaRegistroLROperacionesSegurosType with ImporteTotal and EntidadSucedida. The two
        ''' classes are separate, so no member is shared between them.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' ImporteTotal is a string, so amount formatting is left to the caller. For example, a
        ''' value built with ToString under a culture that uses a decimal comma keeps the comma in
        ''' the XML.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' EntidadSucedida is a PersonaFisicaJuridicaUnicaESType, a different type from the
        ''' PersonaFisicaJuridicaType used by Contraparte, so the two members cannot hold the same
        ''' object. It is declared last, so in practice it is written after ImporteTotal.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<comentarios/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                ' Stores the value as given. A Nothing value leaves EntidadSucedida out of the
                ' output.
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
End Namespace
