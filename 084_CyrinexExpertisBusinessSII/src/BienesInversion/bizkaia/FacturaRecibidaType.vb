' Extends FacturaType with the received-invoice data: a breakdown, a counterpart, an
' accounting-registration date and a deductible quota. The XmlSerializer writes the inherited
' FacturaType members first and then these four in declaration order, and LRFacturasRecibidasType
' holds an instance in its FacturaRecibida property.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class FacturaRecibidaType
    Inherits FacturaType
    
    Private desgloseFacturaField As DesgloseFacturaRecibidasType
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' FechaRegContable and CuotaDeducible are Strings, so dates and amounts are sent exactly as
    ''' the caller typed them, with no number or date formatting; for example, a decimal separator
    ''' chosen by the caller reaches the XML unchanged.
    ''' </summary>
    Private fechaRegContableField As String
    
    Private cuotaDeducibleField As String
    
    Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
            Return Me.desgloseFacturaField
        End Get
        Set
            Me.desgloseFacturaField = value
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
    
    Public Property FechaRegContable() As String
        Get
            Return Me.fechaRegContableField
        End Get
        Set
            Me.fechaRegContableField = value
        End Set
    End Property
    
    Public Property CuotaDeducible() As String
        Get
            Return Me.cuotaDeducibleField
        End Get
        Set
            Me.cuotaDeducibleField = value
        End Set
    End Property
End Class
End Namespace
