' A form that reports every dialog key as handled. Main.ChangeUser shows it while the session
' closes and reopens, and closes it afterwards.
Option Compare Text

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.MSInternal", "CA905")> <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.MSInternal", "CA904")> <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Portability", "CA1901")> Partial Public Class FullScreen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Return True

    End Function

End Class
