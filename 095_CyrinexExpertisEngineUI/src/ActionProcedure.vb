''' <summary>
''' Callback type for any Sub that takes no arguments and returns nothing.
''' </summary>
Public Delegate Sub ActionProcedure()
