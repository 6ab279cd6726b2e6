Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' Kind of a planned line of a work order (tbMntoOTPrevLinea.Tipo): labour, material, contract
    ''' or expense. The second names are the ones the billing of works gives the same kinds.
    ''' </summary>
    Public Enum enumOTTipoLineasPrev
        ManoObra = 0
        Material = 1
        Subcontratas = 2
        Gastos = 3
        MODData = ManoObra
        Materiales = Material
        MaterialContrata = Subcontratas
    End Enum

    ''' <summary>
    ''' Kind of a control (actual) line of a work order (tbMntoOTControlLinea.Tipo), with the same
    ''' values as the planned lines; the work parts also record time controls of a supplier and of
    ''' the own staff.
    ''' </summary>
    Public Enum enumOTTipoLineasControl
        [MOD] = 0
        Material = 1
        Contrata = 2
        Gasto = 3
        ControlTiempoProveedor = 4
        ControlTiempoPopia = 5
    End Enum

    ''' <summary>A bit column's values as a filter compares them.</summary>
    Public Enum enumLogico
        Logicofalse = 0
        Logicotrue = 1
    End Enum

End Namespace
