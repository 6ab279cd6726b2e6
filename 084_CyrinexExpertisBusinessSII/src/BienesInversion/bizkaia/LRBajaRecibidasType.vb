' Holds a received-invoice cancellation: an IDFacturaRecibidaNombreBCType key plus an external
' reference, written after RegistroSii's members. Both properties are bare field wrappers, and an
' IDFactura left as Nothing drops its element instead of raising an error, so callers must set it
' themselves.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaRecibidasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaRecibidaNombreBCType
    
    Private refExternaField As String
    
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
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
