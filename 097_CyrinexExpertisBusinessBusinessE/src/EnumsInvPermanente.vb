Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The posting-state filter of the permanent inventory's posting screens (039: delivery notes
    ''' and stock movements). A value other than Todos selects the lines whose Contabilizado
    ''' (enumContabilizado) holds that value. With one accounting only the first three are offered;
    ''' with multiple accounting a line may be posted in the tax accounting only (2) or in both (3).
    ''' </summary>
    Public Enum enumContabilizadoTodos
        Todos = -1
        NoContabilizado = 0
        Contabilizado = 1
        PrimeraContabilizacion = 2
        Multiple = 3
        ParcialmenteContabilizado = 4
        ' The stock movements screen's names (CIContaMovtos): its default takes the unposted lines;
        ' the tax and NIIF states are the two of multiple accounting; partly posted takes the
        ' lines with a NIIF quantity still pending; not posted in NIIF or in the tax accounting are
        ' the lines posted in the other one only (enumContabilizado.NoContabilizadoCont/Trib).
        NoContabilizados = NoContabilizado
        Contabilizados = Contabilizado
        cnTerminologiaTributaria = PrimeraContabilizacion
        cnNormativaNIIF = Multiple
        ContabilizadosNormativaNIIF = ParcialmenteContabilizado
        NoContabilizadosNormativaNIIF = PrimeraContabilizacion
        NoContabilizadosTerminologiaTributaria = Contabilizado
    End Enum

End Namespace
