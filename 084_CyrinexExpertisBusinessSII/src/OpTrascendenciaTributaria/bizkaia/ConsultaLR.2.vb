' Two query request shapes, each extending ConsultaInformacion with a single FiltroConsulta
' property whose filter class differs between them. XmlSerializer binds both to the ConsultaLR
' schema namespace and writes the inherited members first, then the FiltroConsulta element.
Option Compare Text
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaEmitidasType
    Inherits ConsultaInformacion
    
    ''' <summary>
    ''' Starts as Nothing. The setter stores whatever it is given without checks, so an unset filter
    ''' is simply not written when serialized.
    ''' </summary>
    Private filtroConsultaField As LRFiltroEmitidasType
    
    Public Property FiltroConsulta() As LRFiltroEmitidasType
        Get
            Return Me.filtroConsultaField
        End Get
        Set
            Me.filtroConsultaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaRecibidasType
    Inherits ConsultaInformacion
    
    ''' <summary>
    ''' Uses the same element name as in LRConsultaEmitidasType but holds LRFiltroRecibidasType, so
    ''' each class needs a filter object of its own type.
    ''' </summary>
    Private filtroConsultaField As LRFiltroRecibidasType
    
    Public Property FiltroConsulta() As LRFiltroRecibidasType
        Get
            Return Me.filtroConsultaField
        End Get
        Set
            Me.filtroConsultaField = value
        End Set
    End Property
End Class

End Namespace
