' Models one LRBajaRegistroLROperacionesSeguros record: a counterpart and an operation key after
' the RegistroSii members. It mirrors the first two properties of LROperacionesSegurosType and has
' no ImporteTotal or EntidadSucedida.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaRegistroLROperacionesSegurosType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Counterpart of the record, of the same type as in LROperacionesSegurosType.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' ClaveOperacionType key, written after Contraparte because of declaration order.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType
    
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
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set
            Me.claveOperacionField = value
        End Set
    End Property
End Class
End Namespace
