' Extends FacturaRespuestaType with the received-invoice fields of a query response: the VAT
' breakdown, the counterparty, an accounting-registration date, a deductible amount and a payments
' block. RegistroRespuestaConsultaRecibidasType holds one instance in DatosFacturaRecibida, so
' deserializing a response builds this object, its nested breakdown and its counterparty in a
' single pass.
Option Compare Text

Imports System.Xml.Serialization
Imports System.ComponentModel


Namespace OpIntracomunitarias.araba
    
    ''' <summary>
    ''' XmlSerializer handles the inherited FacturaRespuestaType members before the ones declared
    ''' here. In the XML, the base elements therefore come first, followed by DesgloseFactura
    ''' through Pagos.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType
        
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private fechaRegContableField As String
        
        ''' <summary>
        ''' The amount is kept as text and is not derived from DesgloseFactura, so any check against
        ''' the sum of the breakdown lines must be done by the caller.
        ''' </summary>
        Private cuotaDeducibleField As String
        
        ''' <summary>
        ''' The payments block is a nested FacturaARType. It is omitted from the XML when Nothing,
        ''' and it stays Nothing after reading a response without it.
        ''' </summary>
        Private pagosField As FacturaARType
        
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property
        
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property
        
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property
    End Class
    
End Namespace
