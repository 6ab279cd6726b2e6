' Models one LROperacionIntracomunitaria record: an invoice identifier, a counterpart and the
' operation details, written in that order after the RegistroSii members.
' LRBajaOperacionIntracomunitariaType keeps only the identifier of these and adds RefExterna.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LROperacionIntracomunitariaType
    Inherits RegistroSii
    
    ''' <summary>
    ''' IDFacturaComunitariaType, shared with the LRBaja record and the BienesInversion records.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' Counterpart, of the same type as in the LRCobrosMetalico and LROperacionesSeguros records.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' One OperacionIntracomunitariaType object holding the details, written last.
    ''' </summary>
    Private operacionIntracomunitariaField As OperacionIntracomunitariaType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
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
    Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
        Get
            Return Me.operacionIntracomunitariaField
        End Get
        Set
            Me.operacionIntracomunitariaField = value
        End Set
    End Property
End Class
End Namespace
