' Holds the XML shapes shared by the query and filter types: a counterpart given by a name plus
' one of two identifier forms, a range of presentation dates, and a settlement period that
' RegistroSii carries. Each property reads and writes one backing field and does no checks.
' XmlSerializer maps each property to an element in the namespace set on its type, in declaration
' order. RegistroSii is the base for the types named in its XmlInclude list, so its
' PeriodoLiquidacion is written before any member a subclass declares.
Option Explicit On

Namespace OpIntracomunitarias.gipuzkoa
    
    ''' <summary>
    ''' Counterpart of a query: an optional NombreRazon element, followed by Item, which holds the
    ''' identifier as one of two alternative elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class ContraparteConsultaType
        
        ''' <summary>
        ''' Left as Nothing, the NombreRazon element is omitted; length and format are not checked
        ''' here.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Typed as Object so it can hold either identifier form; the element name that is written
        ''' depends on the runtime type of the value stored here.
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
        ''' XmlSerializer picks the element from the value's runtime type. A String is written as
        ''' NIF and an IDOtroType as IDOtro, so Item = "X" produces an NIF element. A value of any
        ''' other type makes serialization fail, and Nothing writes neither element. When reading,
        ''' whichever element is present sets Item to the matching type, so callers must check the
        ''' type before casting.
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
    ''' Both ends of the range are plain strings, so whatever format the caller supplies is written
    ''' as-is; nothing here parses the ends or checks that Desde comes before Hasta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class RangoFechaPresentacionType
        
        Private desdeField As String
        
        Private hastaField As String
        
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property
        
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Each XmlInclude registers a derived type, so a reference declared as RegistroSii can be
    ''' written and read with an xsi:type marker; a new subclass used through such a reference needs
    ''' its own entry here or serialization throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))>  _
    Public Class RegistroSii
        
        ''' <summary>
        ''' The only state in the base; every subclass inherits it, and it is emitted before the
        ''' subclass's own elements.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion
        
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' AnonymousType means this class is not a named schema type: it only describes the inline
    ''' content of the PeriodoLiquidacion element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion
        
        ''' <summary>
        ''' The year is held as a string, so no numeric range or format is enforced here.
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
    
End Namespace
