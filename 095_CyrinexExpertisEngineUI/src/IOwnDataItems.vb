''' <summary>
''' A control that reads and saves the data of its own data items (it has no host form). The form
''' that holds it leaves the controls inside it out of its data manager (FormBase.BuildCollections).
''' </summary>
Public Interface IOwnDataItems
End Interface
