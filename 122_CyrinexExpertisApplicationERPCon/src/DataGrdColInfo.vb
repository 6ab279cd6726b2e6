' Holds one grid column's ID, caption, width and visibility in public fields.
Imports System
Imports System.Windows.Forms
Public Class DataGrdColInfo
    Public ColID As String
    Public ColCaption As String
    Public ColWidth As Integer
    Public ColVisible As Boolean

    Public Sub New()

    End Sub

    Public Sub New(ByVal ColID As String, ByVal ColCaption As String, ByVal ColWidth As Integer, ByVal ColVisible As Boolean)
        ' Parameters share the fields' names, so Me. is needed to assign the fields rather than
        ' the parameters.
        Me.ColID = ColID
        Me.ColCaption = ColCaption
        Me.ColWidth = ColWidth
        Me.ColVisible = ColVisible
    End Sub

End Class
