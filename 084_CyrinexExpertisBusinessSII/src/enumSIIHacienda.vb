''' <summary>
''' Tax agency a company reports to: the state agency or a regional one (Araba, Bizkaia,
''' Gipuzkoa, Navarra). Names callers use for one agency share its value.
''' </summary>
Public Enum enumSIIHacienda
    Estatal = 0
    Araba = 1
    SIIArabaHacienda = 1
    Bizkaia = 2
    SIIBizkaiaHacienda = 2
    Gipuzkoa = 3
    SIIGipuzkoaHacienda = 3
    Navarra = 4
End Enum
