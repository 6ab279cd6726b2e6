' Submission classes for cash-collection records. SuministroLRCobrosMetalico is an anonymous type
' that extends SuministroInformacion and carries an array of LRCobrosMetalicoType entries. Each
' entry extends RegistroSii and adds a counterparty, a total amount and a succeeded entity.
' XmlSerializer writes base-class members before derived ones, so the inherited parts come first
' in each element.
Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.bizkaia

    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class SuministroLRCobrosMetalico

        Inherits SuministroInformacion

        ''' <summary>
        ''' The XmlElement attribute flattens the array into repeated RegistroLRCobrosMetalico
        ''' elements with no wrapper: three entries give three sibling elements, while Nothing or an
        ''' empty array writes none. On reading, the serializer builds a new array from the elements
        ''' it finds.
        ''' </summary>
        Private f_RegistroLRCobrosMetalico() As LRCobrosMetalicoType

#Region " Propiedades Públicas "

        <System.Xml.Serialization.XmlElementAttribute("RegistroLRCobrosMetalico")> _
        Public Property RegistroLRCobrosMetalico() As LRCobrosMetalicoType()
            Get
                Return Me.f_RegistroLRCobrosMetalico
            End Get
            Set(ByVal value As LRCobrosMetalicoType())
                Me.f_RegistroLRCobrosMetalico = Value
            End Set
        End Property

#End Region
    End Class

    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Partial Public Class LRCobrosMetalicoType

        Inherits RegistroSii

        ''' <summary>
        ''' These mirror the counterparty, amount and succeeded-entity members of
        ''' RespuestaOperacionesSegurosType1, without ClaveOperacion. The amount is text written as
        ''' set, and a member left Nothing is omitted from the XML.
        ''' </summary>
        Private m_Contraparte As PersonaFisicaJuridicaType
        Private m_ImporteTotal As String
        Private m_EntidadSucedida As PersonaFisicaJuridicaUnicaESType

#Region " Propiedades Públicas "

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.m_Contraparte
            End Get
            Set(ByVal Value As PersonaFisicaJuridicaType)
                Me.m_Contraparte = Value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.m_ImporteTotal
            End Get
            Set(ByVal Value As String)
                Me.m_ImporteTotal = Value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.m_EntidadSucedida
            End Get
            Set(ByVal Value As PersonaFisicaJuridicaUnicaESType)
                Me.m_EntidadSucedida = Value
            End Set
        End Property

#End Region

    End Class

End Namespace
