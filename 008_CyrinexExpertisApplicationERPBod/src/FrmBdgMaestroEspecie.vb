''' <summary>
''' Grid maintenance of BdgMaestroEspecie, keyed and navigated by IDEspecie.
''' </summary>
Public Class FrmBdgMaestroEspecie
  Inherits Cyrinex.Expertis.Engine.UI.GridMnto

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()

    'Llamada necesaria para el Diseñador de Windows Forms.
    InitializeComponent()

    'Agregue cualquier inicialización después de la llamada a InitializeComponent().

  End Sub

End Class
