' Two XML-bound data classes: a record pairing a client party with an invoice count, and the party
' itself, with a name and an NIF, which the record embeds through Cliente. Neither class validates
' or converts anything, so every value stays as the caller or the parsed XML gave it.
Option Compare Text

Imports Cyrinex.Expertis.Business.SepaSrv.Presentaciones.Emision
Imports System.ComponentModel

Namespace FacturasEmitidas.bizkaia
    ''' <summary>
    ''' XmlType puts this record in the RespuestaConsultaLR.xsd namespace, while the party type it
    ''' holds uses SuministroInformacion.xsd, so one serialized record mixes both namespaces.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
            System.SerializableAttribute(), _
            System.Diagnostics.DebuggerStepThroughAttribute(), _
            System.ComponentModel.DesignerCategoryAttribute("code"), _
            System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
            Public Class RegistroRespuestaConsultaFactInformadasAgrupadasClienteType

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Kept as text rather than a number, so a count such as "12" round-trips unchanged and
        ''' nothing checks that it is numeric.
        ''' </summary>
        Private numeroFacturasField As String

        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
            End Set
        End Property

        Public Property NumeroFacturas() As String
            Get
                Return Me.numeroFacturasField
            End Get
            Set(ByVal value As String)
                Me.numeroFacturasField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
            System.SerializableAttribute(), _
            System.Diagnostics.DebuggerStepThroughAttribute(), _
            System.ComponentModel.DesignerCategoryAttribute("code"), _
            System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
            Public Class PersonaFisicaJuridicaUnicaESType

        Private nombreRazonField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

End Namespace
