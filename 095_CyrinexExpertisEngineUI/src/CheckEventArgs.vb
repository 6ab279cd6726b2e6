' Event-argument types for the grid's check-selector column. They carry how many rows are checked,
' how many rows the bound DataTable holds, one row's new check state, a check-all action, or a
' column about to be added to the default filter. CheckingEventArgs extends CheckedEventArgs, and
' CheckingAllEventArgs extends AllCheckedEventArgs. Each adds only a Cancel flag that a handler
' can set. The classes store values and run no logic of their own.
#Region " Checked "

''' <summary>
''' The count is read-write, so a handler can change the value after the event is created.
''' </summary>
Public Class CheckedRecordsCountEventArgs : Inherits EventArgs
    Private mCheckedRecordsCount As Integer

    Public Sub New(ByVal checkedRecordsCount As Integer)
        Me.mCheckedRecordsCount = checkedRecordsCount
    End Sub

    Public Property CheckedRecordsCount() As Integer
        Get
            Return Me.mCheckedRecordsCount
        End Get
        Set(ByVal value As Integer)
            Me.mCheckedRecordsCount = value
        End Set
    End Property
End Class

' Evento para saber cuantos datos hay en el DataTable asociado
Public Class DataRowCountEventArgs : Inherits EventArgs
    Private mDataRowCount As Integer

    Public Sub New(ByVal dataRowCount As Integer)
        Me.mDataRowCount = dataRowCount
    End Sub

    Public Property DataRowCount() As Integer
        Get
            Return Me.mDataRowCount
        End Get
        Set(ByVal value As Integer)
            Me.mDataRowCount = value
        End Set
    End Property
End Class


Public Class CheckedEventArgs : Inherits EventArgs
    Private mRow As Janus.Windows.GridEX.GridEXRow
    Private mRowData As DataRow
    Private mCheckState As CheckStates

    ''' <summary>
    ''' This overload leaves RowData as Nothing, so handlers must allow for a grid row with no
    ''' DataRow attached.
    ''' </summary>
    Public Sub New(ByVal checkState As CheckStates, ByVal row As Janus.Windows.GridEX.GridEXRow)
        Me.mRow = row
        Me.mCheckState = checkState
    End Sub

    ''' <summary>
    ''' The three values are independent; nothing here checks that rowData is the row bound to the
    ''' grid row.
    ''' </summary>
    Public Sub New(ByVal checkState As CheckStates, ByVal row As Janus.Windows.GridEX.GridEXRow, ByVal rowData As DataRow)
        Me.mRow = row
        Me.mRowData = rowData
        Me.mCheckState = checkState
    End Sub

    Public Property Row() As Janus.Windows.GridEX.GridEXRow
        Get
            Return Me.mRow
        End Get
        Set(ByVal value As Janus.Windows.GridEX.GridEXRow)
            Me.mRow = value
        End Set
    End Property

    Public Property RowData() As DataRow
        Get
            Return Me.mRowData
        End Get
        Set(ByVal value As DataRow)
            Me.mRowData = value
        End Set
    End Property

    Public Property CheckState() As CheckStates
        Get
            Return Me.mCheckState
        End Get
        Set(ByVal value As CheckStates)
            Me.mCheckState = value
        End Set
    End Property
End Class

#End Region

#Region " Adding Column To DefaultFilter "  

''' <summary>
''' The column is settable, so a handler can swap or adjust the column before the code raising the
''' event reads it back.
''' </summary>
Public Class AddingColumnToDFilter : Inherits EventArgs
    Private mColumn As Janus.Windows.GridEX.GridEXColumn


    Public Sub New(ByVal col As Janus.Windows.GridEX.GridEXColumn)
        Me.mColumn = col

    End Sub

    Public Property Column() As Janus.Windows.GridEX.GridEXColumn
        Get
            Return Me.mColumn
        End Get
        Set(ByVal value As Janus.Windows.GridEX.GridEXColumn)
            Me.mColumn = value

        End Set
    End Property
End Class

#End Region

''' <summary> Guarda el estado del check del row seleccionado desde "Expertis.CheckSelector" </summary>
Public Class CheckingEventArgs : Inherits CheckedEventArgs
    Private mCancel As Boolean

    ''' <summary>
    ''' Only the two-argument base constructor is chained, so RowData starts as Nothing unless it is
    ''' set later through the property.
    ''' </summary>
    Public Sub New(ByVal checkState As CheckStates, ByVal row As Janus.Windows.GridEX.GridEXRow)
        MyBase.New(checkState, row)
    End Sub

    ''' <summary> Cancela el evento de Checking </summary>
    Public Property Cancel() As Boolean
        Get
            Return Me.mCancel
        End Get
        Set(ByVal value As Boolean)
            Me.mCancel = value
        End Set
    End Property
End Class

#Region " Checked All "

Public Class AllCheckedEventArgs : Inherits EventArgs
    Private mCheckAction As CheckAction

    Public Sub New(ByVal checkAction As CheckAction)
        Me.mCheckAction = checkAction
    End Sub

    ''' <summary> Marca/Desmarca todo el grid del row seleccionado desde "Expertis.CheckSelector" </summary>
    ReadOnly Property CheckAction() As CheckAction
        Get
            Return Me.mCheckAction
        End Get
    End Property
End Class

Public Class CheckingAllEventArgs : Inherits AllCheckedEventArgs
    Private mCancel As Boolean

    Public Sub New(ByVal checkAction As CheckAction)
        MyBase.New(checkAction)
    End Sub

    ''' <summary> Cancela la acción de marcar/desmarcar todo del check del row seleccionado desde "Expertis.CheckSelector"  </summary>
    Public Property Cancel() As Boolean
        Get
            Return Me.mCancel
        End Get
        Set(ByVal value As Boolean)
            Me.mCancel = value
        End Set
    End Property
End Class

#End Region
