' Describes one register entry with a counterparty, a total amount and an EntidadSucedida party,
' on top of the members inherited from RegistroSii. XmlSerializer writes the inherited members
' first, then these three, under the SuministroLR schema namespace. LRCobrosMetalicoType has
' exactly the same three members.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.SII.Entidades

Namespace InmueblesAdicionales


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/f" & _
        "act/ws/SuministroLR.xsd")> _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Held as text, so the serializer writes the amount exactly as set. Number formatting,
        ''' including the decimal separator, is the caller's responsibility.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Can stay Nothing, in which case no EntidadSucedida element is emitted.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = Value
            End Set
        End Property
    End Class
End Namespace
