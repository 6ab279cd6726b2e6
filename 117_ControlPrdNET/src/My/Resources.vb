Namespace My.Resources
    ''' <summary>
    ''' My.Resources of the terminal: the same icons as the project's Resources class.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources
        Friend ReadOnly Property iFecha() As Icon
            Get
                Return Global.ControlPrdNET.Resources.iFecha
            End Get
        End Property
        Friend ReadOnly Property iOperario() As Icon
            Get
                Return Global.ControlPrdNET.Resources.iOperario
            End Get
        End Property
        Friend ReadOnly Property iOrden() As Icon
            Get
                Return Global.ControlPrdNET.Resources.iOrden
            End Get
        End Property
    End Module
End Namespace
