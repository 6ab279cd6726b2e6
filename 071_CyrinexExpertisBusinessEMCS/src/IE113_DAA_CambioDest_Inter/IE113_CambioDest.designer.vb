Option Compare Text
#Region "Referencias"
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols

#End Region


Namespace IE113_DAA_CambioDest_Inter


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Public Class DocumentoTipo
    
    Private arcField As String
    
    Private arcSecuenciaField As String
    
    Public Property Arc() As String
        Get
            Return Me.arcField
        End Get
        Set
            Me.arcField = value
        End Set
    End Property
    
    Public Property ArcSecuencia() As String
        Get
            Return Me.arcSecuenciaField
        End Get
        Set
            Me.arcSecuenciaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Public Class AtributosTipo
    
    Private fechaValidacionField As Date
    
    Private fechaValidacionFieldSpecified As Boolean
    
    Private horaValidacionField As Date
    
    Private horaValidacionFieldSpecified As Boolean
    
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
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FechaValidacionSpecified() As Boolean
        Get
            Return Me.fechaValidacionFieldSpecified
        End Get
        Set
            Me.fechaValidacionFieldSpecified = value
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
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property HoraValidacionSpecified() As Boolean
        Get
            Return Me.horaValidacionFieldSpecified
        End Get
        Set
            Me.horaValidacionFieldSpecified = value
        End Set
    End Property
    
    Public Property Csv() As String
        Get
            Return Me.csvField
        End Get
        Set
            Me.csvField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Public Class CambioDeDestinatarioTipo
    
    Private atributosField As AtributosTipo
    
    Private documentoField As DocumentoTipo
    
    Private nuevoDestinatarioField As NuevoDestinatarioTipo
    
    Private nuevoExportacionField As NuevoExportacionTipo
    
    Private nuevoOrganismoExentoField As NuevoOrganismoExentoTipo
    
    Private nuevoTransporteField As NuevoTransporteTipo
    
    Private nuevoOrganizadorTransporteField As NuevoOrganizadorTransporteTipo
    
    Private nuevoDetallesTransporteField() As NuevoDetallesTransporteTipo
    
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
    
    Public Property NuevoDestinatario() As NuevoDestinatarioTipo
        Get
            Return Me.nuevoDestinatarioField
        End Get
        Set
            Me.nuevoDestinatarioField = value
        End Set
    End Property
    
    Public Property NuevoExportacion() As NuevoExportacionTipo
        Get
            Return Me.nuevoExportacionField
        End Get
        Set
            Me.nuevoExportacionField = value
        End Set
    End Property
    
    Public Property NuevoOrganismoExento() As NuevoOrganismoExentoTipo
        Get
            Return Me.nuevoOrganismoExentoField
        End Get
        Set
            Me.nuevoOrganismoExentoField = value
        End Set
    End Property
    
    Public Property NuevoTransporte() As NuevoTransporteTipo
        Get
            Return Me.nuevoTransporteField
        End Get
        Set
            Me.nuevoTransporteField = value
        End Set
    End Property
    
    Public Property NuevoOrganizadorTransporte() As NuevoOrganizadorTransporteTipo
        Get
            Return Me.nuevoOrganizadorTransporteField
        End Get
        Set
            Me.nuevoOrganizadorTransporteField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("NuevoDetallesTransporte")>  _
    Public Property NuevoDetallesTransporte() As NuevoDetallesTransporteTipo()
        Get
            Return Me.nuevoDetallesTransporteField
        End Get
        Set
            Me.nuevoDetallesTransporteField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
Public Class CuerpoTipo
    
    Private cambioDeDestinatarioField As CambioDeDestinatarioTipo
    
    Public Property CambioDeDestinatario() As CambioDeDestinatarioTipo
        Get
            Return Me.cambioDeDestinatarioField
        End Get
        Set
            Me.cambioDeDestinatarioField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Ie113V1CompletedEventArgs
            Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(results() As Object, exception As System.Exception, cancelled As Boolean, userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As IE113Tipo1
        Get  
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),IE113Tipo1)
        End Get
    End Property
    
    Public ReadOnly Property IE104() As IE104Tipo
        Get  
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),IE104Tipo)
        End Get
    End Property
    
End Class
End Namespace
