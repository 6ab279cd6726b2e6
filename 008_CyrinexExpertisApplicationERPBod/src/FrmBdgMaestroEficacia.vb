''' <summary>
''' Grid maintenance of BdgMaestroEficacia, keyed and navigated by IDEficacia.
''' </summary>
Public Class FrmBdgMaestroEficacia
  Inherits Cyrinex.Expertis.Engine.UI.GridMnto

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()

    'Llamada necesaria para el Diseñador de Windows Forms.
    InitializeComponent()

    'Agregue cualquier inicialización después de la llamada a InitializeComponent().

  End Sub

End Class
