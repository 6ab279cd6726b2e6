' Collects the texts of a target form's controls, matches them against the Text records fetched
' through ManagerService, and lists them in a grid in a modal dialog. The shared Translate
' overloads create the dialog and set Domain before TargetForm. That order matters because the
' TargetForm setter does all the work: it walks the control tree, removes duplicates, sorts the
' rows, resolves them against stored texts filtered by Domain, and then blocks in ShowDialog. Rows
' deleted from the grid are kept aside in deletedItems.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.SystemDataObjects
Imports Cyrinex.Expertis.Engine

Namespace Translation
Partial Public Class TranslationHelper
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.InitializeComponent()
        ' Shows the description of the Language record whose IDIdioma equals the user's language
        ' ID, then passes the caption, the save button, the domain caption and every grid column
        ' header through ExpertisApp.Traslate.
        Dim userLanguage As Language = Me.GetSystemDataObject(Of Language)(New GuidFilterItem("IDIdioma", ExpertisApp.UserLanguageID))
        languageLabel.Text = userLanguage.DescIdioma
        Me.Text = ExpertisApp.Traslate(Me.Text)
        Me.saveButton.Text = ExpertisApp.Traslate(Me.saveButton.Text)

        Me.domainLabelLabel.Text = ExpertisApp.Traslate(Me.domainLabelLabel.Text)

        Dim column As DataGridViewColumn
        For Each column In dataGridView1.Columns
            column.HeaderText = ExpertisApp.Traslate(column.HeaderText)
        Next
        AddHandler saveButton.Click, AddressOf saveButton_Click
    End Sub

    Public Shared Sub Translate(ByVal programID As System.Guid)

        ' The program's Domain narrows the text lookup; the form returned by ExpertisApp.GetForm
        ' becomes the target, and the Using block disposes the dialog once ShowDialog returns.
        Dim userProgram As Program = ExpertisApp.SessionDescriptor.UserPrograms(programID)

        Using t As New TranslationHelper
        t.Domain = userProgram.Domain
        t.TargetForm = ExpertisApp.GetForm(programID)
        End Using

    End Sub

    Public Shared Sub Translate(ByVal form As Form)

        Using t As New TranslationHelper
        ' With no domain, GetTextIDs matches only texts whose Domain is null.
        t.Domain = Nothing
        t.TargetForm = form
        End Using

    End Sub

    Private _form As Form
    Private Property TargetForm() As Form
        Get
            Return _form
        End Get
        Set(ByVal value As Form)
            _form = value

            Dim strint As New List(Of TranslatableText)
            Me.BuildListOfStrings(_form, strint)
            strint.Sort(New TranslatableTextComparer)

            Me.GetTextIDs(strint)

            dataGridView1.AutoGenerateColumns = False
            dataGridView1.DataSource = strint

            Me.ShowDialog(_form)
        End Set
    End Property

    Private _domain As String
    Private Property Domain() As String
        Get
            Return _domain
        End Get
        Set(ByVal value As String)
            _domain = value
            ' Mirrors the domain into the visible label.
            domainLabel.Text = _domain
        End Set
    End Property

    ''' <summary>
    ''' Depth-first over descendants only, not the control passed in; it recurses into every child,
    ''' translated or not, so translated controls inside plain containers are still found. A null
    ''' translations array adds nothing.
    ''' </summary>
    Private Sub BuildListOfStrings(ByVal control As System.Windows.Forms.Control, ByVal strings As List(Of TranslatableText))

        For Each child As Control In control.Controls
            If TypeOf child Is ITranslated Then
                Dim translatedChild As ITranslated = CType(child, ITranslated)
                Dim translations As TranslationEntry() = translatedChild.GetTranslations()
                If translations IsNot Nothing Then
                    For i As Integer = 0 To translations.Length - 1
                        AddStringToList(strings, translations(i))
                    Next
                End If
            End If
            BuildListOfStrings(child, strings)
        Next

    End Sub

    ''' <summary>
    ''' Same recursive walk, asking each ITranslated descendant to reload its translations.
    ''' </summary>
    Private Sub RefresTranslations(ByVal control As Control)

        For Each child As Control In control.Controls
            If TypeOf child Is ITranslated Then
                CType(child, ITranslated).RefreshTranslations()
            End If
            RefresTranslations(child)
        Next

    End Sub


    Private Sub AddStringToList(ByVal strings As List(Of TranslatableText), ByVal translationEntry As TranslationEntry)
        ' Empty design texts are skipped and case-insensitive duplicates are dropped, so the first
        ' occurrence's translation wins; "Save" followed by "SAVE" yields one row.
        If Not String.IsNullOrEmpty(translationEntry.DesignText) AndAlso Not strings.Any(Function(tt As TranslatableText) tt.DesignText.Equals(translationEntry.DesignText, StringComparison.OrdinalIgnoreCase)) Then
            strings.Add(New TranslatableText(translationEntry.DesignText, translationEntry.Translation))
        End If
    End Sub

    Private Sub GetTextIDs(ByVal translatableTexts As List(Of TranslatableText))

        Dim inListTexts As New InListFilterItem("Text", FilterType.String)
        ' An empty input list gives a zero-length array here.
        Dim designTextsList(translatableTexts.Count - 1) As Object
        For index As Integer = 0 To translatableTexts.Count - 1
            designTextsList(index) = translatableTexts(index).DesignText
        Next
        inListTexts.Values = designTextsList

        Dim textFilter As New Filter
        textFilter.Add(inListTexts)
        ' The filter is Text in the design texts AND either Domain is null or, when a domain is
        ' set, Domain is null OR equals it.
        If String.IsNullOrEmpty(Domain) Then
            textFilter.Add(New Expertis.Engine.IsNullFilterItem("Domain"))
        Else
            Dim orFilter = New Filter(FilterUnionOperator.Or)
            textFilter.Add(orFilter)
            orFilter.Add(New Expertis.Engine.IsNullFilterItem("Domain"))
            orFilter.Add(New Expertis.Engine.StringFilterItem("Domain", Domain))
        End If

        'Obtenemos los textos del expertis en la base de datos y eliminamos duplicados
        Dim expertisText = Me.GetSystemList(Of Text)(textFilter, Nothing) _
            .OrderByDescending(Function(txt As Text) txt.Domain) _
            .Select(Function(txt As Text) txt) _
            .ToList

        'Recorremos los textos del Form y completamos aquellos que encontramos en Expertis
        '           Ordenamos por Domains los textos
        '           Buscamos el primer Domain mas significativo
        For Each tt As TranslatableText In translatableTexts
            ' Because the list is ordered by Domain descending, null domains sort after named
            ' ones, so a domain-specific record beats the generic one. For example, "Save" stored
            ' for both "Sales" and null resolves to the "Sales" record when Domain is "Sales".
            ' Both sides are trimmed and compared ignoring case.
            Dim foundText As Text = expertisText _
                        .Where(Function(t As Text) t.TextValue.Trim.Equals(tt.DesignText.Trim, StringComparison.OrdinalIgnoreCase)) _
                        .Select(Function(t As Text) t) _
                        .FirstOrDefault

            ' Unmatched rows stay exactly as AddStringToList built them.
            If foundText IsNot Nothing Then
                tt.Text = foundText
            End If
        Next
    End Sub

    ''' <summary>
    ''' Holds rows removed through the delete column; the shown code only adds to it.
    ''' </summary>
    Private deletedItems As New List(Of TranslatableText)

    Private Sub dataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dataGridView1.CellClick

        ' Header clicks have RowIndex -1 and are ignored.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = dataGridView1.Columns.Item("deleteText").Index Then
            Dim row As DataGridViewRow = dataGridView1.Rows(e.RowIndex)
            Dim selected As TranslatableText = CType(row.DataBoundItem, TranslatableText)

            ' Only rows with a non-empty TextID can be deleted. The data source is cleared and
            ' re-bound around the removal because a plain List raises no change notification, so
            ' the grid would not notice it otherwise.
            If selected.TextID <> Guid.Empty Then
                Dim items As IList(Of TranslatableText) = TryCast(dataGridView1.DataSource, IList(Of TranslatableText))
                dataGridView1.DataSource = Nothing
                items.Remove(selected)
                dataGridView1.DataSource = items
                Me.deletedItems.Add(selected)
            End If
        End If
    End Sub

    Private Function GetSystemList(Of T)(ByVal filter As IFilter, ByVal order As String) As List(Of T)
        Dim bs As New ManagerService
        ' The order argument is passed through unchanged; GetTextIDs sends Nothing and sorts the
        ' result itself.
        Return CType(bs.GetSystemList(GetType(T), filter, order), List(Of T))
    End Function

    Private Function GetSystemDataObject(Of T)(ByVal filter As IFilter) As T
        Dim bs As New ManagerService
        Return bs.GetSystemDataObject(GetType(T), filter)
    End Function

End Class
End Namespace
