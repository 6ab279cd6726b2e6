' Extends FacturaType with the breakdown, counterparty, accounting registration date and
' deductible amount of a received invoice, for serialization in the SuministroInformacion
' namespace. The serializer writes the FacturaType members first and then these four in the order
' they are declared, so moving a property changes the element order. Each accessor only stores or
' returns its field.
Option Compare Text
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Namespace FacturasEmitidas
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class FacturaRecibidaType
        Inherits FacturaType

        ''' <summary>
        ''' If this is left as Nothing, the DesgloseFactura element is dropped from the output
        ''' instead of being emitted empty; the same applies to Contraparte.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The date is stored as text, so it reaches the XML exactly as set, with no format check
        ''' here.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' The amount is also text, so number formatting is up to the caller: "21.00" and a
        ''' culture-formatted "21,00" are both written unchanged.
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
