' Models one LROperacionesSeguros record: a counterpart, an operation key, a total amount and
' EntidadSucedida, after the RegistroSii members. The first two match
' LRBajaRegistroLROperacionesSegurosType. The last two match LRCobrosMetalicoType and
' LRAgenciasViajesType.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LROperacionesSegurosType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Counterpart, written first among this class's own elements.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' ClaveOperacionType key, of the same type as in the Baja record.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType
    
    ''' <summary>
    ''' Amount held as a string and emitted unchanged, so formatting is up to the caller; no numeric
    ''' check is done here.
    ''' </summary>
    Private importeTotalField As String
    
    ''' <summary>
    ''' EntidadSucedida, of the same type as the query header's Titular.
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
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set
            Me.claveOperacionField = value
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
