' Keeps an ordered, typed list of Control objects on top of CollectionBase, with each typed member
' forwarding to the inner List. The designer attribute names a CodeDom serializer for design-time
' code. Option Compare Text makes string comparisons in this file, including the name lookup in
' Contains, ignore case.
Option Compare Text

Imports System.ComponentModel.Design.Serialization

<DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.NoEditableControlsSerializer, Expertis.Engine.UI.Design", GetType(CodeDomSerializer))> _
Public Class NoEditableControls
    Inherits System.Collections.CollectionBase

    Default Public Overloads Property Item(ByVal index As Integer) As Control
        Get
            Return CType(Me.List(index), Control)
        End Get
        Set(ByVal Value As Control)
            Me.List(index) = Value
        End Set
    End Property

    ' Permite que se agreguen elementos de lista
    ' mediante una instrucción Add.
    Public Function Add(ByVal value As Control) As Integer
        Return (Me.List.Add(value))
    End Function

    Public Function IndexOf(ByVal value As Control) As Integer
        Return (Me.List.IndexOf(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As Control)
        Me.List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As Control)
        Me.List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As Control) As Boolean
        ' Si el valor se encuentra en la colección, devuelve True
        Return (Me.List.Contains(value))
    End Function

    ''' <summary>
    ''' Scans in list order and returns True at the first control whose Name equals controlName,
    ''' ignoring case, so "txtCode" matches a control named "TXTCODE". An empty collection returns
    ''' False.
    ''' </summary>
    Public Function Contains(ByVal controlName As String) As Boolean
        For Each t As Control In List
            If t.Name = controlName Then Return True
        Next
        Return False
    End Function

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Adds the given controls one by one through Add, so they keep the order in which they were
    ''' passed.
    ''' </summary>
    Public Sub New(ByVal ParamArray items() As Control)
        Dim i As Control
        For Each i In items
            Me.Add(i)
        Next i
    End Sub

End Class
