' Filter criteria serialized under ConsultaLR.xsd. Because LRFiltroAgenciasViajesType inherits
' RegistroSii, its PeriodoLiquidacion element is written first, followed by Contraparte,
' FechaPresentacion, RegistroModificado and ClavePaginacion in declaration order.
' RegistroModificado is written only when RegistroModificadoSpecified allows it. ClavePaginacion
' uses a nested anonymous type that carries a PersonaFisicaJuridicaType counterparty.
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.bizkaia

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Serializer flag for RegistroModificado: the element is written only while this is True,
        ''' and reading sets it True when the element is present. Assigning RegistroModificado alone
        ''' leaves the flag False, so the value is dropped from the XML until a caller also sets
        ''' RegistroModificadoSpecified.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' AnonymousType:=True gives ClavePaginacion an inline schema type rather than a named one,
        ''' and a Nothing value omits the element entirely.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' This is the only member of the ClavePaginacion element, so a non-Nothing ClavePaginacion
        ''' whose Contraparte is Nothing serializes as an empty ClavePaginacion element.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class
End Namespace
