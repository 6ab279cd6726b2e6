' Defines the XML shape of an IE110 cancellation request. CuerpoTipo wraps one CancelacionEadTipo,
' which groups validation attributes (AtributosTipo), the document reference (DocumentoTipo) and
' the cancellation reason (CancelacionTipo). All of these types serialise in the same target
' namespace through XmlSerializer. A reference property left Nothing is left out of the output
' rather than written empty. The date and time fields use paired Specified flags, because a Date
' value can never be Nothing and would otherwise always be written.
Imports System.Xml.Serialization

Namespace IE110_DAA_Cancel_Inter
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/Ie110V1Ent.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DocumentoTipo
        
        Private arcField As String
        
        ''' <summary>
        ''' Mapped to the XML Schema token type; the value is written as a plain string.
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
    End Class
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/Ie110V1Ent.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AtributosTipo
        
        ''' <summary>
        ''' Being a value type, its presence in the XML depends on fechaValidacionFieldSpecified,
        ''' not on being Nothing.
        ''' </summary>
        Private fechaValidacionField As Date
        
        Private fechaValidacionFieldSpecified As Boolean
        
        Private horaValidacionField As Date
        
        Private horaValidacionFieldSpecified As Boolean
        
        Private csvField As String
        
        ''' <summary>
        ''' Serialised as an xsd:date, so only the calendar part of the Date is written and any time
        ''' of day is dropped.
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
        ''' Must be set True for FechaValidacion to be written; the serialiser also sets it True
        ''' when it reads the element. Example: FechaValidacion assigned but this left False gives
        ''' no date element.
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
        ''' Serialised as an xsd:time, so only the time of day is written and the date part is
        ''' ignored on output.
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
        ''' Works like FechaValidacionSpecified: while this is False, HoraValidacion stays out of
        ''' the XML whatever its value.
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
        ''' Written as a token string; if Nothing, the element is omitted.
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
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/Ie110V1Ent.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CancelacionTipo
        
        Private codigoRazonCancelacionField As String
        
        Private informacionComplementariaField As String
        
        ''' <summary>
        ''' Reason code for the cancellation, sent as a token string; nothing here checks its value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CodigoRazonCancelacion() As String
            Get
                Return Me.codigoRazonCancelacionField
            End Get
            Set
                Me.codigoRazonCancelacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional free text; if left Nothing, the element is not written.
        ''' </summary>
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
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/Ie110V1Ent.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CancelacionEadTipo
        
        ''' <summary>
        ''' The three parts are independent references; any part left Nothing is simply missing from
        ''' the serialised CancelacionEad element.
        ''' </summary>
        Private atributosField As AtributosTipo
        
        Private documentoField As DocumentoTipo
        
        Private cancelacionField As CancelacionTipo
        
        ''' <summary>
        ''' The validation date, time and Csv sit nested here rather than at the top level of the
        ''' body.
        ''' </summary>
        Public Property Atributos() As AtributosTipo
            Get
                Return Me.atributosField
            End Get
            Set
                Me.atributosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds the DocumentoTipo whose Arc token is written inside this element.
        ''' </summary>
        Public Property Documento() As DocumentoTipo
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
        
        Public Property Cancelacion() As CancelacionTipo
            Get
                Return Me.cancelacionField
            End Get
            Set
                Me.cancelacionField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/Ie110V1Ent.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CuerpoTipo
        
        ''' <summary>
        ''' Sole child of the body; if it is Nothing, the body serialises with no content.
        ''' </summary>
        Private cancelacionEadField As CancelacionEadTipo
        
        Public Property CancelacionEad() As CancelacionEadTipo
            Get
                Return Me.cancelacionEadField
            End Get
            Set
                Me.cancelacionEadField = value
            End Set
        End Property
    End Class
    
End Namespace
