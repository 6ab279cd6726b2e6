' A group box whose font and colors come from the engine Settings in the constructor; those three
' properties are hidden from designer serialization, so the Settings values are always the ones in
' effect. At run time, setting Text keeps the design text in _originalText and shows what
' ExpertisApp.Traslate returns for it. RefreshTranslations reapplies the translation from that
' stored text, and GetTranslations reports the stored and shown pair. A ResizeHelper is only
' created when ResumeLayout(Boolean) runs outside design mode, and OnResize does nothing extra
' until then.
Imports System.ComponentModel

<ToolboxBitmap(GetType(Frame)), System.ComponentModel.Design.Serialization.DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer))> _
Partial Public Class Frame
    Inherits System.Windows.Forms.GroupBox
    Implements ITranslated


    Private oRsz As ResizeHelper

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

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.BackColor = Value
        End Set
    End Property

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' In the designer the raw value is kept, so the design text is what gets serialized
            ' rather than a translation.
            If Me.DesignMode Then
                MyBase.Text = Value
            Else
                _originalText = Value
                MyBase.Text = ExpertisApp.Traslate(Value)
            End If
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        Me.BackColor = Cyrinex.Expertis.Engine.UI.Settings.FormBackColor
        Me.Font = Cyrinex.Expertis.Engine.UI.Settings.LabelFont
        Me.ForeColor = Cyrinex.Expertis.Engine.UI.Settings.LabelForeColor
    End Sub

    Protected Overrides Sub OnResize(ByVal eventargs As System.EventArgs)
        MyBase.OnResize(eventargs)
        If Not oRsz Is Nothing Then oRsz.OnResize()
    End Sub

    Public Overloads Sub ResumeLayout(ByVal performLayout As Boolean)
        MyBase.ResumeLayout(performLayout)
        If Not Me.DesignMode Then
            ' Each call replaces the helper with a new one built for this frame.
            Me.oRsz = New ResizeHelper(Me)
        End If
    End Sub


#Region "ITransalted"
    ''' <summary>
    ''' Design-time text, the source for every later translation; it stays Nothing if Text was never
    ''' set at run time.
    ''' </summary>
    Private _originalText As String

    Public Function GetTranslations() As Engine.TranslationEntry() Implements ITranslated.GetTranslations
        Return New TranslationEntry() {New TranslationEntry With {.DesignText = _originalText, .Translation = Text}}
    End Function

    Public Sub RefreshTranslations() Implements ITranslated.RefreshTranslations
        ' This writes through MyBase.Text and not Text, so the stored design text is not
        ' overwritten with its own translation.
        MyBase.Text = ExpertisApp.Traslate(_originalText)
    End Sub
#End Region

End Class
