Imports System.ComponentModel

' This control shows a text with an underlined line
<ToolboxBitmap(GetType(LinkLabel))> _
<DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", _
   GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer))> _
<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Public Class UnderLineLabel
Inherits Label
Implements IFieldSecurity

Public Const BindableProperty As String = "Text"

Public Sub New()
    Me.InitializeComponent()
    Me.BackColor = Settings.UnderLineLabelBackColor
    Me.Font = Settings.UnderLineLabelFont
    Me.TextAlign = ContentAlignment.MiddleLeft
    Me.UseMnemonic = False
End Sub

#Region " Component Designer generated code "

Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
    End If
    MyBase.Dispose(disposing)
End Sub

' Required by the Component Designer
Private components As System.ComponentModel.IContainer

' NOTE: The following procedure is required by the Component Designer
' It can be modified using the Component Designer.
' Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
    components = New System.ComponentModel.Container
End Sub

#End Region


' We must hide this property
<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
Public Overrides Property Font() As Font
    Get
        Return MyBase.Font
    End Get
    Set(ByVal value As Font)
        MyBase.Font = value
    End Set
End Property

' We must hide this property
<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
Public Overrides Property BackColor() As Color
    Get
        Return MyBase.BackColor
    End Get
    Set(ByVal value As Color)
        MyBase.BackColor = value
    End Set
End Property

' Overrides the TextAlign property to show the DefaultValueAttribute in the property grid
<DefaultValue(GetType(System.Drawing.ContentAlignment), "MiddleLeft")> _
Public Overrides Property TextAlign() As System.Drawing.ContentAlignment
    Get
        Return MyBase.TextAlign
    End Get
    Set(ByVal value As System.Drawing.ContentAlignment)
        MyBase.TextAlign = value
    End Set
End Property

' Shadows Visible to show the Default value
<DefaultValue(True)> _
Public Shadows Property Visible() As Boolean
    Get
        Return MyBase.Visible
    End Get
    Set(ByVal value As Boolean)
        If value AndAlso _FieldRestriction = FieldRestriction.Deny Then
            Return
        End If
        MyBase.Visible = value
    End Set
End Property

Dim _FieldRestriction As Expertis.Engine.FieldRestriction
<DefaultValue(GetType(Expertis.Engine.FieldRestriction), "None")> _
<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
Public Property FieldRestriction() As Expertis.Engine.FieldRestriction Implements Expertis.Engine.UI.IFieldSecurity.FieldRestriction
    Get
        Return _FieldRestriction

    End Get
    Set(ByVal Value As Expertis.Engine.FieldRestriction)

        _FieldRestriction = Value
        If Value = FieldRestriction.Deny Then
            Me.Visible = False
        End If
    End Set
End Property

' Paint the underline
Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
    Using p As New Pen(Settings.FlatBorderColor, 1)

    MyBase.OnPaint(e)
    e.Graphics.DrawLine(p, 1.0F, Me.Height - 1, Me.Width, Me.Height - 1)
    End Using
End Sub

End Class
