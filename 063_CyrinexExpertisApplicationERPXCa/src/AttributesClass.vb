''' <summary>
''' One attribute (a shift type, a kind of leave...) that can be laid on calendar days: its key,
''' its description and the colour its strip is painted with. The Attributes panel hands it over
''' as drag data, and the calendar's attribute menu builds one item per attribute.
''' </summary>
Public Class AttributeClass

    Private mID As String
    Private mDesc As String
    Private mColor As Color

    Public Sub New(ByVal ID As String, ByVal Desc As String, ByVal Color As Color)
        mID = ID
        mDesc = Desc
        mColor = Color
    End Sub

    Public ReadOnly Property ID() As String
        Get
            Return mID
        End Get
    End Property

    Public ReadOnly Property Desc() As String
        Get
            Return mDesc
        End Get
    End Property

    Public Property Color() As Color
        Get
            Return mColor
        End Get
        Set(ByVal Value As Color)
            mColor = Value
        End Set
    End Property

End Class

''' <summary>
''' The attributes of the table given to the calendar (dsAttributes), one AttributeClass per row,
''' read through the ID, description and colour columns the calendar names. Colours are kept in
''' the table as Win32 values (ColorTranslator), as the other colour columns of the program.
''' </summary>
Public Class AttributesClass
    Inherits CollectionBase

    Private mTable As DataTable
    Private mIDName As String
    Private mDescName As String
    Private mColorName As String

    Public Sub New(ByVal Table As DataTable, ByVal IDName As String, ByVal DescName As String, ByVal ColorName As String)
        mTable = Table
        mIDName = IDName
        mDescName = DescName
        mColorName = ColorName

        For Each dr As DataRow In Table.Rows
            If dr.RowState <> DataRowState.Deleted Then
                List.Add(New AttributeClass(CStr(dr(mIDName)), CStr(dr(mDescName) & String.Empty), TableColor(dr(mColorName))))
            End If
        Next
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As AttributeClass
        Get
            Return CType(List(index), AttributeClass)
        End Get
    End Property

    ''' <summary>
    ''' The attribute with that key, or Nothing.
    ''' </summary>
    Public Function Find(ByVal ID As String) As AttributeClass
        For Each objAttribute As AttributeClass In List
            If objAttribute.ID = ID Then Return objAttribute
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The colour of the attribute. A day with no attribute, or with a key the table does not
    ''' hold, gets the colour of a working day.
    ''' </summary>
    Public Function ReturnAttributeColor(ByVal ID As String) As Color
        Dim objAttribute As AttributeClass = Find(ID)
        If objAttribute Is Nothing Then
            Return General.DayColors.Laborable
        End If
        Return objAttribute.Color
    End Function

    ''' <summary>
    ''' The description of the attribute; empty for a key the table does not hold.
    ''' </summary>
    Public Function ReturnAttributeDesc(ByVal ID As String) As String
        Dim objAttribute As AttributeClass = Find(ID)
        If objAttribute Is Nothing Then
            Return String.Empty
        End If
        Return objAttribute.Desc
    End Function

    ''' <summary>
    ''' Writes the colours changed in the panel back into the rows of the table, so the screen
    ''' that owns the table saves them with the rest of its data.
    ''' </summary>
    Public Sub SaveAttributesTable()
        For Each dr As DataRow In mTable.Rows
            If dr.RowState <> DataRowState.Deleted Then
                Dim objAttribute As AttributeClass = Find(CStr(dr(mIDName)))
                If Not objAttribute Is Nothing Then
                    If TableColor(dr(mColorName)).ToArgb() <> objAttribute.Color.ToArgb() Then
                        dr(mColorName) = ColorTranslator.ToWin32(objAttribute.Color)
                    End If
                End If
            End If
        Next
    End Sub

    Private Shared Function TableColor(ByVal Value As Object) As Color
        If Value Is DBNull.Value OrElse CStr(Value) = String.Empty Then
            Return General.DayColors.Laborable
        End If
        Return ColorTranslator.FromWin32(CInt(Value))
    End Function

End Class
