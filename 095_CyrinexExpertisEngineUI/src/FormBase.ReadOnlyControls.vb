Partial Class FormBase

    ''' <summary>
    ''' True when the screen's record can't be changed, because the user's restrictions on its
    ''' entity deny updating it. The screens open their notes dialogs read-only then.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReadOnlyControls() As Boolean
        Get
            Return (Restriction And EntityRestriction.DenyUpdate) <> 0
        End Get
    End Property

End Class
