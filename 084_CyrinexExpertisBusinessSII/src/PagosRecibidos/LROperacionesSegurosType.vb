' Record type that extends RegistroSii with a counterparty, an operation key, a total amount kept
' as text and an optional successor entity. It has the same members as LRCobrosMetalicoType plus
' ClaveOperacion. XmlSerializer writes the inherited elements and then these four in declaration
' order, skipping references that are Nothing.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LROperacionesSegurosType

        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Declared between Contraparte and ImporteTotal, which fixes where its element appears in
        ''' the serialized sequence.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Stored and written as the exact text given, with no numeric parsing, so "100.00" and
        ''' "100" produce different XML.
        ''' </summary>
        Private importeTotalField As String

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
