' Holds the settings for one grid column: an identifier, a caption, a width and a visibility flag.
' Callers fill them field by field after the empty constructor, or all at once through the other
' constructors.
Option Compare Text
Public Class DataGrdColInfo
    Public ColID As String
    Public ColCaption As String
    Public ColWidth As Integer
    Public ColVisible As Boolean
    ''' <summary>
    ''' Leaves every field at its default: Nothing for both strings, 0 for the width and False for
    ''' visibility.
    ''' </summary>
    Public Sub New()
        Return
    End Sub
    Public Sub New(ByVal ColID As String, _
                   ByVal ColCaption As String, _
                   ByVal ColWidth As Integer, _
                   ByVal ColVisible As Boolean)
        ' Me. is needed here because each parameter hides the field of the same name.
        Me.ColID = ColID
        Me.ColCaption = ColCaption
        Me.ColWidth = ColWidth
        Me.ColVisible = ColVisible
    End Sub
    ''' <summary>A column shown (ColVisible True).</summary>
    Public Sub New(ByVal ColID As String, _
                   ByVal ColCaption As String, _
                   ByVal ColWidth As Integer)
        Me.New(ColID, ColCaption, ColWidth, True)
    End Sub
End Class
