Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE110Rc_Cancel_Inter
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CancelacionTipo
        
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
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DocumentoTipo
        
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
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AtributosTipo
        
        Private fechaValidacionField As Date
        
        Private horaValidacionField As Date
        
        Private csvField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaValidacion() As Date
            Get
                Return Me.fechaValidacionField
            End Get
            Set
                Me.fechaValidacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraValidacion() As Date
            Get
                Return Me.horaValidacionField
            End Get
            Set
                Me.horaValidacionField = value
            End Set
        End Property
        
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
        "/dit/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CancelacionEadTipo
        
        Private atributosField As AtributosTipo
        
        Private documentoField As DocumentoTipo
        
        Private cancelacionField As CancelacionTipo
        
        Public Property Atributos() As AtributosTipo
            Get
                Return Me.atributosField
            End Get
            Set
                Me.atributosField = value
            End Set
        End Property
        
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
        "/dit/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CuerpoTipo
        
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
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/cab.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CabeceraTipo
        
        Private emisorMensajeField As String
        
        Private nombreEmisorField As String
        
        Private receptorMensajeField As String
        
        Private fechaPreparacionField As Date
        
        Private horaPreparacionField As Date
        
        Private identificadorMensajeField As String
        
        Private identificadorRelacionadoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EmisorMensaje() As String
            Get
                Return Me.emisorMensajeField
            End Get
            Set
                Me.emisorMensajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NombreEmisor() As String
            Get
                Return Me.nombreEmisorField
            End Get
            Set
                Me.nombreEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ReceptorMensaje() As String
            Get
                Return Me.receptorMensajeField
            End Get
            Set
                Me.receptorMensajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaPreparacion() As Date
            Get
                Return Me.fechaPreparacionField
            End Get
            Set
                Me.fechaPreparacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraPreparacion() As Date
            Get
                Return Me.horaPreparacionField
            End Get
            Set
                Me.horaPreparacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentificadorRelacionado() As String
            Get
                Return Me.identificadorRelacionadoField
            End Get
            Set
                Me.identificadorRelacionadoField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat" & _
        "/dit/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IE110Tipo
        
        Private cabeceraField As CabeceraTipo
        
        Private cuerpoField As CuerpoTipo
        
        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As CuerpoTipo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Ie110RcV1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As IE110Tipo
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IE110Tipo)
            End Get
        End Property
    End Class
    
End Namespace
