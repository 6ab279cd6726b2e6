''' <summary>
''' A single parameterless method, UserChanged, that implementers run when notified.
''' </summary>
Public Interface IUserChangeNotification
    Sub UserChanged()
End Interface
