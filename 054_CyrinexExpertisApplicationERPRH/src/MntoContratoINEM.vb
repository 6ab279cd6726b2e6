' Blocks edits to an existing IDContratoInem key in the grid and, on load, hides the
' ExecuteActions toolbar command. Option Compare Text makes the Select Case key test
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DataTypes
Imports Cyrinex.Expertis.Business.BusinessEnum

#Region " Clase Mantenimiento "
Public Class MntoContratoInem

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region " Propiedades gestionables desde la clase derivada "

#End Region

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                ' The non-short-circuit And evaluates both sides. The edit is allowed on position
                ' -1 or an empty key, so row 0 with a key of length 3 is cancelled.
                Case "IDContratoInem"
                    ' solo editable si se está añadiendo
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
            End Select
        End With

    End Sub

    Private Sub MntoContratoInem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub

    Private Sub LoadConfigToolbar()
        With Me.Toolbar
            .Commands.Item("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        End With
    End Sub

End Class
#End Region
