' Routes the SuministroLRBienesInversion, ConsultaLRBienesInversion and AnulacionLRBienesInversion
' web-service calls to one of four generated siiService proxies, chosen by the inherited
' _HaciendaFichero value: the araba, bizkaia or gipuzkoa variant, or the base SIIBienes proxy for
' any other value. Each Convertir method maps a request built on the base SIIBienes types onto the
' same-named type of the selected variant through General.Convertir. A caller converts first and
' then passes the result to the matching send method while _HaciendaFichero keeps the same value,
' so the object type and the proxy agree. Every send method builds a fresh proxy per call, points
' it at the given url, attaches the certificate when one is given and returns the service reply as
' Object.
Option Compare Text
Imports Cyrinex.Expertis.Business.SII
Imports SIIBienes = Cyrinex.Expertis.Business.SII.BienesInversion
Imports System.Security.Cryptography.X509Certificates
Imports System.Net
Imports System.Net.Security
Namespace ControladorServicio
''' <summary>
''' Keeps no state of its own; _HaciendaFichero and ServerCertificateValidationCallback both come
''' from TratamientoHacienda.
''' </summary>
Public Class BienesInversion
    Inherits TratamientoHacienda

    ''' <summary>
    ''' bienesInversion goes to the proxy untouched, so it must already be of the type that proxy
    ''' expects, typically the output of ConvertirSuministroBienes under the same _HaciendaFichero;
    ''' exceptions from the web call are not caught here and reach the caller.
    ''' </summary>
    Function SuministroLRBienesInversion(ByVal url As String, ByVal Cert As X509Certificate2, ByVal bienesInversion As Object) As Object
        Dim _ret As Object = Nothing

        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then
            Dim _proxyBienes As New SIIBienes.araba.siiService
            _proxyBienes.Url = url
            ' When Cert is Nothing the request is sent without a client certificate.
            If Not Cert Is Nothing Then
                _proxyBienes.ClientCertificates.Add(Cert)
            End If
            ' ServicePointManager is process-wide, so this hook stays in force for every later
            ' HTTPS request in the application domain, including the Bizkaia and default branches,
            ' which never assign it themselves.
            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            _ret = _proxyBienes.SuministroLRBienesInversion(bienesInversion)
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then
            Dim _proxyBienes As New SIIBienes.bizkaia.siiService
            _proxyBienes.Url = url
            If Not Cert Is Nothing Then
                _proxyBienes.ClientCertificates.Add(Cert)
            End If
            _ret = _proxyBienes.SuministroLRBienesInversion(bienesInversion)
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then
            Dim _proxyBienes As New SIIBienes.gipuzkoa.siiService
            _proxyBienes.Url = url
            If Not Cert Is Nothing Then
                _proxyBienes.ClientCertificates.Add(Cert)
            End If
            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            _ret = _proxyBienes.SuministroLRBienesInversion(bienesInversion)
        Else
            ' Fallback for any _HaciendaFichero value outside the three named ones, using the base
            ' SIIBienes proxy.
            Dim _proxyBienes As New SIIBienes.siiService
            _proxyBienes.Url = url
            If Not Cert Is Nothing Then
                _proxyBienes.ClientCertificates.Add(Cert)
            End If

            _ret = _proxyBienes.SuministroLRBienesInversion(bienesInversion)


        End If

        Return _ret
    End Function
    ''' <summary>
    ''' Example: with _HaciendaFichero set to SIIGipuzkoaHacienda, the caller gets
    ''' General.Convertir's result for SIIBienes.gipuzkoa.SuministroLRBienesInversion. With any
    ''' other value outside the three, obj comes back unchanged, which is the type the Else branch
    ''' of SuministroLRBienesInversion sends through the base proxy.
    ''' </summary>
    Public Function ConvertirSuministroBienes(ByVal obj As SIIBienes.SuministroLRBienesInversion) As Object
        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then
            Dim _obj As SIIBienes.araba.SuministroLRBienesInversion = General.Convertir(obj, GetType(SIIBienes.araba.SuministroLRBienesInversion))
            Return _obj
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then

            Dim _obj As SIIBienes.bizkaia.SuministroLRBienesInversion = General.Convertir(obj, GetType(SIIBienes.bizkaia.SuministroLRBienesInversion))
            Return _obj

        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then

            Dim _obj As SIIBienes.gipuzkoa.SuministroLRBienesInversion = General.Convertir(obj, GetType(SIIBienes.gipuzkoa.SuministroLRBienesInversion))
            Return _obj
        End If

        ' Reached only when no province branch matched, so no conversion takes place.
        Return obj
    End Function

    ''' <summary>
    ''' Follows the same dispatch as SuministroLRBienesInversion, but calls the query operation;
    ''' bienesInversion is expected to come from ConvertirConsultaBienes under the same
    ''' _HaciendaFichero.
    ''' </summary>
    Public Function ConsultaLRBienesInversion(ByVal url As String, ByVal Cert As X509Certificate2, ByVal bienesInversion As Object) As Object
        Dim _ret As Object = Nothing

        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then

            Dim _proxyBienes As New SIIBienes.araba.siiService

            _proxyBienes.Url = url
            If Not Cert Is Nothing Then
                _proxyBienes.ClientCertificates.Add(Cert)
            End If

            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback

            _ret = _proxyBienes.ConsultaLRBienesInversion(bienesInversion)

        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then

            Dim _proxyBienes As New SIIBienes.bizkaia.siiService
            _proxyBienes.Url = url
            If Not Cert Is Nothing Then
                _proxyBienes.ClientCertificates.Add(Cert)
            End If
            _ret = _proxyBienes.ConsultaLRBienesInversion(bienesInversion)

        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then

            Dim _proxyBienes As New SIIBienes.gipuzkoa.siiService
            _proxyBienes.Url = url
            If Not Cert Is Nothing Then
                _proxyBienes.ClientCertificates.Add(Cert)
            End If

            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback

            _ret = _proxyBienes.ConsultaLRBienesInversion(bienesInversion)

        Else

            Dim _proxyBienes As New SIIBienes.siiService
            _proxyBienes.Url = url
            If Not Cert Is Nothing Then
                _proxyBienes.ClientCertificates.Add(Cert)
            End If
            _ret = _proxyBienes.ConsultaLRBienesInversion(bienesInversion)

        End If

        Return _ret
    End Function
    ''' <summary>
    ''' Converts a base LRConsultaBienesInversionType for the query call, following the same
    ''' three-way choice as ConvertirSuministroBienes and returning obj unchanged for any other
    ''' _HaciendaFichero value.
    ''' </summary>
    Public Function ConvertirConsultaBienes(ByVal obj As SIIBienes.LRConsultaBienesInversionType) As Object
        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then
            Dim _obj As SIIBienes.araba.LRConsultaBienesInversionType = General.Convertir(obj, GetType(SIIBienes.araba.LRConsultaBienesInversionType))
            Return _obj
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then

            Dim _obj As SIIBienes.bizkaia.LRConsultaBienesInversionType = General.Convertir(obj, GetType(SIIBienes.bizkaia.LRConsultaBienesInversionType))
            Return _obj

        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then

            Dim _obj As SIIBienes.gipuzkoa.LRConsultaBienesInversionType = General.Convertir(obj, GetType(SIIBienes.gipuzkoa.LRConsultaBienesInversionType))
            Return _obj
        End If

        Return obj
    End Function

    ''' <summary>
    ''' Sends a cancellation request through the proxy chosen by _HaciendaFichero; bienesInversion
    ''' is expected to be the output of ConvertirAnulacionBienes for the same value.
    ''' </summary>
    Public Function AnulacionLRBienesInversion(ByVal url As String, ByVal Cert As X509Certificate2, ByVal bienesInversion As Object) As Object
        Dim _ret As Object = Nothing

        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then

            Dim _proxyInversion As New SIIBienes.araba.siiService

            _proxyInversion.Url = url
            If Not Cert Is Nothing Then
                _proxyInversion.ClientCertificates.Add(Cert)
            End If

            ' Rewrites the global certificate hook on every Araba call, so repeated calls simply
            ' store the same delegate again.
            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback

            _ret = _proxyInversion.AnulacionLRBienesInversion(bienesInversion)

        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then

            Dim _proxyInversion As New SIIBienes.bizkaia.siiService
            _proxyInversion.Url = url
            If Not Cert Is Nothing Then
                _proxyInversion.ClientCertificates.Add(Cert)
            End If
            _ret = _proxyInversion.AnulacionLRBienesInversion(bienesInversion)

        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then

            Dim _proxyInversion As New SIIBienes.gipuzkoa.siiService
            _proxyInversion.Url = url
            If Not Cert Is Nothing Then
                _proxyInversion.ClientCertificates.Add(Cert)
            End If

            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback

            _ret = _proxyInversion.AnulacionLRBienesInversion(bienesInversion)

        Else

            Dim _proxyInversion As New SIIBienes.siiService
            _proxyInversion.Url = url
            If Not Cert Is Nothing Then
                _proxyInversion.ClientCertificates.Add(Cert)
            End If

            _ret = _proxyInversion.AnulacionLRBienesInversion(bienesInversion)

        End If

        Return _ret
    End Function
    ''' <summary>
    ''' Converts a base BajaLRBienesInversion into its araba, bizkaia or gipuzkoa counterpart for
    ''' AnulacionLRBienesInversion; with any other _HaciendaFichero value it is returned as is.
    ''' </summary>
    Public Function ConvertirAnulacionBienes(ByVal obj As SIIBienes.BajaLRBienesInversion) As Object
        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then
            Dim _obj As SIIBienes.araba.BajaLRBienesInversion = General.Convertir(obj, GetType(SIIBienes.araba.BajaLRBienesInversion))
            Return _obj
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then

            Dim _obj As SIIBienes.bizkaia.BajaLRBienesInversion = General.Convertir(obj, GetType(SIIBienes.bizkaia.BajaLRBienesInversion))
            Return _obj

        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then

            Dim _obj As SIIBienes.gipuzkoa.BajaLRBienesInversion = General.Convertir(obj, GetType(SIIBienes.gipuzkoa.BajaLRBienesInversion))
            Return _obj
        End If

        Return obj
    End Function

End Class
End Namespace
