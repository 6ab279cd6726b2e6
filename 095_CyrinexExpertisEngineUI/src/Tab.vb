' Gives a Janus tab control the application's shared look and translates its page captions when
' its handle is created or when a refresh is asked for. The constructor copies colours and fonts
' from Settings, and the overridden style properties tell the designer not to persist them or to
' treat the constructor values as defaults. Translation keeps two parallel arrays, one of the
' pages and one of their entries. The entries are rebuilt before each pass, so a page seen before
' keeps its first caption as the text to translate.
Imports System.ComponentModel
Imports System.Windows.Forms

<ToolboxBitmap(GetType(Janus.Windows.UI.Tab.UITab))> _
Public Class Tab
    Inherits Janus.Windows.UI.Tab.UITab
    Implements ITranslated

    Private oRsz() As ResizeHelper

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

        ' The style properties below are hidden from designer serialization, so these Settings
        ' values are applied on every construction rather than frozen into form code.
        Me.Font = Settings.LabelFont
        Me.ForeColor = Settings.LabelForeColor
        Me.PanelFormatStyle.BackColor = Settings.FormBackColor
        Me.PanelFormatStyle.BackgroundGradientMode = Janus.Windows.UI.BackgroundGradientMode.Solid
        Me.ShowFocusRectangle = False
        Me.TabsStateStyles.HotFormatStyle.FontBold = Janus.Windows.UI.TriState.True
        Me.TabsStateStyles.HotFormatStyle.ForeColor = System.Drawing.Color.White
        Me.TabsStateStyles.SelectedFormatStyle.BackColor = Settings.TabsBackColor
        Me.TabStripFormatStyle.BackColor = Settings.FormBackColor
        Me.TabStripFormatStyle.BackColorGradient = Settings.FormBackColor
        Me.UseThemes = True
        Me.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003

        ' The control's own BackColor is set to the same colour as the panel and strip so no other
        ' background shows between them.
        Me.BackColor = Settings.FormBackColor
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not Me.components Is Nothing Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property Font() As System.Drawing.Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As System.Drawing.Font)
            MyBase.Font = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property ForeColor() As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.ForeColor = Value
        End Set
    End Property
    <DefaultValue(GetType(Janus.Windows.UI.Tab.TabVisualStyle), "Office2003")> _
    Public Overloads Property VisualStyle() As Janus.Windows.UI.Tab.TabVisualStyle
        Get
            Return MyBase.VisualStyle
        End Get
        Set(ByVal value As Janus.Windows.UI.Tab.TabVisualStyle)
            MyBase.VisualStyle = value
        End Set
    End Property
    <DefaultValue(GetType(Boolean), "True")> _
    Public Overloads Property UseThemes() As Boolean
        Get
            Return MyBase.UseThemes
        End Get
        Set(ByVal value As Boolean)
            MyBase.UseThemes = value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property TabsStateStyles() As Janus.Windows.UI.UIStateStyles
        Get
            Return MyBase.TabsStateStyles
        End Get
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property PanelFormatStyle() As Janus.Windows.UI.UIFormatStyle
        Get
            Return MyBase.PanelFormatStyle
        End Get
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property TabStripFormatStyle() As Janus.Windows.UI.UIFormatStyle
        Get
            Return MyBase.TabStripFormatStyle
        End Get
    End Property
    <DefaultValue(GetType(Boolean), "False")> _
    Public Overloads Property ShowFocusRectangle() As Boolean
        Get
            Return MyBase.ShowFocusRectangle
        End Get
        Set(ByVal value As Boolean)
            MyBase.ShowFocusRectangle = value
        End Set
    End Property

    'Traducción de textos

    'Donde se aplique una traducción guardo un registro de los textos antes de
    'aplicar la traducción para poder revertir la misma si el usuario quiere activar
    'o desactivar la opción de traducir
    Private _translations() As Cyrinex.Expertis.Engine.TranslationEntry
    ''' <summary>
    ''' Holds the page objects in the same order as _translations, so index i of both arrays refers
    ''' to one page.
    ''' </summary>
    Private _translatedPages() As Object
    ''' <summary>
    ''' Snapshots the captions of pages not seen before and keeps the entries of pages already seen,
    ''' with one entry per page in page order. With no pages, the array is empty.
    ''' </summary>
    Private Sub BuildDesignTexts()
        ' The old arrays are kept so that a page's earlier entry can be found even if pages were
        ' added, removed or reordered.
        Dim oldPages() As Object = _translatedPages
        Dim oldEntries() As Cyrinex.Expertis.Engine.TranslationEntry = _translations
        ReDim _translations(Me.TabPages.Count - 1)
        ReDim _translatedPages(Me.TabPages.Count - 1)
        For i As Integer = 0 To Me.TabPages.Count - 1
            Dim page As Object = Me.TabPages(i)
            Dim idx As Integer = -1
            ' Array.IndexOf finds where the page sat in the last pass. For example, if the pages
            ' went from A,B to C,A,B, then C gets a new entry and A and B reuse their entries from
            ' indexes 0 and 1.
            If oldPages IsNot Nothing Then idx = Array.IndexOf(oldPages, page)
            If idx >= 0 Then
                ' An existing entry is reused because the page's Text already holds the
                ' translation. Taking a new snapshot would make DesignText the translated caption.
                _translations(i) = oldEntries(idx)
            Else
                Dim designText As String = Me.TabPages(i).Text
                _translations(i) = New Cyrinex.Expertis.Engine.TranslationEntry() With {.DesignText = designText}
            End If
            _translatedPages(i) = page
        Next
    End Sub

    Public Sub Traslate()
        ' In the designer, captions are left untouched so the design texts are what gets edited
        ' and saved.
        If Me.DesignMode Then Return

        ' Rebuilt on every call so the entries follow the current pages; pages already seen keep
        ' their snapshot.
        Me.BuildDesignTexts()

        'Traduzco
        For i As Integer = 0 To Me.TabPages.Count - 1
            ' This relies on BuildDesignTexts having just sized _translations to the current page
            ' count, so every index here is valid.
            _translations(i).Translation = ExpertisApp.Traslate(_translations(i).DesignText)
            Me.TabPages(i).Text = _translations(i).Translation
        Next
    End Sub

    Private Sub Tab_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        ' Translation runs once the window handle exists. Pages added after that are only picked
        ' up by a later Traslate or RefreshTranslations call.
        Me.Traslate()
    End Sub

    Public Function GetTranslations() As Cyrinex.Expertis.Engine.TranslationEntry() Implements ITranslated.GetTranslations
        ' Returns Nothing until the first translation pass. Otherwise it returns the internal
        ' array itself, so a caller's changes to its entries affect this control.
        Return _translations
    End Function

    Public Sub RefreshTranslations() Implements ITranslated.RefreshTranslations
        ' Because entries are kept per page, a refresh translates the original design captions
        ' again and does not translate the current ones.
        Me.Traslate()
    End Sub

End Class
