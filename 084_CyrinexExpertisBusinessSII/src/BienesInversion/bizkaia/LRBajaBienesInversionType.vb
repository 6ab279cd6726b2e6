' Identifies an investment-good record to cancel: the invoice key as IDFacturaComunitariaType, the
' good's identification and an external reference, all written after RegistroSii's members.
' Elements go out in declaration order, and any value left as Nothing is dropped, because the
' serializer does not check that required data is present.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaBienesInversionType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaComunitariaType
    
    Private identificacionBienField As String
    
    Private refExternaField As String
    
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' IdentificacionBien is stored as plain text; the class applies no trimming or change of case.
    ''' </summary>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set
            Me.identificacionBienField = value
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
