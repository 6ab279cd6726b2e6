' Defines the query requests sent to the Bizkaia SII service, with one class for each record book:
' travel agencies, cash collections, intra-community operations, capital goods, issued invoices
' and received invoices. Each class inherits the shared ConsultaInformacion fields and holds one
' typed filter. A caller fills the base fields and FiltroConsulta, then passes the object to
' XmlSerializer, which writes the base elements before the filter. The classes share no state, and
' each instance keeps only its own filter reference.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias.bizkaia


''' <summary>
''' Each query class here only adds FiltroConsulta after the ConsultaInformacion base elements. That
''' element is qualified with this class's ConsultaLR.xsd namespace, so changing the namespace
''' breaks the request.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaAgenciasViajesType
    Inherits ConsultaInformacion
    
    ''' <summary>
    ''' Nothing omits the FiltroConsulta element entirely.
    ''' </summary>
    Private filtroConsultaField As LRFiltroAgenciasViajesType
    
    ''' <summary>
    ''' No XmlElement attribute is applied here, so the serializer names the element after this
    ''' property. Renaming the property renames the XML element that the request carries.
    ''' </summary>
    Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
        Get
            ' Returns the stored reference itself, so edits made through it appear the next time
            ' the request is serialized.
            Return Me.filtroConsultaField
        End Get
        Set
			' Accepts any value, including Nothing, without checks. The members of the filter
			' object alone decide what is written inside the element.
			Me.filtroConsultaField = value
        End Set
    End Property
End Class

''' <summary>
''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroCobrosMetalicoType as filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaCobrosMetalicoType
    Inherits ConsultaInformacion
    
    Private filtroConsultaField As LRFiltroCobrosMetalicoType
    
    ''' <summary>
    ''' The element name again comes from the property name. The filter type limits which criteria a
    ''' cash-collection query can send.
    ''' </summary>
    Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
        Get
            Return Me.filtroConsultaField
        End Get
        Set
			' For example, a request with only the base fields filled and this left at Nothing
			' serializes to just the ConsultaInformacion elements.
			Me.filtroConsultaField = value
        End Set
    End Property
End Class

''' <summary>
''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroDetOperIntracomunitariasType as filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaDetOperIntracomunitariasType
    Inherits ConsultaInformacion
    
    Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType
    
    ''' <summary>
    ''' Assigning a different filter type here would change the child elements written under
    ''' FiltroConsulta for intra-community operation queries.
    ''' </summary>
    Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
        Get
            Return Me.filtroConsultaField
        End Get
        Set
			Me.filtroConsultaField = value
        End Set
    End Property
End Class

''' <summary>
''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroBienInversionType as filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaBienesInversionType
    Inherits ConsultaInformacion
    
    Private filtroConsultaField As LRFiltroBienInversionType
    
    ''' <summary>
    ''' The capital-goods filter type uses the singular LRFiltroBienInversionType name while the
    ''' class uses the plural, and both names must stay as they are for the existing callers to
    ''' compile.
    ''' </summary>
    Public Property FiltroConsulta() As LRFiltroBienInversionType
        Get
            Return Me.filtroConsultaField
        End Get
        Set
			Me.filtroConsultaField = value
        End Set
    End Property
End Class

''' <summary>
''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroEmitidasType as filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaEmitidasType
    Inherits ConsultaInformacion
    
    Private filtroConsultaField As LRFiltroEmitidasType
    
    ''' <summary>
    ''' The issued-invoice filter type decides which criteria this query can carry.
    ''' </summary>
    Public Property FiltroConsulta() As LRFiltroEmitidasType
        Get
            Return Me.filtroConsultaField
        End Get
        Set
			Me.filtroConsultaField = value
        End Set
    End Property
End Class

''' <summary>
''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroRecibidasType as filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaRecibidasType
    Inherits ConsultaInformacion
    
    Private filtroConsultaField As LRFiltroRecibidasType
    
    ''' <summary>
    ''' The received-invoice filter type decides which criteria this query can carry.
    ''' </summary>
    Public Property FiltroConsulta() As LRFiltroRecibidasType
        Get
            Return Me.filtroConsultaField
        End Get
        Set
			' Stores the reference as given, so one filter object assigned to two requests is
			' shared by both of them.
			Me.filtroConsultaField = value
        End Set
    End Property
End Class

End Namespace
