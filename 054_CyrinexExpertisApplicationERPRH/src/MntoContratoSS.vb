' Keeps an existing IDContratoSS key read-only in the grid while leaving it typeable on an added
' row, and hides the ExecuteActions toolbar command on load.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DataTypes
Imports Cyrinex.Expertis.Business.BusinessEnum

#Region " Clase Mantenimiento "
Public Class MntoContratoSS

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                ' Cancel is True only when the position is not -1 and the key has a length above
                ' zero, so an empty key on any row stays editable.
                Case "IDContratoSS"
                    ' solo editable si se está añadiendo
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
            End Select
        End With

    End Sub

    Private Sub MntoContratoSS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub

    Private Sub LoadConfigToolbar()
        With Me.Toolbar
            .Commands.Item("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        End With
    End Sub

End Class
#End Region
