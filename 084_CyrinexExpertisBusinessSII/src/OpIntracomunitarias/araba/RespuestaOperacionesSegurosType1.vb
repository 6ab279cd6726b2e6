' Holds the data of one OperacionesSeguros query result: the counterparty, a ClaveOperacionType
' key, a total amount and an optional EntidadSucedida. It matches RespuestaCobrosMetalicoType
' apart from the added ClaveOperacion member.
Option Compare Text

Imports System.Xml.Serialization
Imports System.ComponentModel


Namespace OpIntracomunitarias.araba
    
    ''' <summary>
    ''' TypeName fixes the XML type as RespuestaOperacionesSegurosType. The class can therefore be
    ''' renamed on the .NET side without changing the XML it maps to, as long as this attribute
    ''' stays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaOperacionesSegurosType1
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' The amount stays text, and no total is computed from the other members here.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' EntidadSucedida is written only when set. Reading a response without it leaves this
        ''' Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
        
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
End Namespace
