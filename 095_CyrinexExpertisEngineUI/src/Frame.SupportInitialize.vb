''' <summary>
''' A frame takes part in its form's initialization (designers that hold a filter panel as a frame
''' begin and end it as an ISupportInitialize, 056's CIAjustarCobros and CIAjustarPagos): its layout
''' is suspended from BeginInit and laid out again at EndInit.
''' </summary>
Partial Public Class Frame
    Implements System.ComponentModel.ISupportInitialize

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        Me.SuspendLayout()
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        Me.ResumeLayout(True)
    End Sub

End Class
