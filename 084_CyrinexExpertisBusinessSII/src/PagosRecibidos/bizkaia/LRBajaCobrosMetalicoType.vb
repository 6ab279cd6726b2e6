' Models one LRBajaCobrosMetalico record, which adds only the counterpart to the RegistroSii
' members. Unlike LRCobrosMetalicoType, it carries no ImporteTotal or EntidadSucedida.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaCobrosMetalicoType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Counterpart, identified with the same PersonaFisicaJuridicaType used by the other record
    ''' types here.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
End Class
End Namespace
