Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.SystemDataObjects
Imports Cyrinex.Expertis.Engine.DataObjects
Imports Cyrinex.Expertis.Engine

Namespace Translation
Partial Public Class TranslationHelper

    ''' <summary>
    ''' Saves the new translations of the user's language: a text not yet known gets its xText row
    ''' (in the form's domain) and its translation; a known one gets its translation added or
    ''' changed. The rows removed from the list lose their translation. The form's controls then
    ''' show the new texts and the dialog closes.
    ''' </summary>
    Private Sub saveButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.dataGridView1.EndEdit()

        Dim languageID As Guid = ExpertisApp.UserLanguageID
        Dim changes As New List(Of IDataObject)
        Dim items As IList(Of TranslatableText) = TryCast(dataGridView1.DataSource, IList(Of TranslatableText))
        Dim saved As New List(Of TranslatableText)

        If Not items Is Nothing Then
            For Each tt As TranslatableText In items
                If String.IsNullOrEmpty(tt.NewText) Then Continue For

                Dim textID As Guid = tt.TextID
                If textID = Guid.Empty Then
                    Dim newText As New SystemDataObjects.Text
                    newText.IDText = Guid.NewGuid
                    newText.Domain = Domain
                    newText.TextValue = tt.DesignText
                    newText.SetState(DataObjectState.[New])
                    changes.Add(newText)
                    textID = newText.IDText
                End If

                Dim translation As TextTraslation = Me.GetTextTraslation(textID, languageID)
                If translation Is Nothing Then
                    translation = New TextTraslation
                    translation.IDText = textID
                    translation.IDIdioma = languageID
                    translation.Traduccion = tt.NewText
                    translation.SetState(DataObjectState.[New])
                Else
                    translation.Traduccion = tt.NewText
                    translation.SetState(DataObjectState.Modified)
                End If
                changes.Add(translation)
                saved.Add(tt)
            Next
        End If

        For Each tt As TranslatableText In Me.deletedItems
            Dim translation As TextTraslation = Me.GetTextTraslation(tt.TextID, languageID)
            If Not translation Is Nothing Then
                translation.Delete()
                changes.Add(translation)
            End If
        Next

        If changes.Count > 0 Then
            Dim bs As New ManagerService
            bs.SetSystemData(changes)
        End If

        For Each tt As TranslatableText In saved
            ExpertisApp.SetTranslation(If(tt.IsDomainText, tt.Text.Domain, Domain), tt.DesignText, tt.NewText)
        Next
        For Each tt As TranslatableText In Me.deletedItems
            ExpertisApp.SetTranslation(If(tt.IsDomainText, tt.Text.Domain, Nothing), tt.DesignText, Nothing)
        Next
        Me.deletedItems.Clear()

        If Not _form Is Nothing Then
            RefresTranslations(_form)
            _form.Text = ExpertisApp.Traslate(_form.Text)
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Function GetTextTraslation(ByVal textID As Guid, ByVal languageID As Guid) As TextTraslation
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDText", textID))
        f.Add(New GuidFilterItem("IDIdioma", languageID))
        Return Me.GetSystemDataObject(Of TextTraslation)(f)
    End Function

End Class
End Namespace
