Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
''' <summary>
''' Travel-agency deletion carries only Contraparte, the single member it shares with
''' LRAgenciasViajesType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaAgenciasViajesType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Backing store for Contraparte. While it is Nothing, XmlSerializer writes no Contraparte
    ''' element at all.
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
