' Identifies an entry by an IDFacturaRecibidaNombreBCType key plus an external reference, on top
' of what RegistroSii supplies, in the SuministroLR namespace. LRFacturasRecibidasType uses
' IDFacturaRecibidaType together with a full FacturaRecibida; this type carries no invoice body.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Diagnostics.DebuggerStepThrough(),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.ComponentModel.DesignerCategory("code")>
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Uses the same key type as ClavePaginacion in LRFiltroRecibidasType and IDFactura in
        ''' RespuestaConsultaFacturaPagosType, so values can be assigned between them directly.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class
End Namespace
