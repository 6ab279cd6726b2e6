''' <summary>
''' A Janus button preset to the Office 2003 style without themes, whose text is translated at run
''' time. Setting Text outside the designer keeps the untranslated text and displays
''' ExpertisApp.Traslate of it. GetTranslations reports that pair as a single entry, and
''' RefreshTranslations translates the kept text again. In design mode the text is shown as typed
''' and is not kept. The DefaultValue attributes on VisualStyle and UseThemes match what the
''' constructor sets, so the designer writes them only when they are changed.
''' </summary>
<ToolboxBitmap(GetType(Windows.Forms.Button))> _
Public Class Button : Inherits Janus.Windows.EditControls.UIButton
    Implements ITranslated

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        MyBase.UseThemes = False
        MyBase.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    End Sub

    Private _originalText As String
#Region "Propiedades de visualizacion"

    <System.ComponentModel.DefaultValue(GetType(Janus.Windows.UI.VisualStyle), "Office2003")> _
    Public Shadows Property VisualStyle() As Janus.Windows.UI.VisualStyle
        Get
            Return MyBase.VisualStyle
        End Get
        Set(ByVal Value As Janus.Windows.UI.VisualStyle)
            MyBase.VisualStyle = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(Boolean), "False")> _
    Public Shadows Property UseThemes() As Boolean
        Get
            Return MyBase.UseThemes
        End Get
        Set(ByVal Value As Boolean)
            MyBase.UseThemes = Value
        End Set
    End Property

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)

            If Me.DesignMode Then
                MyBase.Text = Value
            Else
                Me._originalText = Value
                MyBase.Text = ExpertisApp.Traslate(Value)
            End If
        End Set
    End Property

#End Region


    Public Shadows Function GetTranslations() As Cyrinex.Expertis.Engine.TranslationEntry() Implements ITranslated.GetTranslations
        Dim TranslationEntry() As Cyrinex.Expertis.Engine.TranslationEntry = New Cyrinex.Expertis.Engine.TranslationEntry() {New Cyrinex.Expertis.Engine.TranslationEntry}

        With TranslationEntry(0)
            .DesignText = Me._originalText
            .Translation = Me.Text
        End With

        Return TranslationEntry
    End Function


    Public Shadows Sub RefreshTranslations() Implements ITranslated.RefreshTranslations
        MyBase.Text = ExpertisApp.Traslate(Me._originalText)
    End Sub


End Class
