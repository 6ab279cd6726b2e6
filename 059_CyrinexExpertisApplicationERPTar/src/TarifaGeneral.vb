' Opens maintenance forms filtered to a single tariff or customer ID, and holds the aliases,
' action captions and icon names that go with them.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.CommandResult
Imports Cyrinex.Expertis.Engine.UI.CommandResult.Actions

Public Module TarifaGeneral

  Public Sub VerTarifa(ByVal idTarifa As String)
    ' Length's result acts as a Boolean, so any nonzero value opens the form and zero skips the
    ' call.
    If Length(idTarifa) Then ExpertisApp.OpenForm(AliasMntoTarifa, _
                                  New StringFilterItem("IDTarifa", idTarifa), Nothing, Nothing)
  End Sub

  Public Sub VerCliente(ByVal idCliente As String)
    If Length(idCliente) Then ExpertisApp.OpenForm(AliasMntoCliente, _
                                  New StringFilterItem("IDCliente", idCliente), Nothing, Nothing)
  End Sub

  Public Const TextoAccionMntoTarifa As String = "Ver Tarifa"
  Public Const TextoAccionMntoCliente As String = "Ver Cliente"
  ''' <summary>
  ''' VerTarifa and VerCliente pass these aliases to OpenForm to pick the form.
  ''' </summary>
  Public Const AliasMntoTarifa As String = "MTAR"
  Public Const AliasMntoCliente As String = "MCLIENTE"
  Public Const IconoMntoTarifa As String = "xTarifas.ICO"
  Public Const IconoMntoCliente As String = "xClientes.ico"

End Module
