Partial Class NumericTextBox

    Private mblnModified As Boolean

    ''' <summary>
    ''' Whether the value was changed since the screen last cleared the flag: the production report
    ''' (045 MntCtlProdOFCompleta) sets it when its quantity changes and clears it once the lots
    ''' and components of that quantity have been asked for, so that leaving the box asks only once.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Modified() As Boolean
        Get
            Return mblnModified
        End Get
        Set(ByVal value As Boolean)
            mblnModified = value
        End Set
    End Property

End Class
