' Defines a ConsultaLR query filter keyed by counterpart, submission-date range and
' modified-payment flag, plus the anonymous class used as its pagination key. The caller fills the
' filter, optionally attaches a key instance, and gives it to XmlSerializer. The filter is written
' with its inherited PeriodoLiquidacion and the key nested as a ClavePaginacion child. The
' filter's counterpart is declared as ContraparteConsultaType, but the key's counterpart is
' declared as PersonaFisicaJuridicaType, so the two are filled separately.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
    ''' <summary>
    ''' Clase de espera para almacenar, por separado, los datos del registro de consulta y la clave de paginación
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' While False, CobroModificado is left out of the XML even if a value was assigned.
        ''' Reading XML turns it True only when the element appears.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Holds the nested key object. Nothing drops the ClavePaginacion element, and an assigned
        ''' but empty object writes an empty one.
        ''' </summary>
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.cobroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore hides the flag itself. XmlSerializer pairs it with CobroModificado through the
        ''' Specified suffix, so the two names must stay matched.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
        ''' <summary>
        ''' Only member of the key. Its type matches the counterpart used on invoices rather than
        ''' the filter's ContraparteConsultaType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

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
