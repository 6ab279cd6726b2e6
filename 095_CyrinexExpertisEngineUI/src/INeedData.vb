' Declares the contract for data items served per DataProviderActions value. SetData hands an item
' a table for an action, and CancelData and UpdatedData cover its changes. Items carry an update
' order, an ID and an optional parent linked through parent and child field-name arrays.
' IProviderControl extends this with entity, view and field names.
Imports System.Data

Public Interface INeedData
    ReadOnly Property Name() As String
    ReadOnly Property UpdatedData() As UpdatedData
    Property DataManager() As IDataManager

    ''' <summary>
    ''' Related data that the item needs for the given action; the data manager reads it for every
    ''' action it prepares.
    ''' </summary>
    Default ReadOnly Property NeededData(ByVal action As DataProviderActions) As RelatedData

    Sub SetData(ByVal action As DataProviderActions, ByVal data As DataTable)
    Sub CancelData()
    Sub BusinessCalled()
    ReadOnly Property BusinessRulesByDataManager() As Boolean
    Property UpdateOrder() As Integer
    ReadOnly Property ID() As Integer
    Property ParentData() As INeedData

    Function GetCurrentID(Optional ByVal generate As Boolean = True) As Guid
    ''' <summary>
    ''' Because row is passed ByRef, an implementation may replace the row reference the caller
    ''' holds.
    ''' </summary>
    Sub SetCurrentLink(ByVal parentLinkFields() As String, _
       ByVal linkFields() As String, ByRef row As DataRow)
    Property LinkFields() As String()
    Property ParentLinkFields() As String()
End Interface

''' <summary>
''' Inherits every INeedData member and adds the entity name, the view name, and the primary and
''' secondary data fields as strings.
''' </summary>
Public Interface IProviderControl
    Inherits INeedData

    Property EntityName() As String
    Property ViewName() As String
    Property PrimaryDataFields() As String
    Property SecondaryDataFields() As String

End Interface
