''' <summary>
''' Reads accounting parameters lazily: on first access each getter creates a new General.Parametro,
''' reads one value and caches it in its own private field for the life of this instance. Only the
''' values actually read are loaded, and a later change to the stored parameters is not seen by an
''' instance that has already cached that value. Reading all properties creates one Parametro per
''' property.
''' </summary>
Public Class ParametroContabilizacion

    ''' <summary>
    ''' Nullable so that "not loaded yet" is distinct from every enum value, including zero.
    ''' </summary>
    Private mTipoAsientoRemesa As Nullable(Of Cyrinex.Expertis.Business.BusinessEnum.enumTipoAsientoRemesa)
    Private mstrCtaIngresoFinanciero As String
    Private mstrCtaEfectosGestionCobros As String
    Private mstrCtaDevolucionComision As String
    Private mstrCtaDevolucionGasto As String
    Private mstrCtaDevolucionIvaFra As String
    Private mstrCtaEfectos As String
    ''' <summary>
    ''' Nullable so that a cached False is not mistaken for "not loaded" and read again.
    ''' </summary>
    Private mContabilidadMultiple As Nullable(Of Boolean)

    ReadOnly Property ContabilidadMultiple() As Boolean
        Get
            If Not mContabilidadMultiple.HasValue Then
                mContabilidadMultiple = (New Cyrinex.Expertis.Business.General.Parametro).ContabilidadMultiple
            End If
            ' Returned through the Nullable field that was filled on the first call, so later
            ' calls skip the lookup.
            Return mContabilidadMultiple
        End Get
    End Property

    ReadOnly Property TipoAsientoRemesa() As Cyrinex.Expertis.Business.BusinessEnum.enumTipoAsientoRemesa
        Get
            If Not mTipoAsientoRemesa.HasValue Then
                mTipoAsientoRemesa = New Cyrinex.Expertis.Business.General.Parametro().TipoAsientoRemesa
            End If
            Return mTipoAsientoRemesa
        End Get
    End Property

    ReadOnly Property CuentaIngresoFinanciero() As String
        Get
            ' Nothing marks "not loaded"; if the parameter itself comes back as Nothing, the next
            ' access creates a new Parametro and reads it again.
            If mstrCtaIngresoFinanciero Is Nothing Then
                mstrCtaIngresoFinanciero = (New Cyrinex.Expertis.Business.General.Parametro).CtaIngesoFinanciero
            End If
            Return mstrCtaIngresoFinanciero
        End Get
    End Property

    ReadOnly Property CuentaEfectosGestionCobros() As String
        Get
            ' Same Nothing-based caching as the other account getters.
            If mstrCtaEfectosGestionCobros Is Nothing Then
                mstrCtaEfectosGestionCobros = (New Cyrinex.Expertis.Business.General.Parametro).CtaEfectGestonCobros
            End If
            Return mstrCtaEfectosGestionCobros
        End Get
    End Property


    ReadOnly Property CuentaEfectos() As String
        Get
            ' Same Nothing-based caching as the other account getters.
            If mstrCtaEfectos Is Nothing Then
                mstrCtaEfectos = (New Cyrinex.Expertis.Business.General.Parametro).CtaEfectos
            End If
            Return mstrCtaEfectos
        End Get
    End Property
    ReadOnly Property CuentaDevolucionComision() As String
        Get
            ' Same Nothing-based caching as the other account getters.
            If mstrCtaDevolucionComision Is Nothing Then
                mstrCtaDevolucionComision = (New Cyrinex.Expertis.Business.General.Parametro).CtaDevolucionComision
            End If
            Return mstrCtaDevolucionComision
        End Get
    End Property

    ReadOnly Property CuentaDevolucionGasto() As String
        Get
            ' Same Nothing-based caching as the other account getters.
            If mstrCtaDevolucionGasto Is Nothing Then
                mstrCtaDevolucionGasto = (New Cyrinex.Expertis.Business.General.Parametro).CtaDevolucionGasto
            End If
            Return mstrCtaDevolucionGasto
        End Get
    End Property
    ReadOnly Property CuentaDevolucionIvaFra() As String
        Get
            ' Same Nothing-based caching as the other account getters.
            If mstrCtaDevolucionIvaFra Is Nothing Then
                mstrCtaDevolucionIvaFra = (New Cyrinex.Expertis.Business.General.Parametro).CtaDevolucionIvaFra
            End If
            Return mstrCtaDevolucionIvaFra
        End Get
    End Property

End Class
