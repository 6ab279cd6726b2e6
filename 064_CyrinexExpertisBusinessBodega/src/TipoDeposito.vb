''' <summary>Kind of a deposit (tbBdgDeposito.TipoDeposito): a tank, a barrel, a cage or a bottle rack; the operation types name the kinds they move wine between.</summary>
Public Enum TipoDeposito
    Deposito = 0
    Barrica = 1
    Jaulon = 2
    Botellero = 3
    ' The operation control's (005 BdgCtrlOperacion) name for a barrel deposit.
    Barricas = Barrica
End Enum
