''' <summary>
''' Entry-query criteria added on top of the common criteria in DataConsulta. Every property
''' starts as Nothing.
''' </summary>
<Serializable()> _
Public Class DataConsultaAsientos
    Inherits DataConsulta

    ''' <summary>
    ''' The string criteria are stored exactly as given, with no trimming or validation.
    ''' </summary>
    Private _tipoMovimiento As String
    ''' <summary>
    ''' These private fields are what the Serializable attribute captures, together with whatever
    ''' DataConsulta holds, so renaming one changes the serialized form that other serialized copies
    ''' must match.
    ''' </summary>
    Private _numJustificante As String
    Private _numeroAsiento As String
    Private _numReferenciaInterno As String
    Private _tipoAsiento As String
    ''' <summary>
    ''' Each date filter is a Desde/Hasta pair of Nullable dates. Either end may be Nothing, and
    ''' nothing here checks that Desde is not later than Hasta.
    ''' </summary>
    Private _fechaMovimientoDesde As Nullable(Of Date)
    Private _fechaMovimientoHasta As Nullable(Of Date)
    ''' <summary>
    ''' Nullable(Of Date) lets an unset end be told apart from any real date, including
    ''' Date.MinValue, which a plain Date field would quietly default to.
    ''' </summary>
    Private _fechaRegistroDesde As Nullable(Of Date)
    Private _fechaRegistroHasta As Nullable(Of Date)
    Private _fechaPresentacionDesde As Nullable(Of Date)
    Private _fechaPresentacionHasta As Nullable(Of Date)

    ''' <summary>
    ''' Each string setter stores the value as it is. Nothing and an empty string are both accepted
    ''' and stay distinct, so any code reading these criteria must decide how each one counts.
    ''' </summary>
    Public Property TipoMovimiento() As String
        Get
            Return Me._tipoMovimiento
        End Get
        Set(ByVal value As String)
            Me._tipoMovimiento = value
        End Set
    End Property
    Public Property NumJustificante() As String
        Get
            Return Me._numJustificante
        End Get
        Set(ByVal value As String)
            Me._numJustificante = value
        End Set
    End Property
    Public Property NumeroAsiento() As String
        Get
            Return Me._numeroAsiento
        End Get
        Set(ByVal value As String)
            Me._numeroAsiento = value
        End Set
    End Property
    Public Property NumReferenciaInterno() As String
        Get
            Return Me._numReferenciaInterno
        End Get
        Set(ByVal value As String)
            Me._numReferenciaInterno = value
        End Set
    End Property
    Public Property TipoAsiento() As String
        Get
            Return Me._tipoAsiento
        End Get
        Set(ByVal value As String)
            Me._tipoAsiento = value
        End Set
    End Property
    ''' <summary>
    ''' All the Desde properties come first, then all the Hasta ones. Each Hasta belongs with the
    ''' Desde of the same prefix, for example FechaMovimientoDesde with FechaMovimientoHasta, and
    ''' changing one end leaves the other untouched.
    ''' </summary>
    Public Property FechaMovimientoDesde() As Nullable(Of Date)
        Get
            Return Me._fechaMovimientoDesde
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._fechaMovimientoDesde = value
        End Set
    End Property
    Public Property FechaRegistroDesde() As Nullable(Of Date)
        Get
            Return Me._fechaRegistroDesde
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._fechaRegistroDesde = value
        End Set
    End Property
    Public Property FechaPresentacionDesde() As Nullable(Of Date)
        Get
            Return Me._fechaPresentacionDesde
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._fechaPresentacionDesde = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a Date widens it to Nullable(Of Date) on its own, and assigning Nothing clears the
    ''' bound again.
    ''' </summary>
    Public Property FechaMovimientoHasta() As Nullable(Of Date)
        Get
            Return Me._fechaMovimientoHasta
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._fechaMovimientoHasta = value
        End Set
    End Property
    Public Property FechaRegistroHasta() As Nullable(Of Date)
        Get
            Return Me._fechaRegistroHasta
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._fechaRegistroHasta = value
        End Set
    End Property
    ''' <summary>
    ''' A bound that was never set reads back as Nothing. Check HasValue before reading Value,
    ''' because Value throws InvalidOperationException when the bound is empty.
    ''' </summary>
    Public Property FechaPresentacionHasta() As Nullable(Of Date)
        Get
            Return Me._fechaPresentacionHasta
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._fechaPresentacionHasta = value
        End Set
    End Property
End Class
