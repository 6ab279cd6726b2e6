' Pairs an identifier of type IDFacturaRecibidaType with a FacturaRecibidaType body, on top of
' what RegistroSii supplies, in the SuministroLR namespace. Both are plain stores. The serializer
' writes IDFactura before FacturaRecibida and omits either one when it is Nothing.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion
Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Diagnostics.DebuggerStepThrough(),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.ComponentModel.DesignerCategory("code")>
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' This type differs from the IDFacturaRecibidaNombreBCType key used by
        ''' LRBajaRecibidasType, so an identifier object cannot be moved between the two records
        ''' without conversion.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private facturaRecibidaField As FacturaRecibidaType

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(value As FacturaRecibidaType)
                Me.facturaRecibidaField = value
            End Set
        End Property

    End Class
End Namespace
