' Lets a component carry a FieldRestriction.
Imports System.ComponentModel

Public Interface IFieldSecurity
    ''' <summary>
    ''' The property is kept out of designer-generated code, and the designer treats the None member
    ''' as its default.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <DefaultValue(GetType(FieldRestriction), "None")> _
    Property FieldRestriction() As FieldRestriction
End Interface
