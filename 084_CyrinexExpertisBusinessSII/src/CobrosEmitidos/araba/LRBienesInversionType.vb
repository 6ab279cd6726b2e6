' Pairs an invoice identifier of type IDFacturaComunitariaType with one BienDeInversionType detail
' object, on top of what RegistroSii supplies, in the SuministroLR namespace. Both properties are
' plain stores, so the caller builds both objects. The serializer then writes them in declaration
' order, IDFactura first.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion
Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class LRBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' A single object, not an array, so each record carries exactly one detail despite the
        ''' plural property name.
        ''' </summary>
        Private bienesInversionField As BienDeInversionType

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set(value As BienDeInversionType)
                Me.bienesInversionField = value
            End Set
        End Property
    End Class
End Namespace
