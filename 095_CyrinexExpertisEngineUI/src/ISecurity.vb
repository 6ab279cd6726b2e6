''' <summary>
''' Exposes a read-only EntityRestriction; IDataManager declares the same property.
''' </summary>
Public Interface ISecurity
    ReadOnly Property Restriction() As EntityRestriction
End Interface
