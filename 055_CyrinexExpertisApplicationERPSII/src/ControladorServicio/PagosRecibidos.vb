' Sends and queries SuministroLRPagosRecibidas and ConsultaLRPagosRecibidas data through one of
' four generated siiService proxies, chosen by the inherited _HaciendaFichero value: the araba,
' bizkaia or gipuzkoa variant, or the base SIIPagos proxy otherwise. Each send method takes an
' Object that is passed to the proxy untouched, so the caller first runs the matching Convertir
' method under the same _HaciendaFichero to get the variant's type. Proxies are created per call,
' so a call shares no connection state with the next one, apart from the process-wide certificate
' callback that the Araba and Gipuzkoa branches install.
Option Compare Text
Imports Cyrinex.Expertis.Business.SII
Imports SIIPagos = Cyrinex.Expertis.Business.SII.PagosRecibidos
Imports System.Security.Cryptography.X509Certificates
Imports System.Net
Imports System.Net.Security
Namespace ControladorServicio
''' <summary>
''' Has no fields of its own; province selection and the certificate callback come from
''' TratamientoHacienda.
''' </summary>
Public Class PagosRecibidos
    Inherits TratamientoHacienda

    ''' <summary>
    ''' Returns whatever the chosen proxy returns; a failing web call throws straight to the caller,
    ''' because nothing here catches it.
    ''' </summary>
    Public Function SuministroLRPagosRecibidas(ByVal url As String, ByVal Cert As X509Certificate2, ByVal pagosRecibidos As Object) As Object
        Dim _ret As Object = Nothing
        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then
            Dim _proxyPagos As New SIIPagos.araba.siiService
            _proxyPagos.Url = url
            If Not Cert Is Nothing Then
                _proxyPagos.ClientCertificates.Add(Cert)
            End If
            ' Once set, this global ServicePointManager hook also governs later Bizkaia and
            ' default-branch requests, which never reset it.
            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            _ret = _proxyPagos.SuministroLRPagosRecibidas(pagosRecibidos)
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then
            Dim _proxyPagos As New SIIPagos.bizkaia.siiService
            _proxyPagos.Url = url
            If Not Cert Is Nothing Then
                _proxyPagos.ClientCertificates.Add(Cert)
            End If
            _ret = _proxyPagos.SuministroLRPagosRecibidas(pagosRecibidos)
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then
            Dim _proxyPagos As New SIIPagos.gipuzkoa.siiService
            _proxyPagos.Url = url
            If Not Cert Is Nothing Then
                _proxyPagos.ClientCertificates.Add(Cert)
            End If
            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            _ret = _proxyPagos.SuministroLRPagosRecibidas(pagosRecibidos)
        Else
            ' Used for every _HaciendaFichero value other than the three provinces; no certificate
            ' callback is set here.
            Dim _proxyPagos As New SIIPagos.siiService
            _proxyPagos.Url = url
            If Not Cert Is Nothing Then
                _proxyPagos.ClientCertificates.Add(Cert)
            End If
            _ret = _proxyPagos.SuministroLRPagosRecibidas(pagosRecibidos)

        End If

        Return _ret
    End Function
    ''' <summary>
    ''' Example: with SIIArabaHacienda, obj goes through General.Convertir to
    ''' SIIPagos.araba.SuministroLRPagosRecibidas. With an unmatched value, obj is returned
    ''' unchanged for the base proxy.
    ''' </summary>
    Public Function ConvertirSuministroPagos(ByVal obj As SIIPagos.SuministroLRPagosRecibidas) As Object
        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then
            Dim _obj As SIIPagos.araba.SuministroLRPagosRecibidas = General.Convertir(obj, GetType(SIIPagos.araba.SuministroLRPagosRecibidas))
            Return _obj
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then

            Dim _obj As SIIPagos.bizkaia.SuministroLRPagosRecibidas = General.Convertir(obj, GetType(SIIPagos.bizkaia.SuministroLRPagosRecibidas))
            Return _obj

        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then

            Dim _obj As SIIPagos.gipuzkoa.SuministroLRPagosRecibidas = General.Convertir(obj, GetType(SIIPagos.gipuzkoa.SuministroLRPagosRecibidas))
            Return _obj
        End If

        Return obj
    End Function

    ''' <summary>
    ''' Same dispatch as SuministroLRPagosRecibidas, calling the query operation instead;
    ''' pagosRecibidos should come from ConvertirConsultaPagos under the same _HaciendaFichero.
    ''' </summary>
    Public Function ConsultaLRPagosRecibidas(ByVal url As String, ByVal Cert As X509Certificate2, ByVal pagosRecibidos As Object) As Object
        Dim _ret As Object = Nothing

        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then

            Dim _proxyPagos As New SIIPagos.araba.siiService

            _proxyPagos.Url = url
            If Not Cert Is Nothing Then
                _proxyPagos.ClientCertificates.Add(Cert)
            End If
            ' Replaces any earlier process-wide callback on each Araba query.
            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            _ret = _proxyPagos.ConsultaLRPagosRecibidas(pagosRecibidos)
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then
            Dim _proxyPagos As New SIIPagos.bizkaia.siiService
            _proxyPagos.Url = url
            If Not Cert Is Nothing Then
                _proxyPagos.ClientCertificates.Add(Cert)
            End If
            _ret = _proxyPagos.ConsultaLRPagosRecibidas(pagosRecibidos)
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then
            Dim _proxyPagos As New SIIPagos.gipuzkoa.siiService
            _proxyPagos.Url = url
            If Not Cert Is Nothing Then
                _proxyPagos.ClientCertificates.Add(Cert)
            End If
            ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            _ret = _proxyPagos.ConsultaLRPagosRecibidas(pagosRecibidos)
        Else
            Dim _proxyPagos As New SIIPagos.siiService
            _proxyPagos.Url = url
            If Not Cert Is Nothing Then
                _proxyPagos.ClientCertificates.Add(Cert)
            End If

            _ret = _proxyPagos.ConsultaLRPagosRecibidas(pagosRecibidos)

        End If

        Return _ret
    End Function
    ''' <summary>
    ''' Converts a base ConsultaPagosType for ConsultaLRPagosRecibidas, following the same three-way
    ''' choice as ConvertirSuministroPagos.
    ''' </summary>
    Public Function ConvertirConsultaPagos(ByVal obj As SIIPagos.ConsultaPagosType) As Object
        If _HaciendaFichero = enumSIIHacienda.SIIArabaHacienda Then
            Dim _obj As SIIPagos.araba.ConsultaPagosType = General.Convertir(obj, GetType(SIIPagos.araba.ConsultaPagosType))
            Return _obj
        ElseIf _HaciendaFichero = enumSIIHacienda.SIIBizkaiaHacienda Then

            Dim _obj As SIIPagos.bizkaia.ConsultaPagosType = General.Convertir(obj, GetType(SIIPagos.bizkaia.ConsultaPagosType))
            Return _obj

        ElseIf _HaciendaFichero = enumSIIHacienda.SIIGipuzkoaHacienda Then

            Dim _obj As SIIPagos.gipuzkoa.ConsultaPagosType = General.Convertir(obj, GetType(SIIPagos.gipuzkoa.ConsultaPagosType))
            Return _obj
        End If

        ' Without a matching province value, the base query object passes through unconverted.
        Return obj
    End Function

End Class
End Namespace
