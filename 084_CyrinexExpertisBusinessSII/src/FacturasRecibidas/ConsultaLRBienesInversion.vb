' Carries the values of LRFiltroBienInversionType and the flat key class it references. Because
' the filter extends RegistroSii, XmlSerializer writes PeriodoLiquidacion first, then IDFactura,
' FechaPresentacion, FacturaModificada, IdentificacionBien and ClavePaginacion in that order.
' FacturaModificada appears only while FacturaModificadaSpecified is True. ClavePaginacionBienType
' repeats the invoice identity fields at one level instead of nesting them, and adds
' IdentificacionBien. It is declared in the SuministroInformacion.xsd namespace, so its child
' elements land there while the ClavePaginacion element itself stays in ConsultaLR.xsd.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi"& _ 
        "i/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroBienInversionType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Uses IDFacturaConsulta1Type, whose issuer part is IDFacturaConsulta1TypeIDEmisorFactura.
        ''' The key below uses ClavePaginacionBienTypeIDEmisorFactura, a different class, so issuer
        ''' objects cannot be shared between the two.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' FacturaModificada reaches the XML only when this is True. XmlSerializer sets it back to
        ''' True when it reads the element.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain text: nothing here validates or trims it, and Nothing omits the element.
        ''' </summary>
        Private identificacionBienField As String
        
        Private clavePaginacionField As ClavePaginacionBienType
        
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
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
        
        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi"& _ 
        "i/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class ClavePaginacionBienType
        
        ''' <summary>
        ''' A separate class from IDFacturaConsulta1TypeIDEmisorFactura, even though both sit under
        ''' an IDEmisorFactura element.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Held as a string rather than a date, so the serializer writes exactly the text the
        ''' caller supplies. Any date formatting must happen before assignment.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        ''' <summary>
        ''' Repeats the filter's IdentificacionBien at key level. The two are independent fields,
        ''' and nothing copies one into the other.
        ''' </summary>
        Private identificacionBienField As String
        
        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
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
        
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
    End Class
    
End Namespace
