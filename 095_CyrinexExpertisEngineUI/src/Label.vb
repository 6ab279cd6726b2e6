Imports System.ComponentModel

''' <summary>
''' Etiqueta de los formularios: toma la fuente y los colores de Settings y muestra su texto
''' traducido al idioma del usuario (el texto de diseño se guarda para volver a traducirlo).
''' </summary>
<ToolboxBitmap(GetType(System.Windows.Forms.Label)), System.ComponentModel.Design.Serialization.DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer))> _
Public Class Label
    Inherits System.Windows.Forms.Label
    Implements ITranslated

    Private _originalText As String

    Public Sub New()
        MyBase.New()
        Me.Font = Settings.LabelFont
        Me.ForeColor = Settings.LabelForeColor
        Me.BackColor = Settings.LabelBackColor
    End Sub

    ''' <summary>
    ''' Font and colors are not serialized; every instance takes them from Settings in the
    ''' constructor.
    ''' </summary>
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
            ' At design time the raw text is kept. At runtime the design text is stored and the
            ' translation is shown.
            If Me.DesignMode Then
                MyBase.Text = Value
            Else
                _originalText = Value
                MyBase.Text = ExpertisApp.Traslate(Value)
            End If
        End Set
    End Property

#Region "ITranslated"

    Public Function GetTranslations() As TranslationEntry() Implements ITranslated.GetTranslations
        Return New TranslationEntry() {New TranslationEntry With {.DesignText = _originalText, .Translation = Text}}
    End Function

    Public Sub RefreshTranslations() Implements ITranslated.RefreshTranslations
        MyBase.Text = ExpertisApp.Traslate(_originalText)
    End Sub

#End Region

End Class
