' Form whose caption is the product name plus a fixed suffix, set after designer setup.
Imports Cyrinex.Expertis.Engine.UI.Resources

Public Class UpdateProgressbar
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		Me.Text = Resources.ProductName & " - Actualizar"
	End Sub
End Class
