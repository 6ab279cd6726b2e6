''' <summary>
''' Operation of a SILICIE message: entries sent (alta: Envio, Suministro), cancelled (baja: Anulado) or
''' queried. Names callers use for one operation share its value (GeneralSilicie.GetNombreFichero
''' writes A-, B-, C- for them).
''' </summary>
Public Enum SilicieTipoOperacion
    Alta = 1
    Envio = 1
    Suministro = 1
    Baja = 2
    Anulado = 2
    Consulta = 3
End Enum
