Partial Class FormBase

    ''' <summary>
    ''' .NET's binding manager takes into the record, when an edit ends (EndCurrentEdit), the values
    ''' put in bound controls since each last showed its field (typed, or set by the screen's code in
    ''' a control that never had the focus); Mono's does not, and the refresh that follows a business
    ''' call (BusinessCalled1) then shows the field's old value again in such a control. These members
    ''' keep the bindings whose control holds such a value, and write them before the edit ends.
    ''' </summary>
    Private mBindingsPendientes As New List(Of Binding)
    Private mBindingsMostrando As New List(Of Binding)

    ''' <summary>Follows a binding made by MakeDataBindings: its control's changes and its field's showings.</summary>
    Private Sub SeguirValorPendiente(ByVal b As Binding)
        AddHandler b.Format, AddressOf BindingMostrando
        Dim pd As System.ComponentModel.PropertyDescriptor = System.ComponentModel.TypeDescriptor.GetProperties(b.Control)(b.PropertyName)
        If pd IsNot Nothing Then pd.AddValueChanged(b.Control, Sub(sender As Object, e As EventArgs) ControlCambiado(b))
    End Sub

    ''' <summary>
    ''' The field is about to be shown in the control: the control no longer holds a value of its
    ''' own, and the change the showing makes (when the control shows something else) is no edit.
    ''' </summary>
    Private Sub BindingMostrando(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        Dim b As Binding = DirectCast(sender, Binding)
        mBindingsPendientes.Remove(b)
        Dim pd As System.ComponentModel.PropertyDescriptor = System.ComponentModel.TypeDescriptor.GetProperties(b.Control)(b.PropertyName)
        If pd Is Nothing Then Exit Sub
        Dim actual As Object = pd.GetValue(b.Control)
        Dim mostrado As Object = If(e.Value Is DBNull.Value, Nothing, e.Value)
        Dim iguales As Boolean
        If pd.PropertyType Is GetType(String) Then
            iguales = (CStr(If(actual, String.Empty)) = Convert.ToString(If(mostrado, String.Empty)))
        Else
            iguales = Object.Equals(actual, mostrado)
        End If
        If Not iguales AndAlso Not mBindingsMostrando.Contains(b) Then mBindingsMostrando.Add(b)
    End Sub

    Private Sub ControlCambiado(ByVal b As Binding)
        If mBindingsMostrando.Remove(b) Then Exit Sub
        If Not mBindingsPendientes.Contains(b) Then mBindingsPendientes.Add(b)
    End Sub

    ''' <summary>Writes into the record the values the controls hold and have not given it yet.</summary>
    Private Sub TomarValoresPendientes()
        For Each b As Binding In mBindingsPendientes.ToArray()
            If b.IsBinding Then b.WriteValue()
        Next
        mBindingsPendientes.Clear()
    End Sub

End Class
