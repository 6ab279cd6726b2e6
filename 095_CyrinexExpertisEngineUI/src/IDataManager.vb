' Declares the contract for an object that coordinates INeedData items. Items are added and
' removed, bindings are made, and business rules are called by entity name. Edit events are bound
' on a DataTable, and the object exposes retrieve and update information plus an
' EntityRestriction.
Imports System.Windows.Forms

Public Interface IDataManager
    ReadOnly Property Name() As String
    Sub AddDataItem(ByVal dataItem As INeedData)
    Sub RemoveDataItem(ByVal dataItem As INeedData)
    Function HasBindings(ByVal dataItem As INeedData) As Boolean
    Sub TryDataBinding(ByVal control As System.Windows.Forms.Control, ByVal binding As System.Windows.Forms.Binding)

    Sub MakeDataBindings()

    ReadOnly Property RetrieveDataInfo() As RetrieveData
    ReadOnly Property UpdateDataInfo() As UpdateData

    Property EntityName() As String
    Property ViewName() As String
    Property NavigationFields() As String
    Function GetDataItems() As INeedData()
    ''' <summary>
    ''' INeedData declares BusinessCalled and BusinessRulesByDataManager too, so a manager and its
    ''' items share these members.
    ''' </summary>
    Sub BusinessCalled()
    Function CallBusinessRules(ByVal entityName As String, ByVal data As BusinessCallData, Optional ByVal retrieveDataObj As RetrieveData = Nothing) As BusinessData
    ReadOnly Property BusinessRulesByDataManager() As Boolean

    Sub BindEditEvents(ByVal table As DataTable)

    ReadOnly Property Restriction() As EntityRestriction
End Interface
