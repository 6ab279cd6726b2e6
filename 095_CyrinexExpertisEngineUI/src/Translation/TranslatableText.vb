' Pairs a control's design text with its current text, an editable new text and an optional
' SystemDataObjects.Text record. It also offers a small image that shows whether a record is
' attached. The design and current texts are fixed at construction, and TextID is only set through
' the Text setter.
Namespace Translation
Friend Class TranslatableText

#Region "Constructors"

    ''' <summary>
    ''' Both texts can only be set here because their setters are private.
    ''' </summary>
    Public Sub New(ByVal designText As String, ByVal currentText As String)
        Me.DesignText = designText
        Me.CurrentText = currentText
    End Sub

#End Region

#Region "Properties"

    Public Property DesignText() As String
        Get
            Return m_DesignText
        End Get
        Private Set(ByVal value As String)
            m_DesignText = value
        End Set
    End Property

    Public Property CurrentText() As String
        Get
            Return m_CurrentText
        End Get
        Private Set(ByVal value As String)
            m_CurrentText = value
        End Set
    End Property

    Public Property NewText() As String
        Get
            Return m_NewText
        End Get
        Set(ByVal value As String)
            m_NewText = value
        End Set
    End Property

    Public Property Text() As SystemDataObjects.Text
        Get
            Return m_Text
        End Get
        Set(ByVal value As SystemDataObjects.Text)
            m_Text = value
            ' The value must not be Nothing, because its IDText is read here to keep TextID in
            ' step with the attached record.
            Me.TextID = m_Text.IDText
        End Set
    End Property

    Public Property TextID() As Guid
        Get
            Return m_TextID
        End Get
        Private Set(ByVal value As Guid)
            m_TextID = value
        End Set
    End Property

    Public ReadOnly Property IsDomainText() As Boolean
        Get
            ' True only when a record is attached and its Domain is neither Nothing nor empty.
            Return Not Me.m_Text Is Nothing AndAlso Not String.IsNullOrEmpty(Me.m_Text.Domain)
        End Get
    End Property

    Public ReadOnly Property Image() As System.Drawing.Image
        Get
            If Not Me.Text Is Nothing Then
                ' With a record attached, the 12x12 delete icon image is returned. Otherwise a
                ' blank 24x24 bitmap is returned.
                Return ImageInstance
            Else
                Return NullImageInstance
            End If
        End Get
    End Property

    Private Shared ReadOnly Property ImageInstance() As System.Drawing.Image
        Get
            If _imageInstance Is Nothing Then
                ' Created on first use and stored in a shared field, so all instances return the
                ' same Image object.
                _imageInstance = New Drawing.Icon(Resources.DeleteIcon, New Drawing.Size(12, 12)).ToBitmap
            End If
            Return _imageInstance
        End Get
    End Property
    Private Shared ReadOnly Property NullImageInstance() As System.Drawing.Image
        Get
            If _nullImageInstance Is Nothing Then
                ' The blank bitmap is also created once and shared by every instance.
                _nullImageInstance = New Drawing.Bitmap(24, 24)
            End If
            Return _nullImageInstance
        End Get
    End Property

#End Region

#Region "Private fields"

    Private m_DesignText As String
    Private m_CurrentText As String
    Private m_NewText As String
    Private m_Text As SystemDataObjects.Text
    Private m_TextID As Guid
    Private Shared _imageInstance As System.Drawing.Image
    Private Shared _nullImageInstance As System.Drawing.Image

#End Region

End Class
End Namespace
