' Wraps the session's shared enumeration table, exposing the rows for one enumeration as a
' DataView filtered on its Name column, and fills Janus grid column value lists from such views.
' Shared members build a fresh view on each call, while an instance builds one view in its
' constructor and reuses it.
Imports System.Data
Imports Janus.Windows.GridEX
Imports System.ComponentModel

Public Class EnumData
    Public Const NameFieldKey As String = "Name"
    Public Const MemberNameFieldKey As String = "MemberName"
    Public Const ValueFieldKey As String = "Value"

    Public Const TextFieldKey As String = "Text"

    Private mstrEnumName As String
    Private mdv As DataView


    Public ReadOnly Property EnumName() As String
        Get
            Return mstrEnumName
        End Get
    End Property

    Public Sub New(ByVal enumName As String)
        mstrEnumName = enumName
        mdv = EnumView(mstrEnumName)
    End Sub

    ''' <summary>
    ''' Only Type.Name is used, without the namespace, so two enums sharing a simple name map to the
    ''' same rows.
    ''' </summary>
    Public Sub New(ByVal enumType As Type)
        Me.New(enumType.Name)
    End Sub
    Public ReadOnly Property EnumView() As DataView
        Get
            Return mdv
        End Get
    End Property


    ''' <summary>The quality queries' name for EnumView (011): the enumeration's values as a view.</summary>
    Public Shared Function GetEnum(ByVal enumName As String) As DataView
        Return EnumView(enumName)
    End Function

    ''' <summary>
    ''' AdoFilterComposer turns the Name equality filter into an ADO RowFilter expression. An empty
    ''' or Nothing name returns Nothing instead of an unfiltered view, and each call creates a new
    ''' DataView over the same table.
    ''' </summary>
    Public Shared ReadOnly Property EnumView(ByVal enumName As String) As DataView
        Get
            If Len(enumName) > 0 Then
                Dim f As New Filter
                Dim afc As New AdoFilterComposer
                f.Add(NameFieldKey, FilterOperator.Equal, enumName)
                Dim dv As New DataView(ExpertisApp.SessionDescriptor.Enums)
                dv.RowFilter = afc.ComposeFilter(f)
                Return dv
            End If
            Return Nothing
        End Get
    End Property



    Public Shared ReadOnly Property EnumView(ByVal enumType As Type) As DataView
        Get
            Return EnumView(enumType.Name)
        End Get
    End Property


    Public Shared Sub PopulateValueList(ByVal enumName As String, ByVal col As GridEXColumn)
        PopulateValueList(EnumView(enumName), col)
    End Sub

    Public Shared Sub PopulateValueList(ByVal enumType As Type, ByVal col As GridEXColumn)
        PopulateValueList(EnumView(enumType.Name), col)
    End Sub

    Public Sub PopulateValueList(ByVal col As GridEXColumn)
        PopulateValueList(mdv, col)
    End Sub

    ''' <summary>
    ''' Makes the column a drop-down list that stores the view's Value column and displays its Text
    ''' column; a NoEdit column keeps NoEdit.
    ''' </summary>
    Private Shared Sub PopulateValueList(ByVal data As DataView, ByVal col As GridEXColumn)
        If col.HasValueList = False Then
            col.HasValueList = True
        End If
        If col.EditType <> EditType.NoEdit AndAlso col.EditType <> EditType.DropDownList Then
            col.EditType = EditType.DropDownList
        End If
        col.ValueList.PopulateValueList(data, ValueFieldKey, TextFieldKey)
    End Sub

    Public Shared ReadOnly Property Table() As DataTable
        Get
            Return ExpertisApp.SessionDescriptor.Enums
        End Get
    End Property


End Class
