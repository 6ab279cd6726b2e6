''' <summary>
''' Shared layout for the doubtful-quantities grid, with the rejection cause lookup.
''' </summary>
Public Class frmDudosasBase
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

End Class
