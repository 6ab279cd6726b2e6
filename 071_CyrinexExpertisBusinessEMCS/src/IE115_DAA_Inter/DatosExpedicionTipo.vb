' Maps a block of shipment data onto its own schema namespace for XmlSerializer, with each
' property wrapping one private field without checks. Two optional elements use the serializer's
' Specified convention: FechaFactura and PresentacionDiferida are written only when their matching
' Specified property is True, and reading a document sets that flag True when the element is
' present. FechaExpedicion has no such partner and is always written. Element names and order
' follow the properties as declared, so reordering them changes the XML.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace IE115_DAA_Inter
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DatosExpedicionTipo
        
        Private tipoOrigenField As TipoOrigenTipo
        
        Private numeroReferenciaField As String
        
        Private regimenFiscalField As String
        
        Private numeroFacturaField As String
        
        Private fechaFacturaField As Date
        
        ''' <summary>
        ''' Boolean fields start False, so setting FechaFactura without also setting
        ''' FechaFacturaSpecified to True leaves the invoice date out of the XML.
        ''' </summary>
        Private fechaFacturaFieldSpecified As Boolean
        
        ''' <summary>
        ''' FechaExpedicion has no Specified partner, so it is always written; if it is never set,
        ''' it goes out as 0001-01-01.
        ''' </summary>
        Private fechaExpedicionField As Date
        
        Private horaExpedicionField As String
        
        Private presentacionDiferidaField As DiferidoTipo
        
        Private presentacionDiferidaFieldSpecified As Boolean
        
        Private autoridadFiscalField As String
        
        Private garantiaCirculacionField As String
        
        Public Property TipoOrigen() As TipoOrigenTipo
            Get
                Return Me.tipoOrigenField
            End Get
            Set
                Me.tipoOrigenField = value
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
        
        ''' <summary>
        ''' RegimenFiscal has no DataType, so it maps to xs:string, unlike the token-typed strings
        ''' around it.
        ''' </summary>
        Public Property RegimenFiscal() As String
            Get
                Return Me.regimenFiscalField
            End Get
            Set
                Me.regimenFiscalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NumeroFactura() As String
            Get
                Return Me.numeroFacturaField
            End Get
            Set
                Me.numeroFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only the date part is serialized. Example: with FechaFactura set and
        ''' FechaFacturaSpecified True, the element carries just the day; with Specified False,
        ''' nothing is written even though the field holds a date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaFactura() As Date
            Get
                Return Me.fechaFacturaField
            End Get
            Set
                Me.fechaFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself. The serializer finds it through the
        ''' name pattern of member name plus Specified and uses it to decide whether FechaFactura is
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaFacturaSpecified() As Boolean
            Get
                Return Me.fechaFacturaFieldSpecified
            End Get
            Set
                Me.fechaFacturaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaExpedicion() As Date
            Get
                Return Me.fechaExpedicionField
            End Get
            Set
                Me.fechaExpedicionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The dispatch time is a plain string written as stored; the date and time travel as
        ''' separate elements.
        ''' </summary>
        Public Property HoraExpedicion() As String
            Get
                Return Me.horaExpedicionField
            End Get
            Set
                Me.horaExpedicionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when PresentacionDiferidaSpecified is True; otherwise the element is
        ''' omitted, whatever value this field holds.
        ''' </summary>
        Public Property PresentacionDiferida() As DiferidoTipo
            Get
                Return Me.presentacionDiferidaField
            End Get
            Set
                Me.presentacionDiferidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading a document that lacks the element leaves this False and PresentacionDiferida at
        ''' its default, so callers should test this flag before relying on the value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PresentacionDiferidaSpecified() As Boolean
            Get
                Return Me.presentacionDiferidaFieldSpecified
            End Get
            Set
                Me.presentacionDiferidaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AutoridadFiscal() As String
            Get
                Return Me.autoridadFiscalField
            End Get
            Set
                Me.autoridadFiscalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Strings left as Nothing, such as an absent GarantiaCirculacion, are left out of the XML
        ''' rather than written as empty elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property GarantiaCirculacion() As String
            Get
                Return Me.garantiaCirculacionField
            End Get
            Set
                Me.garantiaCirculacionField = value
            End Set
        End Property
    End Class
    
End Namespace
