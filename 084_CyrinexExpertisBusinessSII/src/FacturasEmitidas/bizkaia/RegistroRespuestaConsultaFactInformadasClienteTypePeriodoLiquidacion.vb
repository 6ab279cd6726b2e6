' Holds the settlement period of one customer-side reply record: the year as text and a period
' code of TipoPeriodoType. AnonymousType on the class tells XmlSerializer that this type has no
' schema name of its own and appears only nested inside the record's PeriodoLiquidacion element.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.SepaSrv.Presentaciones.Emision


Namespace FacturasEmitidas.bizkaia
    ''' <summary>
    ''' Settlement period of a row, declared inline in the schema. Ejercicio is kept as text and is
    ''' neither parsed nor range-checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion

        ''' <summary>
        ''' A year arrives as text, so 2017 is stored as "2017". Convert it before comparing
        ''' numerically, because string ordering would put "999" after "2017".
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

End Namespace
