' Gets the client certificate used to sign service calls from the current user's personal
' certificate store. A setting chooses between prompting every time and looking up a saved serial
' number. The lookup falls back to the selection dialog, and then saves the serial of the chosen
' certificate so later lookups find it without asking.
Imports System
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports System.Security.Cryptography.Pkcs

Public Class SilicieSecurity
    Public Function GetCertificateX509_2() As X509Certificate2
        Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)

        ' The store is opened read-only and closed in Finally, even if selection throws.
        store.Open(OpenFlags.ReadOnly)
        Try
            GetCertificateX509_2 = GetCertificado(store)
        Finally
            store.Close()
        End Try
    End Function

    Private Function GetCertificado(ByVal store As X509Store) As Object
        Dim oCertificate As X509Certificate2
        Dim bSelectAlways As Boolean
        bSelectAlways = GeneralSilicie.SolicitarCertificadoSiempre
        If bSelectAlways Then
            oCertificate = Me.SelectCertificateX509_2(store)
        Else
            oCertificate = Me.SearchCertificateX509_2(store)
        End If
        Return oCertificate
    End Function

    Private Function SelectCertificateX509_2(ByVal store As X509Store) As X509Certificate2
        Dim oCertificate As X509Certificate2 = Nothing

        ' SingleSelection lets the user pick at most one certificate, so the first item is the
        ' user's choice. Cancelling gives an empty collection, and the user sees a message.
        Dim oCertificates As X509Certificate2Collection = X509Certificate2UI.SelectFromCollection(store.Certificates, ExpertisApp.Traslate("Certificados Instalados"), ExpertisApp.Traslate("Seleccione un Certificado"), X509SelectionFlag.SingleSelection)
        If oCertificates Is Nothing OrElse oCertificates.Count = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado ningún Certificado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            oCertificate = oCertificates(0)
        End If
        Return oCertificate
    End Function

    Private Function SearchCertificateX509_2(ByVal store As X509Store) As X509Certificate2
        Dim oCertificates As X509Certificate2Collection
        Dim oCertificate As X509Certificate2

        Dim sSerialNumber As String = GeneralSilicie.NumeroSerieCertificado
        ' validOnly is True, so a certificate that fails validation, such as an expired one, is
        ' not matched even if its serial is saved. The user is then asked to choose one.
        oCertificates = store.Certificates.Find(X509FindType.FindBySerialNumber, sSerialNumber, True)
        If oCertificates Is Nothing OrElse oCertificates.Count = 0 Then
            oCertificate = Me.SelectCertificateX509_2(store)
            If Not (oCertificate Is Nothing) Then
                ' Saved only when the user actually picks a certificate. Cancelling leaves the old
                ' serial in place.
                GeneralSilicie.ActualizarNumeroSerie(oCertificate.SerialNumber)
            End If
        Else
            oCertificate = oCertificates(0)
        End If
        Return oCertificate
    End Function

End Class
