''' <summary>
''' Holds the figures for a VAT closing of one fiscal year: the input VAT total (soportado), the
''' output VAT total (repercutido), and their ledger balances in accounting and tax-year variants.
''' Each property setter stores its value and immediately recomputes the related Diferencia fields
''' from whatever the partner values hold at that moment. The differences are therefore snapshots,
''' so the order in which properties are set matters. Being Serializable, an instance can be passed
''' whole between layers.
''' </summary>
<Serializable()> _
Public Class CierreIVAInfo

    Public IDEjercicio As String
    Public IDEjercicioTributario As String
    Public FechaHastaIVA As Date
    Public SoloEjercicioIndicado As Boolean

    Private mIvaSoportado As Double
    Public Property IvaSoportado() As Double
        Get
            Return mIvaSoportado
        End Get
        Set(ByVal Value As Double)
            mIvaSoportado = Value
            ' Recomputed by both VAT setters; for example, soportado 1200 and repercutido 2000
            ' gives -800, while on a new instance the unset side counts as 0.
            Me.DiferenciaIVA = mIvaSoportado - mIvaRepercutido
        End Set
    End Property

    Public SumaIvaIntrastat As Double
    Public SumaIvaSinRepercutir As Double

    Private mIvaRepercutido As Double
    Public Property IvaRepercutido() As Double
        Get
            Return mIvaRepercutido
        End Get
        Set(ByVal Value As Double)
            mIvaRepercutido = Value
            Me.DiferenciaIVA = mIvaSoportado - mIvaRepercutido
        End Set
    End Property

    Public DiferenciaIVA As Double
    Public DiferenciaIVATributario As Double

    ''' <summary>
    ''' This backing field is public, so writing it directly skips the recalculations done in the
    ''' SaldoSoportado setter.
    ''' </summary>
    Public mSaldoSoportado As Double

    Public Property SaldoSoportado() As Double
        Get
            Return mSaldoSoportado
        End Get
        Set(ByVal Value As Double)
            mSaldoSoportado = Value
            Me.DiferenciaSaldo = mSaldoSoportado - mSaldoRepercutido
            ' Only this setter refreshes DiferenciaSoportado, so IvaSoportado must be set before
            ' SaldoSoportado or this value stays stale.
            Me.DiferenciaSoportado = mSaldoSoportado - mIvaSoportado
        End Set
    End Property

    Public mSaldoRepercutido As Double

    Public Property SaldoRepercutido() As Double
        Get
            Return mSaldoRepercutido
        End Get
        Set(ByVal Value As Double)
            mSaldoRepercutido = Value
            Me.DiferenciaSaldo = mSaldoSoportado - mSaldoRepercutido
            ' Only this setter refreshes DiferenciaRepercutido, so IvaRepercutido must be set
            ' first for it to be current.
            Me.DiferenciaRepercutido = mSaldoRepercutido - mIvaRepercutido
        End Set
    End Property
    Public mSaldoSoportadoTributario As Double
    Public Property SaldoSoportadoTributario() As Double
        Get
            Return mSaldoSoportadoTributario
        End Get
        Set(ByVal Value As Double)
            mSaldoSoportadoTributario = Value
            Me.DiferenciaSaldoTributario = mSaldoSoportadoTributario - mSaldoRepercutidoTributario
            ' The tax-year input difference is measured against IvaSoportado, the same VAT total
            ' used by the accounting variant, and only this setter refreshes it.
            Me.DiferenciaSoportadoTributario = mSaldoSoportadoTributario - mIvaSoportado
        End Set
    End Property

    Public mSaldoRepercutidoTributario As Double

    Public Property SaldoRepercutidoTributario() As Double
        Get
            Return mSaldoRepercutidoTributario
        End Get
        Set(ByVal Value As Double)
            mSaldoRepercutidoTributario = Value
            Me.DiferenciaSaldoTributario = mSaldoSoportadoTributario - mSaldoRepercutidoTributario
            Me.DiferenciaRepercutidoTributario = mSaldoRepercutidoTributario - mIvaRepercutido
        End Set
    End Property


    Public DiferenciaSaldo As Double
    Public DiferenciaSoportado As Double
    Public DiferenciaRepercutido As Double

    Public DiferenciaSaldoTributario As Double
    Public DiferenciaSoportadoTributario As Double
    Public DiferenciaRepercutidoTributario As Double
End Class
