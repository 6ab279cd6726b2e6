' Adds a cash collection filter to the inherited query information, for a request serialized in
' the query namespace. The property forwards straight to its backing field without validation or
' defaults. What goes out is the filter object held at serialization time.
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
    Partial Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Cash collection query in the ConsultaLR namespace. The filter is written after the base
        ''' class members. Null leaves FiltroConsulta out.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        ''' <summary>
        ''' Assigning keeps the caller's instance, so mutating it afterwards changes what the query
        ''' sends.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

End Namespace
