' Carries a cancellation identified by an intra-community invoice key and an optional external
' reference. Both are plain properties over private fields, with no validation or shared state.
' XmlSerializer writes them as elements in declaration order, IDFactura before RefExterna.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
''' <summary>
''' Cancellation of an intra-community operation, keyed by its IDFacturaComunitariaType identifier.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaOperacionIntracomunitariaType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaComunitariaType
    
    Private refExternaField As String
    
    ''' <summary>
    ''' Nothing is not rejected here, and the serializer then drops the key element from the output.
    ''' </summary>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Omitted when Nothing, so it can stay unset.
    ''' </summary>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set
            Me.refExternaField = value
        End Set
    End Property
End Class
End Namespace
