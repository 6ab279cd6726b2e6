' Describes one ordinary VAT line of a received invoice, as held in
' DesgloseFacturaRecibidasType.DesgloseIVA. It has the same rate, base, quota and surcharge
' members as DetalleIVARecibida2Type, plus two compensation values for the REAGYP regime: a
' percentage and an amount. Each property passes straight through to its own field, so no member
' depends on another at run time.
Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Partial Public Class DetalleIVARecibidaType

    ''' <summary>
    ''' Values are text copied into the XML unchanged, and derived amounts are not computed here.
    ''' For example, a caller sending base 100.00 at rate 21.00 has to supply the quota 21.00
    ''' itself.
    ''' </summary>
    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaSoportadaField As String

    Private tipoRecargoEquivalenciaField As String

    Private cuotaRecargoEquivalenciaField As String

    ''' <summary>
    ''' Optional like the other members: a Nothing value drops the element.
    ''' </summary>
    Private porcentCompensacionREAGYPField As String

    ''' <summary>
    ''' Stored independently of the percentage; nothing here links the two values.
    ''' </summary>
    Private importeCompensacionREAGYPField As String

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

    Public Property PorcentCompensacionREAGYP() As String
        Get
            Return Me.porcentCompensacionREAGYPField
        End Get
        Set(ByVal value As String)
            Me.porcentCompensacionREAGYPField = value
        End Set
    End Property

    Public Property ImporteCompensacionREAGYP() As String
        Get
            Return Me.importeCompensacionREAGYPField
        End Get
        Set(ByVal value As String)
            Me.importeCompensacionREAGYPField = value
        End Set
    End Property

End Class
End Namespace
