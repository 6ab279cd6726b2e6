''' <summary>
''' Defines a check column for the grid through its column name, caption, type and link field, and a
''' typed list of such definitions. The parameterless constructor uses the ChecksConst default name
''' "CheckField", the caption "CheckField", the Numeric type and an empty link field. The Obsolete
''' overload only casts an Integer to CheckFieldType. Caption keeps the raw text and returns it
''' through ExpertisApp.Traslate on every read. CheckFields wraps CollectionBase, names a CodeDom
''' serializer for designer code, and does not enforce unique names. Contains(columnName) scans in
''' order and returns True at the first ColumnName match. The array constructor adds items in array
''' order.
''' </summary>
Public Class CheckField

    Private mColumnName As String
    Private mLinkField As String
    Private mColumnType As CheckFieldType
    Private mCaption As String

    Public Sub New()
        Me.New(ChecksConst.CHECKFIELDSDEFAULTNAME, "CheckField", CheckFieldType.Numeric, String.Empty)
    End Sub

    <Obsolete()> _
    Public Sub New(ByVal columnName As String, ByVal caption As String, ByVal columnType As Integer, ByVal linkField As String)
        Me.mColumnName = columnName
        Me.mCaption = caption
        Me.mLinkField = linkField
        Me.mColumnType = CType(columnType, CheckFieldType)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal caption As String, ByVal columnType As CheckFieldType, ByVal linkField As String)
        Me.mColumnName = columnName
        Me.mCaption = caption
        Me.mLinkField = linkField
        Me.mColumnType = columnType
    End Sub

    Public Property ColumnName() As String
        Get
            Return Me.mColumnName
        End Get
        Set(ByVal value As String)
            Me.mColumnName = value
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return ExpertisApp.Traslate(mCaption)
        End Get
        Set(ByVal value As String)
            Me.mCaption = value
        End Set
    End Property

    Public Property LinkField() As String
        Get
            Return Me.mLinkField
        End Get
        Set(ByVal value As String)
            Me.mLinkField = value
        End Set
    End Property

    Public Property ColumnType() As CheckFieldType
        Get
            Return Me.mColumnType
        End Get
        Set(ByVal value As CheckFieldType)
            Me.mColumnType = value
        End Set
    End Property

End Class

<System.ComponentModel.Design.Serialization.DesignerSerializer( _
"Cyrinex.Expertis.Engine.UI.Design.CheckFieldsSerializer, Expertis.Engine.UI.Design", _
GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer))> _
Public Class CheckFields
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As CheckField
        Get
            Return CType(List(index), CheckField)
        End Get
        Set(ByVal Value As CheckField)
            List(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As CheckField) As Integer
        Return List.Add(value)
    End Function

    Public Function IndexOf(ByVal value As CheckField) As Integer
        Return List.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As CheckField)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As CheckField)
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As CheckField) As Boolean
        Return List.Contains(value)
    End Function

    Public Function Contains(ByVal columnName As String) As Boolean
        For Each chkField As CheckField In List
            If chkField.ColumnName = columnName Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Sub New()

    End Sub

    Public Sub New(ByVal items As CheckField())
        For Each value As CheckField In items
            Me.Add(value)
        Next
    End Sub

End Class
