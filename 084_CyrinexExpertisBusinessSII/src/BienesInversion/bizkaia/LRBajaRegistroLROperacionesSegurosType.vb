' Describes the cancellation of an insurance-operations record by counterpart and operation key,
' which are appended to RegistroSii's members in that element order.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaRegistroLROperacionesSegurosType
    Inherits RegistroSii
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' This type shares Contraparte and ClaveOperacion with LROperacionesSegurosType but carries
    ''' neither ImporteTotal nor EntidadSucedida.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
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
