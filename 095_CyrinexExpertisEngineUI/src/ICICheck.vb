' Declares the contract for a component that keeps a set of checked records over Janus GridEX
' rows. It has before and after events around checking one record or all of them, events for
' changes in row and checked counts, and events for column filtering. The checked rows come back
' as a DataTable alongside their count. The checks can be persisted under a returned Guid and
' deleted again.
Imports System.Data
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Public Interface ICICheck

    Event CheckingAllRecord(ByVal sender As Object, ByVal e As CheckingAllEventArgs)
    Event AllRecordChecked(ByVal sender As Object, ByVal e As AllCheckedEventArgs)
    Event CheckingRecord(ByVal sender As Object, ByVal e As CheckingEventArgs)
    Event RecordChecked(ByVal sender As Object, ByVal e As CheckedEventArgs)
    Event DataRowCountChanged(ByVal sender As Object, ByVal e As DataRowCountEventArgs)
    Event CheckedRecordsCountChanged(ByVal sender As Object, ByVal e As CheckedRecordsCountEventArgs)
    Event DraggingColumnToFilter(ByVal sender As Object, ByVal e As ColumnActionCancelEventArgs)
    Event AddingColumnToDFilter(ByVal sender As Object, ByVal e As AddingColumnToDFilter)

    ReadOnly Property IsChecking() As Boolean
    Property CheckFields() As CheckFields
    Property UseCheck() As Boolean
    Property KeyField() As String
    Property AddToDFilterCommandVisible() As Boolean
    Property AutoResizeColumnsCommandVisible() As Boolean
    ReadOnly Property CheckedRecords() As DataTable
    ReadOnly Property DataRowCount() As Integer
    Property Filter() As Engine.Filter
    ReadOnly Property CheckedRecordsCount() As Integer
    Property SourceMenuText() As String
    Property RequeryManually() As Boolean

    ''' <summary>
    ''' Each of CheckRecord and UnCheckRecord has three overloads: no argument, a GridEXRow, or an
    ''' integer row position.
    ''' </summary>
    Overloads Sub CheckRecord()
    Overloads Sub CheckRecord(ByVal row As GridEXRow)
    Overloads Sub CheckRecord(ByVal rowPosition As Integer)
    Overloads Sub UnCheckRecord()
    Overloads Sub UnCheckRecord(ByVal row As GridEXRow)
    Overloads Sub UnCheckRecord(ByVal rowPosition As Integer)
    Sub CheckAllRecords()
    Sub UnCheckAllRecords()
    Sub ShowAllCheckedRecords()

    ''' <summary>
    ''' These public raisers cover five of the eight events; CheckingAllRecord, AllRecordChecked and
    ''' DraggingColumnToFilter have no raiser declared here.
    ''' </summary>
    Sub OnAddingColumnToDFilter(ByVal e As AddingColumnToDFilter)
    Sub OnCheckingRecord(ByVal e As CheckingEventArgs)
    Sub OnRecordChecked(ByVal e As CheckedEventArgs)
    Sub OnDataRowCountChanged(ByVal e As DataRowCountEventArgs)
    Sub OnCheckedRecordsCountChanged(ByVal e As CheckedRecordsCountEventArgs)


    ''' <summary>
    ''' Pairs with DeleteServerChecks, which takes no identifier.
    ''' </summary>
    Function SaveServerChecks() As Guid 'Return ID de Persistencia
    Sub DeleteServerChecks()
End Interface
