' Defines a pair of RegistroSii subclasses that are both keyed by an IDFacturaComunitariaType
' identifier. LRBajaOperacionIntracomunitariaType pairs that identifier with a free-text
' RefExterna, and LROperacionIntracomunitariaType pairs it with a Contraparte and an
' OperacionIntracomunitaria block. Neither class has behaviour; XmlSerializer reads and writes
' their properties as elements in the SuministroLR.xsd namespace, after the members inherited from
' RegistroSii.
Option Compare Text

Imports System.Xml.Serialization


Namespace InmueblesAdicionales.gipuzkoa
    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFactura is declared first, so the identifier element comes before RefExterna in the
        ''' output.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' The string is written verbatim. Nothing omits the element, while an empty string still
        ''' produces an empty RefExterna element.
        ''' </summary>
        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class


    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' Element order follows these fields: IDFactura, then Contraparte, then
        ''' OperacionIntracomunitaria. Reordering the properties changes the element sequence that
        ''' is written.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Any of the three members left as Nothing is simply skipped on output. Nothing in this
        ''' class checks that a record is complete before it is serialized.
        ''' </summary>
        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set(ByVal value As OperacionIntracomunitariaType)
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class


End Namespace
