' Models one LRCobrosMetalico record with a counterpart, a total amount and EntidadSucedida after
' the RegistroSii members. Its shape matches LRAgenciasViajesType and differs only in its XML type
' name.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRCobrosMetalicoType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Counterpart; LRBajaCobrosMetalicoType uses the same type for the same element.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Total amount as text. The serializer emits the string unchanged, so any number formatting
    ''' must be done before setting it.
    ''' </summary>
    Private importeTotalField As String
    
    ''' <summary>
    ''' EntidadSucedida, written last because it is declared last.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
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
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set
            Me.importeTotalField = value
        End Set
    End Property
    
    '''<remarks/>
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
