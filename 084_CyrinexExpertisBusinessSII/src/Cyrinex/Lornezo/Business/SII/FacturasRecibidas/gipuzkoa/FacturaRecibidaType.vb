' Carries the fields of an invoice of the recibida kind: the inherited FacturaType elements,
' followed by the breakdown, the counterparty, the accounting registration date and the deductible
' amount, in that order. Every member here is optional to the serializer, which omits each one
' that is Nothing. No Specified flags are involved. The date and the amount are plain strings, so
' no parsing or range check takes place in this type.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace Global.Cyrinex.Lornezo.Business.SII.FacturasRecibidas.gipuzkoa
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class FacturaRecibidaType
        Inherits FacturaType

        ''' <summary>
        ''' Unlike FacturaExpedidaType, the breakdown here is a single typed member with no choice
        ''' between element forms.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The date is kept as text and written unchanged. Whatever format the caller supplies is
        ''' what appears in the XML.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' Same rule for the amount: the caller must provide the final formatted value, because an
        ''' empty string writes an empty element while Nothing writes none.
        ''' </summary>
        Private cuotaDeducibleField As String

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
    End Class
End Namespace
