Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>The depreciation plans of a fixed asset whose yearly and monthly amounts the
    ''' depreciation table shows (037 frmTablaAmortiz): accounting, tax, technical, and the one
    ''' actually posted.</summary>
    Public Enum enTipoAmort
        Contable = 0
        Fiscal = 1
        Tecnica = 2
        Realizada = 3
    End Enum

    ''' <summary>How the fixed-asset queries filter the elements by their depreciation period
    ''' (PorMeses): all of them, by months or by days.</summary>
    Public Enum enumAmortizarPor
        Por_todos = 0
        Por_meses = 1
        Por_dias = 2
    End Enum

End Namespace
