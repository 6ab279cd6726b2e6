' Holds the data for removing an insurance operation record in a shape the XML serializer can
' write. The serializer places Contraparte and then ClaveOperacion as elements inside the schema
' namespace set on the class, in the order the properties are declared.
Option Compare Text

Imports System.Xml.Serialization


Namespace InmueblesAdicionales.gipuzkoa
    ''' <summary>
    ''' Removal of an insurance operation record. It carries no invoice identifier. Contraparte and
    ''' ClaveOperacion are its only fields, the same pair that opens LROperacionesSegurosType.
    ''' </summary>
    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Backing field; if it is left Nothing, the serializer writes no Contraparte element.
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
        ''' Declared after Contraparte, so its element follows that one in the output; swapping the
        ''' two properties swaps the element order.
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
