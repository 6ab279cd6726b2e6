' Adds a received invoice filter to the inherited query information, for a request serialized
' under the query namespace. The property reads and writes its backing field directly, with no
' validation or default value. The request carries whatever filter object is set when
' serialization runs.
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
    Partial Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Received invoice query in the ConsultaLR namespace. FiltroConsulta follows the base
        ''' class members. Null omits the filter.
        ''' </summary>
        Private filtroConsultaField As LRFiltroRecibidasType

        ''' <summary>
        ''' No copy is taken, so changing the assigned filter later alters the serialized query.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroRecibidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

End Namespace
