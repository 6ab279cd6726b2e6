' Delegate signatures for a parameterless callback and for a callback that receives a date.
#Region "Delegados"
Public Delegate Sub ActionProcedure()
Public Delegate Sub CalendarProcedure(ByVal objDate As Date)
#End Region
