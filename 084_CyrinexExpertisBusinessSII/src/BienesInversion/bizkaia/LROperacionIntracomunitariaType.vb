' An intra-community operation record for the SuministroLR schema: an invoice key, a counterpart
' and operation data, written after RegistroSii's members in declaration order. Each property only
' stores its field, and a value left as Nothing drops its element.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LROperacionIntracomunitariaType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Uses IDFacturaComunitariaType, the same key type that LRBajaBienesInversionType holds and
    ''' that LRFiltroDetOperIntracomunitariasType uses as its pagination key, so one key instance
    ''' can be assigned to all three.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private operacionIntracomunitariaField As OperacionIntracomunitariaType
    
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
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
