''' <summary>
''' How far the electronic invoices go (FrmSelFactElec's OpcionFichero): generate the file only,
''' generate and sign it, or generate, sign and mail it. Each step includes the ones before.
''' </summary>
Public Enum FirmaGeneracion
    Generar = 0
    Firmar = 1
    Enviar = 2
End Enum
