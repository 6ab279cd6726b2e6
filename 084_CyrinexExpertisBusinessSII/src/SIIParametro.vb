' Reads SII settings stored as rows of the general tbParametro table: each method fetches one row
' by primary key and takes its Valor column, with a fallback when Valor is null.
' SIIParametroGeneral wraps three of these reads in per-instance caches.
' SIIActualizarSerialNumberCertificate is the only method here that writes back.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class SIIParametro
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbParametro"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' When the SIITAMPAG row exists but its Valor is null, Nz makes this return 0.
    ''' </summary>
    Public Function SIINumMaxRegistros() As Integer
        Dim dt As DataTable = SelOnPrimaryKey("SIITAMPAG")
        If dt.Rows.Count > 0 Then
            Return Nz(dt.Rows(0).Item("Valor"), New Integer)
        End If
    End Function

    Public Function SIIRutaFicheros() As String
        Dim strKey As String = "SIIAPPFICH"
        Dim strRuta As String
        Dim dt As DataTable = SelOnPrimaryKey(strKey)
        ' Concatenating String.Empty turns a null Valor into an empty string, so the length check
        ' below treats null and blank alike.
        If dt.Rows.Count > 0 Then
            strRuta = (dt.Rows(0).Item("Valor") & String.Empty)
        Else
            ApplicationService.GenerateError("No existe el Parámetro {0}.", Quoted(strKey))
        End If
        ' The message takes IDParametro and DescParametro from the same row so the user sees which
        ' parameter to fill in.
        If Length(strRuta) = 0 Then _
            ApplicationService.GenerateError("Introduzca un valor en el Parámetro {0} - {1} .", dt.Rows(0).Item("IDParametro"), dt.Rows(0).Item("DescParametro"))
        Return strRuta
    End Function

    Public Function SIISerialNumberCertificate() As String
        Dim strKey As String = "SIISNCERT"
        Dim strSerial As String
        Dim dt As DataTable = SelOnPrimaryKey(strKey)
        If dt.Rows.Count > 0 Then
            ' The serial is trimmed and upper-cased so that values differing only in case or
            ' surrounding spaces give the same text; for example " ab12 " becomes "AB12".
            strSerial = UCase(Trim(dt.Rows(0).Item("Valor") & String.Empty))
        Else
            ApplicationService.GenerateError("No existe el Parámetro {0}.", Quoted(strKey))
        End If
        If Length(strSerial) = 0 Then _
            ApplicationService.GenerateError("Introduzca un valor en el Parámetro {0} - {1} .", dt.Rows(0).Item("IDParametro"), dt.Rows(0).Item("DescParametro"))
        Return strSerial
    End Function

    Public Sub SIIActualizarSerialNumberCertificate(ByVal SN As String)
        Dim strKey As String = "SIISNCERT"
        Dim dt As DataTable = SelOnPrimaryKey(strKey)
        ' When the SIISNCERT row is missing, nothing is created or saved. Only an existing row has
        ' its Valor replaced and written through UpdateTable.
        If dt.Rows.Count > 0 Then
            dt.Rows(0).Item("Valor") = SN
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub

    Public Function SIISolicitarCertificadoSiempre() As Boolean
        Dim dt As DataTable = SelOnPrimaryKey("SIISOLCERT")
        If dt.Rows.Count > 0 Then
            Return Nz(dt.Rows(0).Item("Valor"), False)
        End If
    End Function

    Public Function SIICodigoErrorFacturaDuplicada() As Integer
        Dim dt As DataTable = SelOnPrimaryKey("SIIFRADUP")
        If dt.Rows.Count > 0 Then
            Return Nz(dt.Rows(0).Item("Valor"), New Integer)
        End If
    End Function

    ''' <summary>
    ''' Both a missing SIIMODPRU row and a null Valor give True, so test mode is on unless the
    ''' parameter explicitly says otherwise.
    ''' </summary>
    Public Function SIIModoPruebas() As Boolean
        Dim dt As DataTable = SelOnPrimaryKey("SIIMODPRU")
        If dt.Rows.Count > 0 Then
            Return Nz(dt.Rows(0).Item("Valor"), True)
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Uses the same fallback as SIIModoPruebas: a missing row or a null Valor gives True.
    ''' </summary>
    Public Function SIISoloContabilizados() As Boolean
        Dim dtParam As DataTable = SelOnPrimaryKey("SIICONTA")
        If dtParam.Rows.Count > 0 Then
            Return Nz(dtParam.Rows(0).Item("Valor"), True)
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A null Valor yields enumSIIHacienda.Estatal. SISettings.GetValue uses this value to pick
    ''' which configuration list to read.
    ''' </summary>
    Public Function SIIHacienda() As Integer
        Dim dt As DataTable = SelOnPrimaryKey("SIIHACIEN")
        If dt.Rows.Count > 0 Then
            Return Nz(dt.Rows(0).Item("Valor"), enumSIIHacienda.Estatal)
        End If
    End Function

    ''' <summary>
    ''' A null Valor falls back to the code "R1", and SIIFClaveRectificadaFE applies the same
    ''' fallback to its own key.
    ''' </summary>
    Public Function SIIFClaveRectificadaFR() As String
        Dim dt As DataTable = SelOnPrimaryKey("SIIFRRECTI")
        If dt.Rows.Count > 0 Then
            Return Nz(dt.Rows(0).Item("Valor"), "R1")
        End If
    End Function

    Public Function SIIFClaveRectificadaFE() As String
        Dim dt As DataTable = SelOnPrimaryKey("SIIFERECTI")
        If dt.Rows.Count > 0 Then
            Return Nz(dt.Rows(0).Item("Valor"), "R1")
        End If
    End Function

    Public Function SIIConcatenarSerieFV() As Boolean
        Dim dt As DataTable = SelOnPrimaryKey("SIISERIEFV")
        If dt.Rows.Count > 0 Then
            ' CBool converts stored text or numbers, so a Valor of "True" or any nonzero number
            ' gives True.
            Return CBool(Nz(dt.Rows(0).Item("Valor"), False))
        End If
    End Function
End Class

''' <summary>
''' Caches the country and the two rectification keys per instance: each property queries on its
''' first read and reuses the stored field after that. A lookup that returns Nothing leaves the
''' field empty, so the next read queries again.
''' </summary>
Public Class SIIParametroGeneral

    ReadOnly Property Pais() As String
        Get
            If mIDPais Is Nothing Then mIDPais = New General.Parametro().Pais

            Return mIDPais

        End Get
    End Property
    ReadOnly Property ClaveREctificadaFR() As String
        Get

            If mClaveRectificadaFR Is Nothing Then mClaveRectificadaFR = New SIIParametro().SIIFClaveRectificadaFR

            Return mClaveRectificadaFR

        End Get
    End Property

    ReadOnly Property ClaveREctificadaFE() As String
        Get
            If mClaveRectificadaFE Is Nothing Then mClaveRectificadaFE = New SIIParametro().SIIFClaveRectificadaFE

            Return mClaveRectificadaFE

        End Get
    End Property

    Private mIDPais As String
    Private mClaveRectificadaFR As String
    Private mClaveRectificadaFE As String
End Class
