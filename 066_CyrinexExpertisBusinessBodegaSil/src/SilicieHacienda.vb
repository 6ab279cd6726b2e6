''' <summary>
''' Tax agency the company reports its excise entries to (parameter SIL_HACIEN): the state agency or a
''' regional one. Each agency reads its service addresses from its own code list (LC, LC1..LC4, see
''' BdgSilicieGeneral.GetServiceUrlValue); the screens' service switch calls it lantegi1..3. Names callers
''' use for one agency share its value.
''' </summary>
Public Enum SilicieHacienda
    Estatal = 0
    LC = 0
    Araba = 1
    LC1 = 1
    lantegi1 = 1
    Bizkaia = 2
    LC2 = 2
    lantegi2 = 2
    Gipuzkoa = 3
    LC3 = 3
    lantegi3 = 3
    Navarra = 4
    LC4 = 4
End Enum
