' Defines LROperacionesSegurosType, a RegistroSii subclass in the SuministroLR.xsd namespace whose
' elements are Contraparte, ClaveOperacion, ImporteTotal and EntidadSucedida, in that order. It
' has the same shape as LRAgenciasViajesType and LRCobrosMetalicoType, with ClaveOperacion
' inserted second. Like those classes, it only stores values for XmlSerializer.
Option Compare Text

Imports System.Xml.Serialization


Namespace InmueblesAdicionales.gipuzkoa
    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' ClaveOperacion has no Specified flag. If ClaveOperacionType is a value type, its element
        ''' is therefore always written, even when it holds the default value.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' The amount is held as text and written unchanged.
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
