''' <summary>
''' Six named codes numbered explicitly 1 to 6; zero matches no member.
''' </summary>
Friend Enum enumTipoDocIdent
    NIF = 1
    NIFOperadorIntra = 2
    Pasaporte = 3
    DocOficialPais = 4
    CertificiadoResiFiscal = 5
    OtroDoc = 6
End Enum
