' An insurance-operations record: a counterpart, an operation key, a total amount and a succeeded
' entity, after RegistroSii's members. It shares Contraparte and ClaveOperacion with
' LRBajaRegistroLROperacionesSegurosType, and ImporteTotal and EntidadSucedida with
' LRAgenciasViajesType. The properties are plain field wrappers serialized in declaration order.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LROperacionesSegurosType
    Inherits RegistroSii
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private claveOperacionField As ClaveOperacionType
    
    ''' <summary>
    ''' Stored as a String, so the amount keeps whatever decimal separator and precision the caller
    ''' used; for example, "250,5" goes out as "250,5", not as 250.50.
    ''' </summary>
    Private importeTotalField As String
    
    ''' <summary>
    ''' An EntidadSucedida left as Nothing drops the element entirely.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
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
    
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set
            Me.importeTotalField = value
        End Set
    End Property
    
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set
            Me.entidadSucedidaField = value
        End Set
    End Property
End Class
End Namespace
