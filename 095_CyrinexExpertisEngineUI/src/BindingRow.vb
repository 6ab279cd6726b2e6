' Exposes a DataRow to Windows Forms data binding as an object whose properties are its table's
' columns. BindingRow answers the property query itself: PdcBuilder builds the collection once per
' BindingRow, with one BindingPropertyDescriptor per column. Those descriptors read and write the
' column through the wrapped row. During a write they record the row, column and value in
' thread-static fields, so any read started by that write sees the new value. BindingUtil takes a
' control's value into its bound record and ends the edit.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Public Class BindingRow : Implements ICustomTypeDescriptor
    ''' <summary>
    ''' Can be Nothing when the DataTable constructor is used. The indexer then gives Nothing and
    ''' the descriptors read DBNull.Value, while the properties still come from mDT.
    ''' </summary>
    Public mDRV As DataRow
    Public mDT As DataTable
    ''' <summary>
    ''' Filled on the first GetProperties call and then kept, so columns added to the table
    ''' afterwards never show up for this BindingRow.
    ''' </summary>
    Dim mPdc As PropertyDescriptorCollection


    Public Sub New(ByVal drv As DataRow)
        Me.mDRV = drv
        If Not drv Is Nothing Then
            mDT = mDRV.Table
        End If
    End Sub


    Public Sub New(ByVal dt As DataTable)
        mDT = dt
    End Sub

    Public Function GetAttributes() As System.ComponentModel.AttributeCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetAttributes
        Return DirectCast(mDRV, ICustomTypeDescriptor).GetAttributes
    End Function

    Public Function GetClassName() As String Implements System.ComponentModel.ICustomTypeDescriptor.GetClassName
        Return DirectCast(mDRV, ICustomTypeDescriptor).GetClassName
    End Function

    Public Function GetComponentName() As String Implements System.ComponentModel.ICustomTypeDescriptor.GetComponentName
        Return DirectCast(mDRV, ICustomTypeDescriptor).GetComponentName
    End Function

    Public Function GetConverter() As System.ComponentModel.TypeConverter Implements System.ComponentModel.ICustomTypeDescriptor.GetConverter
        Return DirectCast(mDRV, ICustomTypeDescriptor).GetConverter
    End Function

    Public Function GetDefaultEvent() As System.ComponentModel.EventDescriptor Implements System.ComponentModel.ICustomTypeDescriptor.GetDefaultEvent
        Return DirectCast(mDRV, ICustomTypeDescriptor).GetDefaultEvent
    End Function

    Public Function GetDefaultProperty() As System.ComponentModel.PropertyDescriptor Implements System.ComponentModel.ICustomTypeDescriptor.GetDefaultProperty
        Return DirectCast(mDRV, ICustomTypeDescriptor).GetDefaultProperty
    End Function

    Public Function GetEditor(ByVal editorBaseType As System.Type) As Object Implements System.ComponentModel.ICustomTypeDescriptor.GetEditor
        Return DirectCast(mDRV, ICustomTypeDescriptor).GetEditor(editorBaseType)
    End Function

    Public Function GetEvents() As System.ComponentModel.EventDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(mDRV)
    End Function

    Public Function GetEvents(ByVal attributes() As System.Attribute) As System.ComponentModel.EventDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(mDRV, attributes)
    End Function

    Public Function GetProperties() As System.ComponentModel.PropertyDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetProperties
        If mPdc Is Nothing Then mPdc = PdcBuilder.Build(Me.mDT)
        Return mPdc
    End Function

    ''' <summary>
    ''' The attribute filter is not applied; this returns the same cached collection as the
    ''' parameterless overload.
    ''' </summary>
    Public Function GetProperties(ByVal attributes() As System.Attribute) As System.ComponentModel.PropertyDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetProperties
        If mPdc Is Nothing Then mPdc = PdcBuilder.Build(Me.mDT)
        Return mPdc
    End Function

    Public Function GetPropertyOwner(ByVal pd As System.ComponentModel.PropertyDescriptor) As Object Implements System.ComponentModel.ICustomTypeDescriptor.GetPropertyOwner
        Return DirectCast(mDRV, ICustomTypeDescriptor).GetPropertyOwner(pd)
    End Function

    Default Public ReadOnly Property Item(ByVal columnName As String) As Object
        Get
            ' Without a row the indexer gives Nothing. With a row, an unknown column name raises
            ' from the DataRow indexer.
            If mDRV Is Nothing Then Return Nothing
            Return mDRV(columnName)
        End Get
    End Property
End Class

''' <summary>
''' A column-backed property whose name and type come from a DataColumn. Each call expects the
''' component to be a BindingRow.
''' </summary>
Public Class BindingPropertyDescriptor : Inherits PropertyDescriptor

    Private mPropertyType As Type
    ''' <summary>
    ''' The column read and written. It can differ from the property name given to the base, though
    ''' PdcBuilder passes the same string for both.
    ''' </summary>
    Private mColName As String
    ' The row and column a binding is writing and the value it writes, while the write (and the
    ' rules and refresh it starts) runs.
    <ThreadStatic()> Private Shared sFilaEscrita As DataRow
    ''' <summary>
    ''' Being ThreadStatic, a write on one thread never changes what reads on another thread see.
    ''' Each thread starts with all three fields Nothing.
    ''' </summary>
    <ThreadStatic()> Private Shared sColumnaEscrita As String
    <ThreadStatic()> Private Shared sValorEscrito As Object

    Public Overrides Function CanResetValue(ByVal component As Object) As Boolean

        Return False
    End Function

    Public Overrides ReadOnly Property ComponentType() As System.Type
        Get
            Return GetType(BindingRow)
        End Get
    End Property

    ''' <summary>
    ''' Any exception, such as a component that is not a BindingRow or an unknown column, is caught
    ''' and the function returns Nothing.
    ''' </summary>
    Public Overrides Function GetValue(ByVal component As Object) As Object
        Try
            If DirectCast(component, BindingRow).mDRV Is Nothing Then Return DBNull.Value
            ' While a binding writes this column, the refresh the write starts (the form's rules,
            ' BusinessCalled) reads the value being written: .NET does not push a binding's value
            ' back into its control while it is writing it; Mono does, and the column still holds
            ' the old value then.
            If sFilaEscrita IsNot Nothing AndAlso sFilaEscrita Is DirectCast(component, BindingRow).mDRV AndAlso sColumnaEscrita = Me.mColName Then
                ' A Nothing being written is reported as DBNull.Value, the same marker returned
                ' when there is no row.
                Return If(sValorEscrito, DBNull.Value)
            End If
            ' Only Byte() columns turn a null into Nothing. Any other null column falls through
            ' and returns DBNull.Value from the row.
            If DirectCast(component, BindingRow).mDRV.IsNull(Me.mColName) Then
                If Me.PropertyType Is GetType(Byte()) Then
                    Return Nothing
                End If
            End If
            Return DirectCast(component, BindingRow).mDRV(Me.mColName)
        Catch
        End Try
    End Function

    Public Overrides ReadOnly Property PropertyType() As System.Type
        Get
            Return Me.mPropertyType
        End Get
    End Property

    Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
        ' If the assignment fails, for example because the value can't be converted to the
        ' column's type, the exception is swallowed and the column keeps its old value.
        Try
            If DirectCast(component, BindingRow).mDRV Is Nothing Then Return
            ' Mono's bindings write the control's value back on every validation, also unchanged:
            ' the value the row holds (an empty text for a null one) is not written again, so an
            ' unedited record does not become modified.
            Dim actual As Object = DirectCast(component, BindingRow).mDRV(Me.mColName)
            ' Example: the row holds DBNull and the control writes "". The second test matches and
            ' nothing is written. Writing "x" instead goes on to the assignment.
            If Object.Equals(actual, value) OrElse (actual Is DBNull.Value AndAlso (value Is Nothing OrElse Object.Equals(value, String.Empty))) Then Return
            ' The previous write state is saved here and restored in Finally. A nested write, such
            ' as a rule setting another column during this one, therefore gets the outer state
            ' back when it returns. The fields are also cleared if the assignment throws.
            Dim filaAnterior As DataRow = sFilaEscrita, columnaAnterior As String = sColumnaEscrita, valorAnterior As Object = sValorEscrito
            sFilaEscrita = DirectCast(component, BindingRow).mDRV
            sColumnaEscrita = Me.mColName
            sValorEscrito = value
            Try
                ' Change handlers started by this assignment run on this thread, so their GetValue
                ' calls see the three fields set just above.
                DirectCast(component, BindingRow).mDRV(Me.mColName) = value
            Finally
                sFilaEscrita = filaAnterior : sColumnaEscrita = columnaAnterior : sValorEscrito = valorAnterior
            End Try
        Catch
        End Try
    End Sub

    Public Sub New(ByVal name As String, ByVal propertyType As System.Type, ByVal colName As String)
        MyBase.New(name, Nothing)
        Me.mPropertyType = propertyType
        Me.mColName = colName
    End Sub

    Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
        Return False
    End Function


    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub ResetValue(ByVal component As Object)

    End Sub
End Class

Public Class PdcBuilder
    ''' <summary>
    ''' Builds one descriptor per column in column order, each named after its column and typed with
    ''' its DataType. Example: columns Id (Int32) and Nombre (String) give two properties, Id and
    ''' Nombre. A table with no columns gives an empty collection. A Nothing table returns Nothing,
    ''' so BindingRow.GetProperties builds again on every call.
    ''' </summary>
    Public Shared Function Build(ByVal data As DataTable) As PropertyDescriptorCollection
        If data IsNot Nothing Then
            Dim Descriptors(data.Columns.Count - 1) As BindingPropertyDescriptor
            Dim Column As DataColumn
            For Q As Integer = 0 To data.Columns.Count - 1
                Column = data.Columns(Q)
                Descriptors(Q) = New BindingPropertyDescriptor(Column.ColumnName, Column.DataType, Column.ColumnName)
            Next

            Return New PropertyDescriptorCollection(DirectCast(Descriptors, PropertyDescriptor()))
        End If
    End Function

End Class

Friend Class BindingUtil
    ''' <summary>
    ''' Compares the value passed in with the record's value of the bound field. Only when
    ''' [Global].AreDifferents reports a difference are the control's value written and the edit
    ''' ended.
    ''' </summary>
    Public Shared Function EndCurrentEdit(ByVal control As Control, ByVal propertyName As String, ByVal Value As Object) As Boolean
        ' Gives Nothing when the property has no binding, so an unbound control is left alone.
        Dim bind As Binding = control.DataBindings(propertyName)
        If Not bind Is Nothing AndAlso bind.IsBinding Then

            Dim originalValue As Object = Value
            ' Reads the field from the binding manager's current item, which is the record the
            ' binding points at.
            Dim bindedValue As Object = bind.BindingManagerBase.Current(bind.BindingMemberInfo.BindingField)

            'comparamos el valor del origen con el objeto seteado en el control
            If [Global].AreDifferents(originalValue, bindedValue) Then
                ' .NET's EndCurrentEdit takes the control's new value into the record; Mono's does not.
                ' A value the field can't hold stays out of the record, as .NET's formatting binding
                ' leaves it (Mono's throws).
                Try
                    bind.WriteValue()
                Catch ex As ArgumentException
                    ' An ArgumentException means the field can't hold the value. The record keeps
                    ' its old value and EndCurrentEdit is skipped.
                    Return False
                End Try
                bind.BindingManagerBase.EndCurrentEdit()
            End If
        End If
    End Function
End Class
