Option Strict On
Option Explicit On

Public Class ExportColumns
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As ExportColumn
        Get
            Return CType(Me.List.Item(index), ExportColumn)
        End Get
        Set(ByVal Value As ExportColumn)
            Me.List.Item(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As ExportColumn) As Integer

        Return (Me.List.Add(value))

    End Function

    Public Function IndexOf(ByVal value As ExportColumn) As Integer

        Return (Me.List.IndexOf(value))

    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As ExportColumn)

        Me.List.Insert(index, value)

    End Sub

    Public Sub Remove(ByVal value As ExportColumn)

        Me.List.Remove(value)

    End Sub

    Public Function Contains(ByVal value As ExportColumn) As Boolean

        Return (Me.List.Contains(value))

    End Function

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal items() As ExportColumn)
        Dim obj As ExportColumn
        For Each obj In items
            Me.Add(obj)
        Next obj
    End Sub

End Class

Public Class ExportColumn

    Public Caption As String
    Public Key As String
    Public DataMember As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal caption As String, ByVal dataMember As String)
        Me.Caption = caption
        Me.DataMember = dataMember
    End Sub

End Class
