' Declares record classes in the SuministroLR schema namespace. Each derives from RegistroSii, so
' it inherits the PeriodoLiquidacion element and can be serialized wherever a RegistroSii is
' expected, because the base class names all four in its XmlInclude list. There are two pairs: an
' OperacionIntracomunitaria record with its Baja counterpart, and an OperacionesSeguros record
' with its Baja counterpart. In each pair, the Baja class carries a subset of the full record's
' members; the intra-community Baja class also adds a RefExterna text.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic

Namespace FacturasEmitidas.araba
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' Same IDFacturaComunitariaType as LROperacionIntracomunitariaType.IDFactura, so one
        ''' identifier object can be assigned to both classes.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Free-text reference written after IDFactura. When Nothing, no RefExterna element is
        ''' produced.
        ''' </summary>
        Private refExternaField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Partial Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' With PeriodoLiquidacion written first, the children follow in the order IDFactura,
        ''' Contraparte, OperacionIntracomunitaria.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Full party data as PersonaFisicaJuridicaType. The Baja counterpart of this record has no
        ''' Contraparte member at all.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Partial Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Contraparte and ClaveOperacion repeat the first two members of LROperacionesSegurosType
        ''' with the same types. The Baja and full records therefore open with the same child
        ''' elements after PeriodoLiquidacion.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Partial Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Amount kept as text and written verbatim. No decimal conversion happens here, so the
        ''' caller chooses the number format.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Optional. If left Nothing, no EntidadSucedida element is written, and it is the last
        ''' child when present.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
End Namespace
