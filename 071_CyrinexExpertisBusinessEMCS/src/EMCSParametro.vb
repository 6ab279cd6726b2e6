''' <summary>
''' The EMCS parameters kept in tbParametro: test mode (EMCSPRUEBA: messages go to the agency's
''' test endpoints and carry the Test mark), the folder the message files are written to
''' (EMCSRUTPRO), the counter that numbers the DAAs received (EMCSCONTRC) and the serial number
''' of the certificate the messages are signed with (EMCSCERTSN).
''' </summary>
Public Class EMCSParametro
    Inherits Cyrinex.Expertis.Business.General.Parametro

    Public Function EMCSModoPruebas() As Boolean
        Return Logico("EMCSPRUEBA")
    End Function

    Public Function EMCSRutaFicherosProcesados() As String
        Return Texto("EMCSRUTPRO")
    End Function

    Public Function EMCSContadorDAAsRecepcion() As String
        Return Texto("EMCSCONTRC")
    End Function

    Public Function EMCSSerialNumberCertificate() As String
        Return Texto("EMCSCERTSN")
    End Function

    ''' <summary>Keeps the serial number of the certificate the user chose, for the next sends.</summary>
    Public Sub EMCSActualizarSerialNumberCertificate(ByVal SerialNumber As String)
        ActualizarValor("EMCSCERTSN", SerialNumber)
    End Sub
End Class
