''' <summary>
''' Returns TranslationEntry items as an array and can refresh them on demand.
''' </summary>
Public Interface ITranslated
    Function GetTranslations() As TranslationEntry()
    Sub RefreshTranslations()
End Interface
