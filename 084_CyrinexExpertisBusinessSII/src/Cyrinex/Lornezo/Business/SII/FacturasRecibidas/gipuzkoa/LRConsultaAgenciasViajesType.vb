' Extends the inherited query information with a travel agency filter, for a request written in
' the query namespace. The filter property is a plain get and set over its field. Nothing here
' validates it or supplies a default. The serializer writes whatever filter object the caller last
' assigned.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace Global.Cyrinex.Lornezo.Business.SII.FacturasRecibidas.gipuzkoa
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Travel agency query, in the ConsultaLR namespace. FiltroConsulta follows the base class
        ''' members, and a null filter writes no element.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType

        ''' <summary>
        ''' The reference is stored as given, so later changes to the filter object show up in the
        ''' serialized request.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

End Namespace
