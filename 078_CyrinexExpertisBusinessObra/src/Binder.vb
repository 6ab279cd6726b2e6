' Supplies a reflection binder whose value conversion happens in ChangeType. Decimal values become
' Double, values bound for an enum type are parsed from their string form, and anything else
' passes through unchanged.
Imports System.Reflection
Imports System.Globalization

Public Class Binder
    Inherits System.Reflection.Binder
    Public Overrides Function BindToField(ByVal bindingAttr As System.Reflection.BindingFlags, ByVal match() As System.Reflection.FieldInfo, ByVal value As Object, ByVal culture As System.Globalization.CultureInfo) As System.Reflection.FieldInfo

    End Function

    Public Overrides Function BindToMethod(ByVal bindingAttr As System.Reflection.BindingFlags, ByVal match() As System.Reflection.MethodBase, ByRef args() As Object, ByVal modifiers() As System.Reflection.ParameterModifier, ByVal culture As System.Globalization.CultureInfo, ByVal names() As String, ByRef state As Object) As System.Reflection.MethodBase

    End Function

    ''' <summary>
    ''' The Decimal test runs first, so a Decimal aimed at an enum type still comes back as a
    ''' Double. No other type is ever converted to the requested type; the value is returned as is.
    ''' </summary>
    Public Overrides Function ChangeType(ByVal value As Object, ByVal type As System.Type, ByVal culture As System.Globalization.CultureInfo) As Object
        If TypeOf value Is Decimal Then
            Return CDbl(value)
        ElseIf type.IsEnum Then
            ' Enum.Parse accepts either a member name or a numeric string, so both "2" and a
            ' matching name resolve. A name the enum does not define raises ArgumentException.
            Return [Enum].Parse(type, CStr(value))
        Else
            Return value
        End If
    End Function

    Public Overrides Sub ReorderArgumentArray(ByRef args() As Object, ByVal state As Object)

    End Sub

    Public Overrides Function SelectMethod(ByVal bindingAttr As System.Reflection.BindingFlags, ByVal match() As System.Reflection.MethodBase, ByVal types() As System.Type, ByVal modifiers() As System.Reflection.ParameterModifier) As System.Reflection.MethodBase

    End Function

    Public Overrides Function SelectProperty(ByVal bindingAttr As System.Reflection.BindingFlags, ByVal match() As System.Reflection.PropertyInfo, ByVal returnType As System.Type, ByVal indexes() As System.Type, ByVal modifiers() As System.Reflection.ParameterModifier) As System.Reflection.PropertyInfo

    End Function
End Class
