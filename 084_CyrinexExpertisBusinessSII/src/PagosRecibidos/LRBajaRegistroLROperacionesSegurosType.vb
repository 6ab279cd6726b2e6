' Holds one insurance-operation cancellation entry as an XML-serializable class derived from
' RegistroSii, tagged with the SuministroLR schema namespace. Contraparte and ClaveOperacion only
' store and return private fields without validation. XmlSerializer therefore emits whatever the
' caller set, Contraparte before ClaveOperacion, following declaration order.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    ''' <summary>
    ''' Cancellation of an insurance-operation record. It carries no invoice identifier: its only
    ''' members are Contraparte and ClaveOperacion, the same first two members as the submission
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaRegistroLROperacionesSegurosType

        Inherits RegistroSii

        ''' <summary>
        ''' Counterparty of the operation; if left Nothing, the serializer writes no Contraparte
        ''' element for it.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get

                Return Me.contraparteField

            End Get

            Set(ByVal value As PersonaFisicaJuridicaType)

                Me.contraparteField = value

            End Set

        End Property


        ''' <summary>
        ''' Declared after Contraparte, so its element follows Contraparte in the serialized output;
        ''' moving it would change that order.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType

            Get

                Return Me.claveOperacionField

            End Get

            Set(ByVal value As ClaveOperacionType)

                Me.claveOperacionField = value

            End Set

        End Property

    End Class
End Namespace
