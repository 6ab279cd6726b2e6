' Grid-based form that hides the ExecuteActions toolbar command on load and stops edits to an
' IDVacuna cell that already holds a value, except on grid row -1.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.General

Partial Public Class MntoTipoVacuna
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call.
	End Sub

	Private Sub MntoTipoVacuna_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		LoadConfigToolbar()
	End Sub


	Private Sub LoadConfigToolbar()
		Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
	End Sub

	Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
		With Me.Grid
			Select Case e.Column.Key
				Case "IDVacuna"
					' Cancels only when the row index isn't -1 and the current value is non-empty,
					' so a blank IDVacuna stays editable.
					e.Cancel = (.Row <> -1) And Cyrinex.Expertis.Engine.Length(.Value(e.Column.Key)) > 0
			End Select
		End With
	End Sub

End Class
