Partial Public Class ExpertisApp

    ''' <summary>
    ''' Puts a translation saved from the translation helper into the session's dictionary (and its
    ''' local copy), so that the texts translate at once without reloading the dictionary. A
    ''' Nothing translation removes the entry, and the design text shows again.
    ''' </summary>
    Friend Shared Sub SetTranslation(ByVal domain As String, ByVal designText As String, ByVal translation As String)
        Dim key As String = GetDomainAndText(domain, designText)
        If translation Is Nothing Then
            s_Dictionary.Remove(key)
        Else
            s_Dictionary(key) = translation
        End If
        SaveDictionary()
    End Sub

End Class
