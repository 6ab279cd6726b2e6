' Settlement period of a client-informed record, holding a year as text and a period value of
' TipoPeriodoType. AnonymousType is True, so the class stands for an inline schema type under
' PeriodoLiquidacion rather than a named one.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
    
    ''' <summary>
    ''' The year is not parsed, so no range check applies to it.
    ''' </summary>
    Private ejercicioField As String
    
    Private periodoField As TipoPeriodoType
    
    '''<remarks/>
    Public Property Ejercicio() As String
        Get
            Return Me.ejercicioField
        End Get
        Set
            Me.ejercicioField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Periodo() As TipoPeriodoType
        Get
            Return Me.periodoField
        End Get
        Set
            Me.periodoField = value
        End Set
    End Property
End Class
End Namespace
