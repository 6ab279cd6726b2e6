''' <summary>Kind of a harvest's payment term (tbBdgVendimiaVto.TipoVto): grapes, or juice (1), which the invoicing screen prices per kilo.</summary>
Public Enum BdgTipoVto
    Uva = 0
    Jugo = 1
End Enum
