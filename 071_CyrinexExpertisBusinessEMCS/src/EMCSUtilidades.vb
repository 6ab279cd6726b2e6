' Converts strings to rounded decimals and copies the public fields and properties of objects into
' DataTable rows through reflection. Both table builders first create one column per public field,
' then one per public property, unwrapping Nullable types. They then fill rows, writing DBNull
' wherever a member is Nothing. The Added flag decides whether the rows stay in the Added state or
' are accepted as unchanged.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports System.Reflection

Public Class EMCSUtilidades


    ''' <summary>
    ''' Val reads only the leading numeric part, with a period as the decimal separator, before
    ''' xRound applies NumeroDecimales. So "12.5abc" gives 12.5, "3,5" gives 3, and text with no
    ''' leading number gives 0.
    ''' </summary>
    Public Shared Function StringToDecimal(ByVal s As String, Optional ByVal NumeroDecimales As Integer = 2) As Decimal
        Return CDec([Global].xRound(CDec(Val(s)), NumeroDecimales))
    End Function

    Public Shared Function GenericListToDataTable(Of T)(ByVal list As List(Of T), Optional ByVal Added As Boolean = False) As DataTable
        Dim dt As New DataTable
        Dim fields() As FieldInfo = GetType(T).GetFields()
        For Each field In fields
            ' A DataColumn cannot hold a Nullable type, so an Integer? field becomes an Integer
            ' column and its missing values are stored as DBNull.
            If Not Nullable.GetUnderlyingType(field.FieldType) Is Nothing Then
                dt.Columns.Add(field.Name, Nullable.GetUnderlyingType(field.FieldType))
            Else
                dt.Columns.Add(field.Name, field.FieldType)
            End If
        Next
        Dim properties() As PropertyInfo = GetType(T).GetProperties()
        For Each pi In properties
            If Not Nullable.GetUnderlyingType(pi.PropertyType) Is Nothing Then
                dt.Columns.Add(pi.Name, Nullable.GetUnderlyingType(pi.PropertyType))
            Else
                dt.Columns.Add(pi.Name, pi.PropertyType)
            End If
        Next
        ' Rows follow list order, and an empty list yields a table with all its columns and no
        ' rows.
        For Each item In list
            Dim row As DataRow = dt.NewRow()
            For Each FieldInfo As FieldInfo In fields
                If FieldInfo.GetValue(item) Is Nothing OrElse FieldInfo.GetValue(item) Is DBNull.Value Then
                    row(FieldInfo.Name) = DBNull.Value
                Else
                    row(FieldInfo.Name) = FieldInfo.GetValue(item)
                End If
            Next
            For Each PropertyInfo As PropertyInfo In properties
                If PropertyInfo.GetValue(item, Nothing) Is Nothing OrElse PropertyInfo.GetValue(item, Nothing) Is DBNull.Value Then
                    row(PropertyInfo.Name) = DBNull.Value
                Else
                    row(PropertyInfo.Name) = PropertyInfo.GetValue(item, Nothing)
                End If
            Next
            dt.Rows.Add(row)
        Next
        ' With Added False the rows are marked Unchanged. Passing True leaves them Added, so an
        ' adapter update would insert them.
        If Not Added Then dt.AcceptChanges()
        Return dt
    End Function

    Public Shared Function ObjectToDataTable(ByVal item As Object, Optional ByVal Added As Boolean = False) As DataTable
        ' Columns come from the runtime type of item, so an object of a derived type contributes
        ' its extra public members too.
        Dim DataTypeObject As Type = item.GetType
        Dim dt As New DataTable
        Dim fields() As FieldInfo = item.GetType.GetFields()
        For Each field In fields
            If Not Nullable.GetUnderlyingType(field.FieldType) Is Nothing Then
                dt.Columns.Add(field.Name, Nullable.GetUnderlyingType(field.FieldType))
            Else
                dt.Columns.Add(field.Name, field.FieldType)
            End If
        Next
        Dim properties() As PropertyInfo = item.GetType.GetProperties()
        For Each pi In properties
            If Not Nullable.GetUnderlyingType(pi.PropertyType) Is Nothing Then
                dt.Columns.Add(pi.Name, Nullable.GetUnderlyingType(pi.PropertyType))
            Else
                dt.Columns.Add(pi.Name, pi.PropertyType)
            End If
        Next
        ' Exactly one row is produced, filled the same way as each row in GenericListToDataTable.
        Dim row As DataRow = dt.NewRow()
        For Each FieldInfo As FieldInfo In fields
            If FieldInfo.GetValue(item) Is Nothing OrElse FieldInfo.GetValue(item) Is DBNull.Value Then
                row(FieldInfo.Name) = DBNull.Value
            Else
                row(FieldInfo.Name) = FieldInfo.GetValue(item)
            End If
        Next
        For Each PropertyInfo As PropertyInfo In properties
            If PropertyInfo.GetValue(item, Nothing) Is Nothing OrElse PropertyInfo.GetValue(item, Nothing) Is DBNull.Value Then
                row(PropertyInfo.Name) = DBNull.Value
            Else
                row(PropertyInfo.Name) = PropertyInfo.GetValue(item, Nothing)
            End If
        Next
        dt.Rows.Add(row)
        If Not Added Then dt.AcceptChanges()
        Return dt
    End Function
End Class
