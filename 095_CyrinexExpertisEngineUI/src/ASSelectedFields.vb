' A typed list of ASSelectedField items built on CollectionBase. Every member forwards to the
' inner List, and reads cast the stored Object back to ASSelectedField. The DesignerSerializer
' attribute names the CodeDom serializer the designer uses to write this collection into form
' code. Items stay in the order they are added or inserted, and the same item can be added more
' than once.
Imports System.ComponentModel.Design.Serialization
Imports System.ComponentModel.Design
Imports System.CodeDom

''' -----------------------------------------------------------------------------
''' Project	 : Cyrinex.Expertis.Engine.UI
''' Class	 : SelectedFields
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Colección de SelectedFields que utilizaremos como SelectedFields del GridSearch
''' </summary>
''' -----------------------------------------------------------------------------
<DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ASSelectedFieldsSerializer, Expertis.Engine.UI.Design", GetType(CodeDomSerializer))> _
Public Class ASSelectedFields : Inherits CollectionBase


#Region "Define Overrides of Collection Methods to Enforce Type for Each Item"
    'Define Overrides of Collection Methods to Enforce Type for Each Item
    Default Public Property Item(ByVal index As Integer) As ASSelectedField
        Get
            ' An index outside 0 to Count - 1 raises ArgumentOutOfRangeException from the inner
            ' list.
            Return CType(List(index), ASSelectedField)
        End Get
        Set(ByVal Value As ASSelectedField)
            List(index) = Value
        End Set
    End Property


    Public Overloads Function Add(ByVal value As ASSelectedField) As Integer
        Return (List.Add(value))
    End Function

    ''' <summary>
    ''' Convenience overload that wraps the pair in a new ASSelectedField and returns the index it
    ''' lands at, e.g. 0 for the first item of an empty collection.
    ''' </summary>
    Public Overloads Function Add(ByVal SelectedField As String, ByVal Control As Control) As Integer
        Return (List.Add(New ASSelectedField(SelectedField, Control)))
    End Function

    ''' <summary>
    ''' IndexOf, Remove and Contains match by reference because ASSelectedField does not override
    ''' Equals. A new item holding the same field and control is not found, so IndexOf gives -1.
    ''' </summary>
    Public Function IndexOf(ByVal value As ASSelectedField) As Integer
        Return (List.IndexOf(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As ASSelectedField)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As ASSelectedField)
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As ASSelectedField) As Boolean

        ' If value is not of type ASSelectedField, this will return false.
        Return (List.Contains(value))
    End Function
#End Region


#Region " Constructores "

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Adds the array's items in array order through Add. A Nothing array raises
    ''' NullReferenceException at the For Each.
    ''' </summary>
    Public Sub New(ByVal Items() As ASSelectedField)
        MyBase.New()
        Dim Item As ASSelectedField

        For Each Item In Items
            Me.Add(Item)
        Next Item
    End Sub

#End Region


End Class
