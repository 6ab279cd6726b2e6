' Describes one reverse-charge VAT line of a received invoice, as held by
' DesgloseFacturaRecibidasType.InversionSujetoPasivo: the rate, the taxable base, the supported
' quota, and the equivalence-surcharge rate and quota. Unlike DetalleIVARecibidaType it has no
' compensation members, so these lines cannot carry them in the XML.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Partial Public Class DetalleIVARecibida2Type

    ''' <summary>
    ''' All five values are strings emitted as they are. The serializer does not format numbers and
    ''' does not check that the quota equals rate times base.
    ''' </summary>
    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaSoportadaField As String

    ''' <summary>
    ''' Surcharge members left Nothing are simply omitted, so a line without a surcharge needs no
    ''' special flag.
    ''' </summary>
    Private tipoRecargoEquivalenciaField As String

    Private cuotaRecargoEquivalenciaField As String

    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
            Me.tipoImpositivoField = value
        End Set
    End Property

    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleField = value
        End Set
    End Property

    Public Property CuotaSoportada() As String
        Get
            Return Me.cuotaSoportadaField
        End Get
        Set(ByVal value As String)
            Me.cuotaSoportadaField = value
        End Set
    End Property

    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property

    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property

End Class
End Namespace
