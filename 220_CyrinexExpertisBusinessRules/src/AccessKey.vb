''' <summary>
''' Keys of the permissions the screens ask of Rules.TienePermisos. Each value is the IDRule of its
''' row in tbRules, whose restrictions (tbRulesRestriction) name the groups allowed or denied.
''' </summary>
Public Enum AccessKey
    Manager = 6
End Enum
